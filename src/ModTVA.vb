''' <summary>
''' Reads and writes single rows of the TVA table as clsTVA.sTVA values. sTVA_Init with an ID
''' selects the row by TVA_ID and copies its four columns; if no row matches, the structure is
''' returned as created. The parameterless sTVA_Init returns a record with zero and empty fields.
''' sTVA_Memoriser uses the caller's ClsDatabase: an Id of 0 triggers an INSERT whose returned key
''' is stored in Id, while any other Id updates that row. The label has its quotes doubled in both
''' cases.
''' </summary>
Public Module ModTVA
    Public Function sTVA_Init(ByVal TVA_ID As Integer) As clsTVA.sTVA
        Dim DB As ClsDatabase
        Dim iTVA As clsTVA.sTVA
        DB = New ClsDatabase

        iTVA = New clsTVA.sTVA

        DB.SQL = "SELECT * "
        DB.SQL &= "FROM TVA "
        DB.SQL &= "WHERE TVA_ID=" & CStr(TVA_ID)

        DB.Reader()

        If DB.Reader_Next Then
            iTVA.Id = DB.Read("TVA_ID")
            iTVA.Libelle = DB.Read("TVA_Libelle")
            iTVA.Taux = DB.Read("TVA_Taux")
            iTVA.IsDefaut = DB.Read("TVA_Defaut")
        Else
            sTVA_Init()
        End If

        DB.Reader_Close()
        DB.Dispose()
        DB = Nothing

        Return iTVA
    End Function
    Public Function sTVA_Init() As clsTVA.sTVA
        Dim iTVA As clsTVA.sTVA
        iTVA.Id = 0
        iTVA.Libelle = ""
        iTVA.Taux = 0
        iTVA.IsDefaut = 0
        Return iTVA
    End Function
    Public Function sTVA_Memoriser(ByVal TVA_Data As clsTVA.sTVA, ByVal DB As ClsDatabase) As clsTVA.sTVA
        If TVA_Data.Id = CDbl("0") Then

            DB.SQL = "INSERT INTO TVA (TVA_Libelle, TVA_Taux, TVA_Defaut) VALUES ('" & Replace(TVA_Data.Libelle, "'", "''") & "'," & FormatNombreSQL(TVA_Data.Taux) & "," & CStr(TVA_Data.IsDefaut) & ")"
            TVA_Data.Id = DB.Insert("TVA_ID", "TVA")
        Else
            DB.SQL = "UPDATE TVA SET TVA_Libelle='" & Replace(TVA_Data.Libelle, "'", "''") & "', TVA_Taux=" & FormatNombreSQL(TVA_Data.Taux) & ", TVA_Defaut=" & CStr(TVA_Data.IsDefaut) & " WHERE TVA_ID=" & CStr(TVA_Data.Id)
            DB.Execute()
        End If

        Return TVA_Data
    End Function
End Module
