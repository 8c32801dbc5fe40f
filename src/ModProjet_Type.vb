''' <summary>
''' Wraps the dialogs and database statements for the Projet_Type table. Every function returns an
''' sProjet_Type whose Result says whether the data is usable. sPROJET_TYPE_Init() builds the empty
''' value (Cancel, ID 0, blank name, inactive). The overloads taking an ID fill the structure from
''' the row. Selection, edit and add each open a modal form, read its controls after it closes,
''' write to the table on OK, and then dispose the form. Delete asks for confirmation and then
''' updates the row.
''' </summary>
Public Module ModProjet_Type

    Public Structure sProjet_Type
        ''' <summary>
        ''' The dialog outcome travels with the data, and callers test it for OK before using the
        ''' other fields.
        ''' </summary>
        Dim Result As Windows.Forms.DialogResult
        Dim PROJET_TYPE_ID As Integer
        Dim PROJET_TYPE_Nom As String
        Dim PROJET_TYPE_Actif As Boolean
    End Structure

    '----------------------
    'Cette fonction permet de sélectionner une PROJET_TYPE
    '----------------------
    Public Function PROJET_TYPE_Selectionner(ByVal PROJET_TYPE_ID As Integer, Optional ByVal AddTous As Boolean = False, Optional ByVal AddAucun As Boolean = False) As sProjet_Type
        Dim MyFrm As New frmPROJET_TYPE_Selectionner
        ' The two flags are passed to the selection form and decide whether it can return the
        ' Retry and Abort results handled below.
        MyFrm.Init(PROJET_TYPE_ID, AddTous, AddAucun)
        PROJET_TYPE_Selectionner.Result = MyFrm.ShowDialog
        If PROJET_TYPE_Selectionner.Result = Windows.Forms.DialogResult.OK Then
            ' The ID is read from the selected grid row and reloaded from the table, so the
            ' returned name and active flag come from the database, not from the grid.
            PROJET_TYPE_Selectionner = sPROJET_TYPE_Init(MyFrm.TabPROJET_TYPE(MyFrm.TabPROJET_TYPE.Row, MyFrm.ColPROJET_TYPE_ID))
        ElseIf PROJET_TYPE_Selectionner.Result = Windows.Forms.DialogResult.Retry Then
            PROJET_TYPE_Selectionner = sPROJET_TYPE_Init()
            ' Retry stands for the "Tous" entry. The ID becomes that eCombo_Variables value, and
            ' the name comes from the matching masculine label.
            PROJET_TYPE_Selectionner.PROJET_TYPE_ID = eCombo_Variables.Tous
            PROJET_TYPE_Selectionner.PROJET_TYPE_Nom = GetCombo_Variable_Libelle(PROJET_TYPE_Selectionner.PROJET_TYPE_ID, eCombo_Genres.Masculin)
            ' This is reset to OK so callers need only one test, whether a real type, "Tous" or
            ' "Aucun" was chosen.
            PROJET_TYPE_Selectionner.Result = Windows.Forms.DialogResult.OK
        ElseIf PROJET_TYPE_Selectionner.Result = Windows.Forms.DialogResult.Abort Then
            PROJET_TYPE_Selectionner = sPROJET_TYPE_Init()
            PROJET_TYPE_Selectionner.PROJET_TYPE_ID = eCombo_Variables.Aucun
            PROJET_TYPE_Selectionner.PROJET_TYPE_Nom = GetCombo_Variable_Libelle(PROJET_TYPE_Selectionner.PROJET_TYPE_ID, eCombo_Genres.Masculin)
            PROJET_TYPE_Selectionner.Result = Windows.Forms.DialogResult.OK
        Else
            ' Any other dialog result returns the empty structure with Result Cancel.
            PROJET_TYPE_Selectionner = sPROJET_TYPE_Init()
        End If
        MyFrm.Dispose()
        MyFrm = Nothing
    End Function

    '-----------------------
    'Cette fonction permet de modifier une PROJET_TYPE
    '-----------------------
    Public Function PROJET_TYPE_Modifier(ByVal PROJET_TYPE_ID As Integer) As sProjet_Type
        ' The row is loaded before the form opens so the form starts from the stored values. An
        ' unknown ID gives the empty structure.
        Dim StructPROJET_TYPE As sProjet_Type = sPROJET_TYPE_Init(PROJET_TYPE_ID)
        Dim MyFrm As New frmPROJET_TYPE_Modifier
        MyFrm.Init(StructPROJET_TYPE)
        StructPROJET_TYPE.Result = MyFrm.ShowDialog()
        If StructPROJET_TYPE.Result = Windows.Forms.DialogResult.OK Then
            ' The raw Text goes into the returned structure, while the TextSQL form of the same
            ' box is what goes between the quotes of the UPDATE.
            StructPROJET_TYPE.PROJET_TYPE_Nom = MyFrm.txtPROJET_TYPE_Nom.Text
            Dim DB As New ClsDatabase()
            DB.SQL = "UPDATE Projet_Type SET "
            DB.SQL &= "PROJET_TYPE_Nom='" & MyFrm.txtPROJET_TYPE_Nom.TextSQL & "' "
            DB.SQL &= "WHERE PROJET_TYPE_ID=" & StructPROJET_TYPE.PROJET_TYPE_ID
            DB.Execute()
            DB.Dispose()
            DB = Nothing
        End If
        MyFrm.Dispose()
        MyFrm = Nothing
        Return StructPROJET_TYPE
    End Function

    '--------------------------
    'Cette fonction ajoute un Projet_Type
    '--------------------------
    Public Function PROJET_TYPE_Ajouter() As sProjet_Type
        Dim StructPROJET_TYPE As sProjet_Type = sPROJET_TYPE_Init()
        Dim MyFrm As New frmPROJET_TYPE_Modifier
        MyFrm.Init(StructPROJET_TYPE)
        StructPROJET_TYPE.Result = MyFrm.ShowDialog()
        If StructPROJET_TYPE.Result = Windows.Forms.DialogResult.OK Then
            StructPROJET_TYPE.PROJET_TYPE_Nom = MyFrm.txtPROJET_TYPE_Nom.Text
            Dim DB As New ClsDatabase()
            DB.SQL = "INSERT INTO PROJET_TYPE (PROJET_TYPE_Nom, PROJET_TYPE_Actif) VALUES ("
            DB.SQL &= "'" & MyFrm.txtPROJET_TYPE_Nom.TextSQL & "', "
            ' The new structure has PROJET_TYPE_Actif = False, so the insert stores
            ' BoolToInt(False).
            DB.SQL &= BoolToInt(StructPROJET_TYPE.PROJET_TYPE_Actif) & ");"
            ' DB.Insert receives the key column and table names and returns the new key, which
            ' becomes the structure's ID.
            StructPROJET_TYPE.PROJET_TYPE_ID = DB.Insert("PROJET_TYPE_ID", "PROJET_TYPE")
            DB.Dispose()
            DB = Nothing
        Else
            ' On cancel the structure is reset so the caller gets ID 0 and Result Cancel.
            StructPROJET_TYPE = sPROJET_TYPE_Init()
        End If
        MyFrm.Dispose()
        MyFrm = Nothing
        Return StructPROJET_TYPE
    End Function

    '---------------------------
    'Cette fonction permet de supprimer une PROJET_TYPE
    '---------------------------
    Public Function PROJET_TYPE_Supprimer(ByVal PROJET_TYPE_ID As Integer) As Boolean
        Dim DB As New ClsDatabase
        ' Answering No returns False without running any statement.
        If MsgBox("Etes-vous sûr de vouloir supprimer ce type de projet ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            DB.Dispose()
            DB = Nothing
            Return False
        End If
        DB.SQL = "UPDATE Projet_Type "
        ' The row is not removed. Its PROJET_TYPE_Actif column is set to 1 and the function
        ' returns True.
        DB.SQL &= "SET PROJET_TYPE_Actif=1 "
        DB.SQL &= "WHERE PROJET_TYPE_ID=" & PROJET_TYPE_ID
        DB.Execute()
        DB.Dispose()
        DB = Nothing
        Return True
    End Function

    '---------------------------------
    'Cette fonction retourne les caractéristiques d'une PROJET_TYPE dans une structure
    '---------------------------------
    Public Function sPROJET_TYPE_Init(ByVal PROJET_TYPE_ID As Integer) As sProjet_Type
        Dim DB As New ClsDatabase
        ' This overload opens its own connection, delegates to the overload below, and then
        ' disposes the connection.
        sPROJET_TYPE_Init = sPROJET_TYPE_Init(PROJET_TYPE_ID, DB)
        DB.Dispose()
        DB = Nothing
    End Function

    ''' <summary>
    ''' The connection belongs to the caller, which allows several loads on one connection. Only the
    ''' reader is closed here, and DB is not disposed.
    ''' </summary>
    Public Function sPROJET_TYPE_Init(ByVal PROJET_TYPE_ID As Integer, ByVal DB As ClsDatabase) As sProjet_Type
        DB.SQL = "SELECT * FROM Projet_Type WHERE PROJET_TYPE_ID=" & PROJET_TYPE_ID
        DB.Reader()
        If DB.Reader_Next = True Then
            ' Result is OK only when a row was found.
            sPROJET_TYPE_Init.Result = Windows.Forms.DialogResult.OK
            sPROJET_TYPE_Init.PROJET_TYPE_ID = DB.Read("PROJET_TYPE_ID")
            sPROJET_TYPE_Init.PROJET_TYPE_Actif = IntToBool(DB.Read("PROJET_TYPE_Actif"))
            sPROJET_TYPE_Init.PROJET_TYPE_Nom = DB.Read("PROJET_TYPE_Nom")
        Else
            ' A missing ID gives the empty structure, so the caller sees Result Cancel and ID 0.
            sPROJET_TYPE_Init = sPROJET_TYPE_Init()
        End If
        DB.Reader_Close()
    End Function

    '-----------------------
    'Cette fonction construit et initialise la structure d'un PROJET_TYPE
    '-----------------------
    Public Function sPROJET_TYPE_Init() As sProjet_Type
        ' Cancel is how the rest of this file recognises an empty or abandoned structure.
        sPROJET_TYPE_Init.Result = Windows.Forms.DialogResult.Cancel
        sPROJET_TYPE_Init.PROJET_TYPE_ID = 0
        sPROJET_TYPE_Init.PROJET_TYPE_Nom = ""
        sPROJET_TYPE_Init.PROJET_TYPE_Actif = False
    End Function


End Module
