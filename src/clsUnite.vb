''' <summary>
''' Serves the UNITE table of units, querying the database on each call rather than keeping a copy.
''' ChargeCombo and ChargeComboFlex list units ordered by label for a combo box or a grid drop-down
''' string. GetLibelle resolves an ID, falling back to the default unit. Ajouter_IfNotExist returns
''' the ID for a label and inserts a new non-default unit when that label is absent.
''' </summary>
Public Class clsUnite
    Public Sub New()

    End Sub
    Public Sub ChargeCombo(ByVal Combo As ComboBox, Optional ByVal UNITE_ID_DEFAUT As Integer = -1)
        Dim DB As ClsDatabase
        Dim rdItem As Integer
        Dim rdIndex As Integer
        Dim UniteIndex As Integer

        Combo.Items.Clear()

        DB = New ClsDatabase
        rdItem = 0
        rdIndex = 0
        UniteIndex = -1

        DB.SQL = "SELECT UNITE_ID, UNITE_Libelle, UNITE_Defaut FROM UNITE ORDER BY UNITE_Libelle"
        DB.Reader()

        Combo.BeginUpdate()
        Combo.ValueMember = "ID"
        Combo.DisplayMember = "Libelle"

        While DB.Reader_Next
            ' Read(0) and Read(1) rely on the SELECT's column order: ID, then label.
            rdItem = Combo.Items.Add(New ClsItem(DB.Read(0), DB.Read(1)))
            ' The selection is the unit matching UNITE_ID_DEFAUT, else the last unit flagged as
            ' default, else the first item, because rdIndex starts at 0.
            If DB.Read("UNITE_Defaut") = 1 Then
                rdIndex = rdItem
            End If
            If DB.Read("UNITE_ID") = UNITE_ID_DEFAUT Then
                UniteIndex = rdItem
            End If
        End While
        DB.Reader_Close()
        If Combo.Items.Count > 0 Then
            If UniteIndex = -1 Then
                Combo.SelectedIndex = rdIndex
            Else
                Combo.SelectedIndex = UniteIndex
            End If
        End If

        Combo.EndUpdate()

        DB.Dispose()
        DB = Nothing

    End Sub
    Public Function ChargeComboFlex() As String
        Dim DB As ClsDatabase
        Dim Retour As String

        Retour = " |" & "<Ajouter>" & "|"

        DB = New ClsDatabase

        DB.SQL = "SELECT UNITE_Libelle FROM UNITE ORDER BY UNITE_Libelle"
        DB.Reader()
        While DB.Reader_Next
            Retour &= DB.Read(0) & "|"
        End While
        DB.Reader_Close()
        DB.Dispose()
        DB = Nothing

        Return (Retour)
    End Function

    Public Function Afficher() As Boolean
        Dim Fenetre As frmUnite_Gestion
        Fenetre = New frmUnite_Gestion
        If Fenetre.ShowDialog = Windows.Forms.DialogResult.OK Then
            Afficher = True
        Else
            Afficher = False
        End If
        Fenetre.Dispose()
        Fenetre = Nothing
    End Function
    Public Function GetLibelle(ByVal UNITE_ID As String) As String
        Dim DB As ClsDatabase
        Dim Libelle As String

        DB = New ClsDatabase

        Libelle = ""

        ' The query returns the requested unit together with the default unit. Sorting
        ' UNITE_DEFAUT ascending puts a non-default match first. For example, if ID 3 is requested
        ' and default ID 1 exists, row 3 comes first and is used. If neither exists, the function
        ' returns "".
        DB.SQL = "SELECT UNITE_LIBELLE FROM UNITE WHERE (UNITE_ID=" & UNITE_ID & " OR UNITE_DEFAUT=1)"

        DB.SQL = DB.SQL & " ORDER BY UNITE_DEFAUT ASC"

        DB.Reader()

        If DB.Reader_Next Then
            Libelle = DB.Read(0)
        End If

        DB.Reader_Close()
        DB.Dispose()
        DB = Nothing

        Return Libelle

    End Function
    Public Function Ajouter_IfNotExist(ByVal Unite_Libelle As String) As String
        Dim DB As ClsDatabase
        Dim Unite_ID As String
        Dim SQL_Unite_Libelle As String

        ' An empty label returns "0" without querying the database.
        If Unite_Libelle = "" Then
            Return ("0")
        Else

            DB = New ClsDatabase
            Unite_ID = ""
            ' The doubled quotes are used in both the lookup and the insert.
            SQL_Unite_Libelle = Replace(Unite_Libelle, "'", "''")

            DB.SQL = "SELECT UNITE_ID FROM UNITE WHERE UNITE_LIBELLE='" & SQL_Unite_Libelle & "'"
            DB.Reader()
            If DB.Reader_Next Then
                Unite_ID = DB.Read(0)
            End If
            DB.Reader_Close()
            ' When the label is not found, it is inserted with UNITE_DEFAUT 0, and the key from
            ' DB.Insert is returned.
            If Unite_ID = "" Then
                DB.SQL = "INSERT INTO UNITE (UNITE_LIBELLE, UNITE_DEFAUT) VALUES ('" & SQL_Unite_Libelle & "',0)"
                Unite_ID = DB.Insert("UNITE_ID", "UNITE")
            End If
            DB.Dispose()
            DB = Nothing

            Return (Unite_ID)
        End If
    End Function
End Class
