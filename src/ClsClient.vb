''' <summary>
''' Keeps one client in memory (ClientEnCours) and moves it between modal forms, the CLIENT and
''' CLIENT_CONTACT tables and a printed sheet. The load, add and modify paths read each form field
''' twice. The raw text goes into ClientEnCours, and a copy with quotes doubled (TextSQL or Replace)
''' goes into OldFiche, which is the only source pasted into the SQL strings. Supprimer only sets
''' CLIENT_ACTIF to 1, and SelectionnerClient lists only rows with CLIENT_Actif=0, so a deleted
''' client stays in the tables but drops out of selection. Printing runs through the WithEvents
''' PrintDocument. Its PrintPage handler resumes across pages from the Print_* fields, so Imprimer
''' resets those fields before each preview, and the handler resets them after the last page.
''' </summary>
Public Class ClsClient


#Region "IMPRESSION"

    ''' <summary>
    ''' Declared WithEvents, so Printer_PrintPage stays attached even when Imprimer assigns a new
    ''' PrintDocument to this field. VB rewires Handles clauses on every assignment to a WithEvents
    ''' field.
    ''' </summary>
    Private WithEvents Printer As Drawing.Printing.PrintDocument = New Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Preview window. Imprimer sets its Apercu member's Document to Printer, and showing it drives
    ''' the PrintPage events.
    ''' </summary>
    Private WithEvents Apercu As frmPrint_Apercu = New frmPrint_Apercu
    ''' <summary>
    ''' Vertical write position in millimetres on the current page. The handler sets it back to 10
    ''' at the start of every page and adds one line height after each step that is printed.
    ''' </summary>
    Private Print_Y As Single = 10
    ''' <summary>
    ''' Page number shown in each page header. It is incremented once per PrintPage call and set
    ''' back to 1 after the last page or by Imprimer.
    ''' </summary>
    Private Print_Page As Single = 1
    ''' <summary>
    ''' Next section to print, from 1 (sheet title) to 15 (contact list). It survives between
    ''' PrintPage calls, so a section that is not printed on one page is tried first on the next.
    ''' </summary>
    Private Print_Etape As Single = 1
    ''' <summary>
    ''' 1-based index of the next contact to print within section 15. It lets a long contact list
    ''' continue on a new page without repeating earlier contacts.
    ''' </summary>
    Private Print_SousEtape As Single = 1
#End Region

    '***************************************************************
    ' STRUCTURE DE LA CLASSE
    '***************************************************************
    Public ClientEnCours As sClient

    ''' <summary>
    ''' Value type. Assigning an sClient copies its fields, but Client_Contact is a Collection
    ''' reference that both copies share. New sClient leaves Client_Contact as Nothing until a
    ''' method creates it.
    ''' </summary>
    Public Structure sClient
        Public Client_ID As String
        Public Client_Num As String
        Public Client_Civilite As String
        Public Client_Nom As String
        Public Client_Adresse As String
        Public Client_CP As String
        Public Client_Ville As String
        Public Client_Commentaire As String
        Public Client_Commentaire_Afficher As Boolean
        Public Client_Mail As String
        Public Client_Web As String
        Public Client_Tel As String
        Public Client_Fax As String
        Public Client_Type As String
        ''' <summary>
        ''' Set to "0" or "1" from the two option buttons of the edit form. Printing shows
        ''' "Prospect" for "0" and "Client" for anything else.
        ''' </summary>
        Public Client_Etat As String
        ''' <summary>
        ''' Percentage, printed followed by " %". The SQL strings write it with Str so the decimal
        ''' separator is a period.
        ''' </summary>
        Public Client_Remise As Decimal
        Public mREGLEMENT_ID As String
        ''' <summary>
        ''' 0 means listed in SelectionnerClient; Supprimer sets it to 1.
        ''' </summary>
        Public Client_Actif As Integer
        ''' <summary>
        ''' VB Collection, so it is 1-based. Each item is a boxed sContact that printing reads back
        ''' with CType.
        ''' </summary>
        Public Client_Contact As Collection
        Public Client_TVAIntra As String
    End Structure

    ''' <summary>
    ''' One contact row. Column order in the contact grid is ID, name, telephone, mail, function,
    ''' matching these fields.
    ''' </summary>
    Public Structure sContact
        Public Contact_ID As String
        Public Contact_Nom As String
        Public Contact_Tel As String
        Public Contact_Mail As String
        Public Contact_Fonction As String
    End Structure

    ''' <summary>
    ''' Returns the stored intracommunity VAT number, or "" when the ID is "0" or "" (no query is
    ''' run) or when no row matches. The local named SQL only holds the result, not the query.
    ''' </summary>
    Public Function GetTVA_Intra(ByVal CLIENT_ID As String) As String

        Dim MyDB As ClsDatabase
        Dim SQL As String

        If CLIENT_ID = "0" Then Return ""
        If CLIENT_ID = "" Then Return ""

        MyDB = New ClsDatabase()
        SQL = ""
        ' The ID is pasted unquoted, so it has to be numeric text.
        MyDB.SQL = "SELECT Client_TVAIntra FROM CLIENT WHERE CLIENT_ID=" & CLIENT_ID
        MyDB.Reader()
        ' Only the first column of the first row is used.
        If MyDB.Reader_Next = True Then
            SQL = MyDB.Read(0)
        End If
        ' The reader is closed before Dispose, the same order every method here uses with
        ' ClsDatabase.
        MyDB.Reader_Close()
        MyDB.Dispose()
        MyDB = Nothing

        Return SQL

    End Function

    '''<summary>
    ''' Procédure d'importation de clients
    ''' il s'agit d'une macro qui appelle un formulaire que l'on a créé pour permettre à l'utilisateur de saisir les informations
    ''' On retourne "TRUE" si tout s'est bien passé, "FALSE" si l'utilisateur a cliqué sur Annuler
    '''</summary>
    Public Function Importer() As Boolean

        ' The import work happens inside the form. This method only reports whether the form
        ' closed with OK (True) or any other result (False), and it disposes the form in both
        ' cases.
        Dim frmClt As frmClient_Importer
        frmClt = New frmClient_Importer

        Dim _ClientImporte As Boolean = False
        Dim Res As DialogResult

        Res = frmClt.ShowDialog()
        If Res = Windows.Forms.DialogResult.OK Then _ClientImporte = True
        frmClt.Dispose()
        frmClt = Nothing
        Return _ClientImporte

    End Function

    '''<summary>
    ''' Procédure de sélection du client actif
    ''' il s'agit d'une macro qui appelle un formulaire que l'on a créé pour permettre à l'utilisateur de saisir les informations
    ''' On retourne "TRUE" si tout s'est bien passé, "FALSE" si l'utilisateur a cliqué sur Annuler
    '''</summary>
    Public Function SelectionnerClient(Optional ByVal AllowTous As Boolean = False, Optional ByVal Default_ID As String = "0") As Boolean

        ' Shows the active-client picker. It optionally preselects Default_ID and offers the
        ' "Tous" button. On OK with a row chosen it loads that client through ChargeClient. The
        ' result says whether ClientEnCours now holds a usable choice.
        Dim frmClt As frmClient_Selectionner
        frmClt = New frmClient_Selectionner

        Dim L, C As Integer
        Dim Res As DialogResult


        ' The wait cursor covers the grid load. The cursor goes back to default before the dialog
        ' opens.
        Cursor.Current = Cursors.WaitCursor

        ' Chargement du tableau
        frmClt.ChargeTableau("SELECT CLIENT_ID, CLIENT_Num, CLIENT_Nom, CLIENT_Ville FROM CLIENT WHERE CLIENT_Actif=0 ORDER BY CLIENT_Nom")

        ' Positionnement sur la ligne par défaut
        If Default_ID <> "0" And Default_ID IsNot Nothing Then
            ' Searches the grid for Default_ID. Column 0 holds CLIENT_ID, the first column of the
            ' loading query. A -1 result means not found and leaves the grid's current row as
            ' loaded.
            L = frmClt.TabClient.FindRow(Default_ID, 1, 0, False, True, False)
            If L <> -1 Then
                frmClt.TabClient.Row = L
            End If
        End If

        ' Affichage du bouton Tous
        frmClt.cmdTous.Visible = AllowTous

        ' Réinitialisation des propriétés du client
        ClientEnCours = New sClient

        ' On ouvre la fenetre
        Cursor.Current = Cursors.Default

        ' ClientEnCours has already been reset, so a cancelled dialog leaves an empty client whose
        ' Client_Contact is Nothing rather than the previous client.
        Res = frmClt.ShowDialog()

        Select Case Res

            ' Row 0 is not treated as a client. An OK with the current row at 0 returns False and
            ' nothing is loaded.
            Case Windows.Forms.DialogResult.OK
                ' Un client est sélectionné
                If frmClt.TabClient.Row > 0 Then
                    ' The client is reloaded from the database by the ID in column 0, not built
                    ' from the grid's displayed cells.
                    ChargeClient(frmClt.TabClient(frmClt.TabClient.Row, 0))
                    SelectionnerClient = True
                Else
                    SelectionnerClient = False
                End If

            ' A Retry result from the form counts as success, but no client is loaded. Only
            ' Client_ID is set, to "-1", so callers must test for that value before using the
            ' other fields.
            Case Windows.Forms.DialogResult.Retry
                ' Un client est sélectionné
                SelectionnerClient = True
                ' The Integer -1 is converted implicitly to the String "-1".
                ClientEnCours.Client_ID = -1

            Case Else
                ' On retourne FALSE
                SelectionnerClient = False

        End Select

        frmClt.Dispose()
        frmClt = Nothing

        ' The function name serves as the result variable set in the Select Case branches above.
        Return SelectionnerClient

    End Function

    '''<summary>
    ''' Procédure de sélection des données d'un client
    ''' on retourne un objet utilisateur dans la propriété "UtilisateurEnCours"
    '''</summary>
    Public Sub ChargeClient(ByVal CLIENT_ID As String)

        ' Fills ClientEnCours and its contacts for one CLIENT_ID. The constructors, Imprimer(ID)
        ' and SelectionnerClient call it.
        Dim MyDB As ClsDatabase

        Dim NewContact As sContact

        ' Reset before querying. An ID with no row leaves a blank client with an empty,
        ' non-Nothing contact collection, and Client_ID stays Nothing.
        ClientEnCours = New sClient
        ClientEnCours.Client_Contact = New Collection

        MyDB = New ClsDatabase
        ' The ID is pasted unquoted into the WHERE clause, so it must be numeric text.
        MyDB.SQL = "SELECT * FROM CLIENT WHERE CLIENT_ID=" & CLIENT_ID
        MyDB.Reader()
        If MyDB.Reader_Next = True Then
            ClientEnCours.Client_ID = MyDB.Read("CLIENT_ID")
            ClientEnCours.Client_Num = MyDB.Read("CLIENT_NUM")
            ClientEnCours.Client_Nom = MyDB.Read("CLIENT_NOM")
            ClientEnCours.Client_Adresse = MyDB.Read("CLIENT_ADRESSE")
            ClientEnCours.Client_CP = MyDB.Read("CLIENT_CP")
            ClientEnCours.Client_Ville = MyDB.Read("CLIENT_VILLE")
            ClientEnCours.Client_Commentaire = MyDB.Read("Client_Commentaire")
            ' The flag is stored as an integer and converted by IntToBool. Modifier and the add
            ' paths write it back with BoolToInt.
            ClientEnCours.Client_Commentaire_Afficher = IntToBool(MyDB.Read("Client_Commentaire_Afficher"))
            ClientEnCours.Client_Mail = MyDB.Read("CLIENT_MAIL")
            ClientEnCours.Client_Web = MyDB.Read("CLIENT_WEB")
            ClientEnCours.Client_Tel = MyDB.Read("CLIENT_TEL")
            ClientEnCours.Client_Fax = MyDB.Read("CLIENT_Fax")
            ClientEnCours.Client_Type = MyDB.Read("CLIENT_TYPE")
            ClientEnCours.Client_Etat = MyDB.Read("CLIENT_ETAT")
            ' The value returned by Read is converted implicitly to Decimal when assigned.
            ClientEnCours.Client_Remise = MyDB.Read("CLIENT_REMISE")
            ClientEnCours.Client_Actif = MyDB.Read("CLIENT_ACTIF")
            ClientEnCours.mREGLEMENT_ID = MyDB.Read("mREGLEMENT_ID")
            ClientEnCours.Client_TVAIntra = MyDB.Read("Client_TVAIntra")
            ClientEnCours.Client_Civilite = MyDB.Read("Client_Civilite")
            ' The client reader is closed before the same ClsDatabase object is reused for the
            ' contact query.
            MyDB.Reader_Close()
            MyDB.SQL = "SELECT * FROM CLIENT_CONTACT WHERE CLIENT_ID=" & CLIENT_ID & " ORDER BY CLIENT_ID"
            MyDB.Reader()
            Do While MyDB.Reader_Next = True
                ' NewContact is one structure reused on every pass. Collection.Add boxes a copy,
                ' so each stored contact keeps the values it had when it was added.
                NewContact.Contact_Nom = MyDB.Read("CLIENT_CONTACT_Nom")
                NewContact.Contact_Tel = MyDB.Read("CLIENT_CONTACT_Tel")
                NewContact.Contact_Mail = MyDB.Read("CLIENT_CONTACT_Mail")
                NewContact.Contact_Fonction = MyDB.Read("CLIENT_CONTACT_Fonction")
                NewContact.Contact_ID = MyDB.Read("CLIENT_CONTACT_ID")
                ClientEnCours.Client_Contact.Add(NewContact)
            Loop
            MyDB.Reader_Close()
        End If
        MyDB.Dispose()
        MyDB = Nothing


    End Sub

    ''' <summary>
    ''' Empty client with a ready contact collection, so code that adds to or counts Client_Contact
    ''' does not meet Nothing.
    ''' </summary>
    Public Sub New()
        ClientEnCours = New sClient
        ClientEnCours.Client_Contact = New Collection
    End Sub

    ''' <summary>
    ''' Loading constructor. ChargeClient creates the contact collection itself, including when the
    ''' ID matches no row.
    ''' </summary>
    Public Sub New(ByVal CLIENT_ID As String)
        ChargeClient(CLIENT_ID)
    End Sub

    '''<summary>
    ''' Procédure d'ajout d'un client
    ''' il s'agit d'une macro qui appelle un formulaire que l'on a créé pour permettre à l'utilisateur de saisir les informations
    ''' On retourne "TRUE" si tout s'est bien passé, "FALSE" si l'utilisateur a cliqué sur Annuler
    ''' Client_Type = 0 --> Client    ; =1 -->   Collaborateur
    '''</summary>
    Public Function Ajouter(Optional ByVal Client_Type As Integer = 1) As Boolean

        ' Opens the edit form in add mode. On OK it inserts the client row, then one
        ' CLIENT_CONTACT row per grid line, and leaves the new client with its new IDs in
        ' ClientEnCours. The Client_Type argument only picks which option button starts checked: 0
        ' checks the first, anything else the second. That choice becomes Client_Etat, while the
        ' stored CLIENT_Type comes from the type combo.
        Dim frmClt As frmClient_Modifier
        Dim L As Integer
        Dim Res As DialogResult

        Dim OldFiche As sClient
        Dim NewContact As sContact
        Dim OldContact As sContact

        frmClt = New frmClient_Modifier
        ' OldFiche holds the quote-escaped copies pasted into the SQL. ClientEnCours holds the raw
        ' values kept for callers.
        OldFiche = New sClient
        ClientEnCours = New sClient
        ClientEnCours.Client_Contact = New Collection
        OldFiche.Client_Contact = New Collection

        ' Titre du formulaire
        frmClt.Text = "Ajouter un client"
        frmClt.lblTitre.Text = "Ajouter un client"
        ' The form holds both an add and a modify button. Bringing CmdAjouter to the front shows
        ' the add one; Modifier brings cmdModifier forward instead.
        frmClt.CmdAjouter.BringToFront()
        ' On force l'ID à zéro
        frmClt.lblID.Text = "0"
        ' Force le Client Type à client
        If Client_Type = 0 Then
            ' The first option button is the one read back as Client_Etat "0".
            frmClt.OptCLient_Type_0.Checked = True
        Else
            frmClt.OptCLient_Type_1.Checked = True
        End If
        ' Nothing is written unless the dialog returns OK. Any other result only disposes the
        ' form.
        Res = frmClt.ShowDialog()
        If Res = Windows.Forms.DialogResult.OK Then
            Dim MyDB As ClsDatabase
            MyDB = New ClsDatabase()

            Cursor.Current = Cursors.WaitCursor

            ' Récupère les informations
            ClientEnCours.Client_Actif = CInt("0")
            ' Raw form text goes into ClientEnCours, unescaped, for use by callers and printing.
            ClientEnCours.Client_Adresse = frmClt.txtCLIENT_Adresse.Text
            ClientEnCours.Client_Commentaire = frmClt.txtCLIENT_Commentaire.Text
            ClientEnCours.Client_Commentaire_Afficher = frmClt.chkCLIENT_Commentaire_Afficher.Checked
            ClientEnCours.Client_CP = frmClt.txtCLIENT_CP.Text
            ' The first option button maps to "0" and the second to "1". Modifier and the print
            ' title use the same mapping.
            ClientEnCours.Client_Etat = IIf(frmClt.OptCLient_Type_0.Checked = True, "0", "1")
            ClientEnCours.Client_Fax = frmClt.txtCLIENT_Fax.Text
            ClientEnCours.Client_Mail = frmClt.txtClient_Mail.Text
            ClientEnCours.Client_Nom = frmClt.txtCLIENT_Nom.Text
            ClientEnCours.Client_Num = frmClt.txtCLIENT_Num.Text
            ' FormatNombre's result is converted to Decimal for the percentage.
            ClientEnCours.Client_Remise = FormatNombre(frmClt.txtCLIENT_Remise.Text)
            ClientEnCours.Client_Tel = frmClt.txtCLIENT_Tel.Text
            ' Both combos hold ClsItem objects and the stored value is their ID. If nothing is
            ' selected, the cast yields Nothing and reading .ID throws.
            ClientEnCours.Client_Type = CType(frmClt.CmbClient_Type.SelectedItem, ClsItem).ID
            ClientEnCours.Client_Ville = frmClt.txtCLIENT_Ville.Text
            ClientEnCours.Client_Web = frmClt.txtClient_Web.Text
            ClientEnCours.mREGLEMENT_ID = CType(frmClt.CmbmReglement.SelectedItem, ClsItem).ID
            ClientEnCours.Client_TVAIntra = frmClt.txtClient_TVAIntra.Text
            ClientEnCours.Client_Civilite = frmClt.cmbCLT_Civilite.Text

            ' Sauvegarde les informations actuelles
            OldFiche.Client_Actif = CInt("0")
            ' Each text box's TextSQL is used wherever the value ends up inside a quoted SQL
            ' literal. The civility combo has no such property, so its quotes are doubled by hand
            ' below.
            OldFiche.Client_Adresse = frmClt.txtCLIENT_Adresse.TextSQL
            OldFiche.Client_Commentaire = frmClt.txtCLIENT_Commentaire.TextSQL
            OldFiche.Client_Commentaire_Afficher = frmClt.chkCLIENT_Commentaire_Afficher.Checked
            OldFiche.Client_CP = frmClt.txtCLIENT_CP.TextSQL
            OldFiche.Client_Etat = IIf(frmClt.OptCLient_Type_0.Checked = True, "0", "1")
            OldFiche.Client_Fax = frmClt.txtCLIENT_Fax.TextSQL
            OldFiche.Client_Mail = frmClt.txtClient_Mail.TextSQL
            OldFiche.Client_Nom = frmClt.txtCLIENT_Nom.TextSQL
            OldFiche.Client_Num = frmClt.txtCLIENT_Num.TextSQL
            OldFiche.Client_Remise = frmClt.txtCLIENT_Remise.Text
            OldFiche.Client_Tel = frmClt.txtCLIENT_Tel.TextSQL
            OldFiche.Client_Type = CType(frmClt.CmbClient_Type.SelectedItem, ClsItem).ID
            OldFiche.Client_Ville = frmClt.txtCLIENT_Ville.TextSQL
            OldFiche.Client_Web = frmClt.txtClient_Web.TextSQL
            OldFiche.mREGLEMENT_ID = CType(frmClt.CmbmReglement.SelectedItem, ClsItem).ID
            OldFiche.Client_Civilite = Replace(frmClt.cmbCLT_Civilite.Text, "'", "''")

            OldFiche.Client_TVAIntra = frmClt.txtClient_TVAIntra.TextSQL

            ' On enregistre les données dans la base de données
            If frmClt.txtCLIENT_Num.ReadOnly = True Then
                ' Automatic numbering applies when the number box is read-only. The next value
                ' from the client counter is reserved first, padded to six digits, and put in
                ' place of the #NUMAUTO# marker in the typed number. Example: last value 41 gives
                ' 42, then "000042", so "C#NUMAUTO#" becomes "C000042". A number without the
                ' marker is left as typed, although the counter still advances.
                Dim L_NovoID As Integer
                Dim CLIENT_Numero_Txt As String
                L_NovoID = Souche_GetLast(eSouche.Client) + 1
                ' The counter is incremented before the INSERT, so the number is used up even if
                ' the insert fails afterwards.
                Souche_Incremente(L_NovoID, eSouche.Client)
                CLIENT_Numero_Txt = CStr(L_NovoID).PadLeft(6, "0")
                ClientEnCours.Client_Num = Replace(ClientEnCours.Client_Num, "#NUMAUTO#", CLIENT_Numero_Txt)
            End If
            ' Rebuilt from the substituted number, replacing the TextSQL copy taken above, so the
            ' INSERT stores the final number rather than the marker.
            OldFiche.Client_Num = Replace(ClientEnCours.Client_Num, "'", "''")

            MyDB.SQL = "INSERT INTO CLIENT (CLIENT_Num, CLIENT_Nom, CLIENT_Adresse, CLIENT_CP, CLIENT_Ville, "
            MyDB.SQL &= "CLIENT_Commentaire, Client_Commentaire_Afficher, CLIENT_Mail, CLIENT_Web, CLIENT_Tel, CLIENT_Fax, CLIENT_Type, "
            MyDB.SQL &= "CLIENT_Etat, CLIENT_Remise, mREGLEMENT_ID, CLIENT_Actif, CLIENT_TVAIntra, CLIENT_Civilite) VALUES ('"
            MyDB.SQL &= OldFiche.Client_Num & "','" & OldFiche.Client_Nom & "','" & OldFiche.Client_Adresse
            MyDB.SQL &= "','" & OldFiche.Client_CP & "','" & OldFiche.Client_Ville & "','" & OldFiche.Client_Commentaire & "', " & BoolToInt(OldFiche.Client_Commentaire_Afficher)
            MyDB.SQL &= ",'" & OldFiche.Client_Mail & "','" & OldFiche.Client_Web & "','" & OldFiche.Client_Tel
            ' Type, state, payment mode and the active flag are pasted unquoted as numbers. Every
            ' other column is a quoted string.
            MyDB.SQL &= "','" & OldFiche.Client_Fax & "'," & OldFiche.Client_Type & "," & OldFiche.Client_Etat
            ' Str always writes a period and puts a space before a non-negative value: 12.5
            ' becomes " 12.5" whatever the regional settings. The escaped OldFiche.Client_Remise
            ' is not used here.
            MyDB.SQL &= "," & Str(ClientEnCours.Client_Remise) & "," & OldFiche.mREGLEMENT_ID & "," & OldFiche.Client_Actif & ","
            MyDB.SQL &= "'" & OldFiche.Client_TVAIntra & "','" & OldFiche.Client_Civilite & "')"
            ' Insert is given the key column and table and returns the new CLIENT_ID. The contact
            ' rows below need that ID.
            ClientEnCours.Client_ID = MyDB.Insert("CLIENT_ID", "CLIENT")

            OldFiche.Client_ID = ClientEnCours.Client_ID
            ' Grid row 0 is skipped. Column 0 (a contact ID when the grid was filled by Modifier)
            ' is ignored, and each row gets a new CLIENT_CONTACT_ID.
            For L = 1 To frmClt.TabClient_Contact.Rows - 1
                NewContact.Contact_Nom = frmClt.TabClient_Contact(L, 1)
                NewContact.Contact_Tel = frmClt.TabClient_Contact(L, 2)
                NewContact.Contact_Mail = frmClt.TabClient_Contact(L, 3)
                NewContact.Contact_Fonction = frmClt.TabClient_Contact(L, 4)
                ' OldContact is used only for the SQL text. NewContact keeps the raw values and,
                ' after the insert, its new ID before it is added to the collection.
                OldContact.Contact_Nom = Replace(NewContact.Contact_Nom, "'", "''")
                OldContact.Contact_Tel = Replace(NewContact.Contact_Tel, "'", "''")
                OldContact.Contact_Mail = Replace(NewContact.Contact_Mail, "'", "''")
                OldContact.Contact_Fonction = Replace(NewContact.Contact_Fonction, "'", "''")
                MyDB.SQL = "INSERT INTO CLIENT_CONTACT (CLIENT_ID, CLIENT_CONTACT_Nom, CLIENT_CONTACT_Tel, "
                MyDB.SQL &= "CLIENT_CONTACT_Mail, CLIENT_CONTACT_Fonction) VALUES ("
                MyDB.SQL &= ClientEnCours.Client_ID & ",'" & OldContact.Contact_Nom & "','"
                MyDB.SQL &= OldContact.Contact_Tel & "','" & OldContact.Contact_Mail & "','"
                MyDB.SQL &= OldContact.Contact_Fonction & "')"
                NewContact.Contact_ID = MyDB.Insert("CLIENT_CONTACT_ID", "CLIENT_CONTACT")
                ClientEnCours.Client_Contact.Add(NewContact)
            Next

            Cursor.Current = Cursors.Default
            ' Success is reported only after the client and all contacts have been inserted.
            Ajouter = True

            MyDB.Dispose()
            MyDB = Nothing

        Else
            ' Cancel returns False without opening a database object. ClientEnCours is still left
            ' as the blank client created above.
            Ajouter = False
        End If

        frmClt.Dispose()
        frmClt = Nothing

    End Function

    '''<summary>
    ''' Procédure d'ajout d'un client
    ''' en tenant compte du numéro auto via Souche
    ''' Client_Type = 0 --> Client    ; =1 -->   Collaborateur
    '''</summary>
    Public Function Ajouter(ByVal Client_Nom As String,
                            ByVal Client_Adresse As String, ByVal mREGL_ID As String, Optional ByVal Client_Etat As Integer = 1) As Boolean

        ' Creates a client without any form, from a name, an address and a payment mode ID. All
        ' other text fields are empty, the remise is 0, and the type is the default from
        ' clsClient_Type. The client number can only be built once the new ID exists, so the row
        ' is inserted first and then updated. Client_Etat defaults to 1.
        Dim RecDB As ClsDatabase
        Dim OldFiche As sClient

        OldFiche = New sClient
        RecDB = New ClsDatabase()
        ClientEnCours = New sClient
        ClientEnCours.Client_Contact = New Collection
        OldFiche.Client_Contact = New Collection

        Cursor.Current = Cursors.WaitCursor

        ' Récupère les informations
        ClientEnCours.Client_Actif = CInt("0")
        ClientEnCours.Client_Adresse = Client_Adresse
        ClientEnCours.Client_Commentaire = ""
        ClientEnCours.Client_Commentaire_Afficher = False
        ClientEnCours.Client_CP = ""
        ' The Integer argument is stored as its String form, "1" by default.
        ClientEnCours.Client_Etat = Client_Etat
        ClientEnCours.Client_Fax = ""
        ClientEnCours.Client_Mail = ""
        ClientEnCours.Client_Nom = Client_Nom
        ClientEnCours.Client_Num = ""
        ClientEnCours.Client_Remise = 0
        ClientEnCours.Client_Tel = ""
        Dim objClientMgr As New clsClient_Type()
        ' The type comes from clsClient_Type's default ID, not from an argument.
        ClientEnCours.Client_Type = objClientMgr.GetDefaut_ID()
        objClientMgr = Nothing
        ClientEnCours.Client_Ville = ""
        ClientEnCours.Client_Web = ""
        ClientEnCours.mREGLEMENT_ID = mREGL_ID
        ClientEnCours.Client_TVAIntra = ""
        ClientEnCours.Client_Civilite = ""

        ' Sauvegarde les informations actuelles
        OldFiche.Client_Actif = CInt("0")
        ' Only the name and the address come from the caller, so they are the only fields whose
        ' quotes need doubling.
        OldFiche.Client_Adresse = Replace(Client_Adresse, "'", "''")
        OldFiche.Client_Commentaire = ""
        OldFiche.Client_Commentaire_Afficher = False
        OldFiche.Client_CP = ""
        OldFiche.Client_Etat = CInt(Client_Etat)
        OldFiche.Client_Fax = ""
        OldFiche.Client_Mail = ""
        OldFiche.Client_Nom = Replace(Client_Nom, "'", "''")
        OldFiche.Client_Num = ""
        OldFiche.Client_Remise = CDec("0")
        OldFiche.Client_Tel = ""
        OldFiche.Client_Type = ClientEnCours.Client_Type
        OldFiche.Client_Ville = ""
        OldFiche.Client_Web = ""
        OldFiche.mREGLEMENT_ID = mREGL_ID
        OldFiche.Client_TVAIntra = ""
        OldFiche.Client_Civilite = ""

        ' On enregistre les données dans la base de données
        RecDB.SQL = "INSERT INTO CLIENT (CLIENT_Num, CLIENT_Nom, CLIENT_Adresse, CLIENT_CP, CLIENT_Ville, "
        RecDB.SQL &= "CLIENT_Commentaire, CLIENT_Commentaire_Afficher, CLIENT_Mail, CLIENT_Web, CLIENT_Tel, CLIENT_Fax, CLIENT_Type, "
        RecDB.SQL &= "CLIENT_Etat, CLIENT_Remise, mREGLEMENT_ID, CLIENT_Actif, CLIENT_TVAIntra, Client_Civilite) VALUES ('"
        RecDB.SQL &= OldFiche.Client_Num & "','" & OldFiche.Client_Nom & "','" & OldFiche.Client_Adresse
        RecDB.SQL &= "','" & OldFiche.Client_CP & "','" & OldFiche.Client_Ville & "','" & OldFiche.Client_Commentaire & "', " & BoolToInt(OldFiche.Client_Commentaire_Afficher)
        RecDB.SQL &= ",'" & OldFiche.Client_Mail & "','" & OldFiche.Client_Web & "','" & OldFiche.Client_Tel
        RecDB.SQL &= "','" & OldFiche.Client_Fax & "'," & OldFiche.Client_Type & "," & OldFiche.Client_Etat
        ' Client_Remise was set to CDec("0"), so it is concatenated as "0". The payment mode ID is
        ' pasted unquoted and must be numeric.
        RecDB.SQL &= "," & OldFiche.Client_Remise & "," & OldFiche.mREGLEMENT_ID & "," & OldFiche.Client_Actif & ",'" & OldFiche.Client_TVAIntra & "','" & OldFiche.Client_Civilite & "')"
        ClientEnCours.Client_ID = RecDB.Insert("CLIENT_ID", "CLIENT")
        OldFiche.Client_ID = ClientEnCours.Client_ID

        ' Mise à jour du numéro de client
        ClientEnCours.Client_Num = ModDatabase.GetConfigValeur("CONFIG_COMPO_PREFIXE_CLT")
        ' Prefix from the configuration plus the ID left-padded with zeros to six characters.
        ' Example: prefix "C" and ID "57" give "C000057". PadLeft never truncates, so a
        ' seven-digit ID stays seven digits.
        ClientEnCours.Client_Num &= ClientEnCours.Client_ID.PadLeft(6, "0")
        OldFiche.Client_Num = Replace(ClientEnCours.Client_Num, "'", "''")

        ' Mise à jour en base de données
        RecDB.SQL = "UPDATE CLIENT SET CLIENT_Num='" & OldFiche.Client_Num & "' WHERE CLIENT_ID=" & ClientEnCours.Client_ID
        ' Second statement on the same object. It writes the built number onto the row that was
        ' just inserted.
        RecDB.Execute()

        Cursor.Current = Cursors.Default
        Ajouter = True

        RecDB.Dispose()
        RecDB = Nothing

    End Function

    ''' <summary>
    ''' Shows the Excel export form modally and disposes it afterwards. The export work happens
    ''' inside the form.
    ''' </summary>
    Public Sub CLT_Exporter_XLS()
        Dim frmCLT_XLS As New frmClient_Exporter_XLS
        frmCLT_XLS.ShowDialog()

        ' Libère la mémoire réservée au formulaire
        frmCLT_XLS.Dispose()
        frmCLT_XLS = Nothing
    End Sub

    '''<summary>
    ''' Procédure de modification d'un client
    ''' on retourne "TRUE" si tout s'est bien passé, "FALSE" si l'utilisateur a cliqué sur Annuler
    '''</summary>
    Public Function Modifier(ByVal CLIENT_ID As String) As Boolean

        ' Loads one client into the edit form in modify mode and shows it. On OK it rewrites the
        ' CLIENT row from the form and replaces all of that client's contacts. Returns False at
        ' once for an ID of "" or "0", and False when the dialog is cancelled.
        Dim frmClt As frmClient_Modifier
        Dim RecDB As ClsDatabase

        Dim OldFiche As sClient
        Dim I As Integer
        Dim NewContact As sContact
        Dim OldContact As sContact

        ' Checked before any form or database object is created, so nothing needs disposing on
        ' this early return.
        If CLIENT_ID = "" Or CLIENT_ID = "0" Then Return False

        Cursor.Current = Cursors.WaitCursor
        frmClt = New frmClient_Modifier
        RecDB = New ClsDatabase()

        ClientEnCours = New sClient
        ClientEnCours.Client_Contact = New Collection
        OldFiche = New sClient
        OldFiche.Client_Contact = New Collection

        frmClt.Text = "Modifier un client"
        frmClt.lblTitre.Text = "Modifier un client"
        ' Force le numéro de client via l'objet de modification
        frmClt.lblID.Text = CLIENT_ID
        ' Shows the modify button in place of the add button that Ajouter uses.
        frmClt.cmdModifier.BringToFront()

        ' Chargement des données
        RecDB.SQL = "SELECT * FROM CLIENT WHERE CLIENT_ID=" & CLIENT_ID
        ' When no row matches, the form still opens, with empty fields.
        RecDB.Reader()
        If RecDB.Reader_Next = True Then

            Dim ModeRGMT As New clsmReglement()
            Dim cltType As New clsClient_Type()

            ' Fills the payment-mode combo and preselects the stored mREGLEMENT_ID. The selected
            ' item's ID is read back on save.
            ModeRGMT.ChargeCombo(frmClt.CmbmReglement, RecDB.Read("mREGLEMENT_ID"))

            ClientEnCours.Client_ID = RecDB.Read("CLIENT_ID")
            ' When the configuration value is "1", the number box becomes read-only and leaves the
            ' tab order, and focus moves to the name box.
            If ModDatabase.GetConfigValeur("CONFIG_COMPO_NUMAUTO_CLIENT") = "1" Then
                frmClt.txtCLIENT_Num.ReadOnly = True
                frmClt.txtCLIENT_Num.TabStop = False
                frmClt.txtCLIENT_Nom.Focus()
            End If
            frmClt.txtCLIENT_Num.Text = RecDB.Read("CLIENT_NUM")
            frmClt.txtCLIENT_Nom.Text = RecDB.Read("CLIENT_NOM")
            frmClt.txtCLIENT_Adresse.Text = RecDB.Read("CLIENT_ADRESSE")
            frmClt.txtCLIENT_CP.Text = RecDB.Read("CLIENT_CP")
            frmClt.txtCLIENT_Ville.Text = RecDB.Read("CLIENT_VILLE")
            frmClt.txtCLIENT_Commentaire.Text = RecDB.Read("Client_Commentaire")
            frmClt.chkCLIENT_Commentaire_Afficher.Checked = IntToBool(RecDB.Read("CLIENT_Commentaire_Afficher"))
            frmClt.txtClient_Mail.Text = RecDB.Read("CLIENT_MAIL")
            frmClt.txtClient_Web.Text = RecDB.Read("CLIENT_WEB")
            frmClt.txtCLIENT_Tel.Text = RecDB.Read("CLIENT_TEL")
            frmClt.txtCLIENT_Fax.Text = RecDB.Read("CLIENT_Fax")
            ' Fills the type combo and preselects the stored type.
            cltType.ChargeCombo(frmClt.CmbClient_Type, RecDB.Read("CLIENT_TYPE"), False, False)
            ' State 0 checks the first option button, so saving unchanged writes "0" back.
            If RecDB.Read("CLIENT_ETAT") = 0 Then
                frmClt.OptCLient_Type_0.Checked = True
            Else
                frmClt.OptCLient_Type_1.Checked = True
            End If
            ' The stored remise is shown through FormatNombre. On save it is parsed back with
            ' FormatNombre before being written with Str.
            frmClt.txtCLIENT_Remise.Text = FormatNombre(RecDB.Read("CLIENT_REMISE"))
            frmClt.txtClient_TVAIntra.Text = RecDB.Read("CLIENT_TVAIntra")
            frmClt.cmbCLT_Civilite.Text = RecDB.Read("Client_Civilite")
            ' The active flag is not on the form. It is kept here so the UPDATE writes the same
            ' value back.
            ClientEnCours.Client_Actif = RecDB.Read("CLIENT_ACTIF")


            ModeRGMT = Nothing
            cltType = Nothing

            ' The client reader is closed before the contact query reuses the same object.
            RecDB.Reader_Close()
            RecDB.SQL = "SELECT * FROM CLIENT_CONTACT WHERE CLIENT_ID=" & CLIENT_ID & " ORDER BY CLIENT_ID"
            RecDB.Reader()
            With frmClt.TabClient_Contact
                ' Row additions are wrapped in BeginInit/EndInit on the grid.
                .BeginInit()
                Do While RecDB.Reader_Next = True
                    ' The current row count becomes the new row's index before the grid grows by
                    ' one. Example: with only the header row (Rows = 1), the first contact goes to
                    ' row 1 and Rows becomes 2.
                    I = frmClt.TabClient_Contact.Rows
                    frmClt.TabClient_Contact.Rows = 1 + I
                    ' Column 0 holds the contact ID and columns 1 to 4 hold name, telephone, mail
                    ' and function. This is the layout the save loops read back.
                    frmClt.TabClient_Contact(I, 0) = RecDB.Read("CLIENT_CONTACT_ID")
                    frmClt.TabClient_Contact(I, 1) = RecDB.Read("CLIENT_CONTACT_Nom")
                    frmClt.TabClient_Contact(I, 2) = RecDB.Read("CLIENT_CONTACT_Tel")
                    frmClt.TabClient_Contact(I, 3) = RecDB.Read("CLIENT_CONTACT_Mail")
                    frmClt.TabClient_Contact(I, 4) = RecDB.Read("CLIENT_CONTACT_Fonction")
                Loop
                .EndInit()
            End With
        End If
        ' Closes whichever reader is still open: the contact reader when a client was found, or
        ' the client reader when none was.
        RecDB.Reader_Close()
        Cursor.Current = Cursors.Default
        ' The object is released before the dialog opens, so no ClsDatabase is held while the user
        ' edits. A new one is created only on OK.
        RecDB.Dispose()
        RecDB = Nothing

        ' On ouvre la fenêtre de modification
        If frmClt.ShowDialog() = Windows.Forms.DialogResult.OK Then

            RecDB = New ClsDatabase()
            Cursor.Current = Cursors.WaitCursor

            ' On modifie les informations
            ClientEnCours.Client_Adresse = frmClt.txtCLIENT_Adresse.Text
            ' As in Ajouter, raw text goes to ClientEnCours and TextSQL values go to OldFiche for
            ' the SQL.
            ClientEnCours.Client_Commentaire = frmClt.txtCLIENT_Commentaire.Text
            ClientEnCours.Client_Commentaire_Afficher = frmClt.chkCLIENT_Commentaire_Afficher.Checked
            ClientEnCours.Client_CP = frmClt.txtCLIENT_CP.Text
            ClientEnCours.Client_Etat = IIf(frmClt.OptCLient_Type_0.Checked = True, "0", "1")
            ClientEnCours.Client_Fax = frmClt.txtCLIENT_Fax.Text
            ClientEnCours.Client_Mail = frmClt.txtClient_Mail.Text
            ClientEnCours.Client_Nom = frmClt.txtCLIENT_Nom.Text
            ' The number is saved exactly as shown in the box. No #NUMAUTO# substitution or
            ' counter step happens on modify.
            ClientEnCours.Client_Num = frmClt.txtCLIENT_Num.Text
            ClientEnCours.Client_Remise = FormatNombre(frmClt.txtCLIENT_Remise.Text)
            ClientEnCours.Client_Tel = frmClt.txtCLIENT_Tel.Text
            ClientEnCours.Client_Type = CType(frmClt.CmbClient_Type.SelectedItem, ClsItem).ID
            ClientEnCours.Client_Ville = frmClt.txtCLIENT_Ville.Text
            ClientEnCours.Client_Web = frmClt.txtClient_Web.Text
            ClientEnCours.Client_TVAIntra = frmClt.txtClient_TVAIntra.Text
            ClientEnCours.mREGLEMENT_ID = CType(frmClt.CmbmReglement.SelectedItem, ClsItem).ID
            ClientEnCours.Client_Civilite = frmClt.cmbCLT_Civilite.Text

            '---
            OldFiche.Client_Actif = ClientEnCours.Client_Actif
            ' Escaped copies for the UPDATE. The OldFiche.Client_Remise taken from the raw box
            ' text is not the value written.
            OldFiche.Client_Adresse = frmClt.txtCLIENT_Adresse.TextSQL
            OldFiche.Client_Commentaire = frmClt.txtCLIENT_Commentaire.TextSQL
            OldFiche.Client_Commentaire_Afficher = frmClt.chkCLIENT_Commentaire_Afficher.Checked
            OldFiche.Client_CP = frmClt.txtCLIENT_CP.TextSQL
            OldFiche.Client_Etat = IIf(frmClt.OptCLient_Type_0.Checked = True, "0", "1")
            OldFiche.Client_Fax = frmClt.txtCLIENT_Fax.TextSQL
            OldFiche.Client_Mail = frmClt.txtClient_Mail.TextSQL
            OldFiche.Client_Nom = frmClt.txtCLIENT_Nom.TextSQL
            OldFiche.Client_Num = frmClt.txtCLIENT_Num.TextSQL
            OldFiche.Client_Remise = frmClt.txtCLIENT_Remise.Text
            OldFiche.Client_Tel = frmClt.txtCLIENT_Tel.TextSQL
            OldFiche.Client_Type = CType(frmClt.CmbClient_Type.SelectedItem, ClsItem).ID
            OldFiche.Client_Ville = frmClt.txtCLIENT_Ville.TextSQL
            OldFiche.Client_Web = frmClt.txtClient_Web.TextSQL
            OldFiche.mREGLEMENT_ID = CType(frmClt.CmbmReglement.SelectedItem, ClsItem).ID
            ' The WHERE clause uses the ID read at load time, not the form's label.
            OldFiche.Client_ID = ClientEnCours.Client_ID
            OldFiche.Client_TVAIntra = frmClt.txtClient_TVAIntra.TextSQL
            OldFiche.Client_Civilite = Replace(frmClt.cmbCLT_Civilite.Text, "'", "''")

            ' Every column is rewritten from the form, including CLIENT_ACTIF with the value read
            ' at load.
            RecDB.SQL = "UPDATE CLIENT SET CLIENT_NUM='"
            RecDB.SQL &= OldFiche.Client_Num & "', CLIENT_NOM='" & OldFiche.Client_Nom & "', CLIENT_ADRESSE='" & OldFiche.Client_Adresse
            RecDB.SQL &= "', CLIENT_CP='" & OldFiche.Client_CP & "', CLIENT_VILLE='" & OldFiche.Client_Ville & "', CLIENT_COMMENTAIRE='" & OldFiche.Client_Commentaire & "', Client_Commentaire_Afficher=" & BoolToInt(OldFiche.Client_Commentaire_Afficher)
            RecDB.SQL &= ", CLIENT_MAIL='" & OldFiche.Client_Mail & "', CLIENT_WEB='" & OldFiche.Client_Web & "', CLIENT_TEL='" & OldFiche.Client_Tel
            RecDB.SQL &= "', CLIENT_FAX='" & OldFiche.Client_Fax & "', CLIENT_TYPE=" & OldFiche.Client_Type & ", CLIENT_ETAT=" & OldFiche.Client_Etat
            ' Str writes the remise with a period separator and a leading space, as in Ajouter.
            RecDB.SQL &= ", CLIENT_REMISE=" & Str(ClientEnCours.Client_Remise) & ", mREGLEMENT_ID=" & OldFiche.mREGLEMENT_ID & ", CLIENT_ACTIF=" & OldFiche.Client_Actif & ", CLIENT_TVAIntra='" & OldFiche.Client_TVAIntra & "', "
            RecDB.SQL &= "Client_Civilite='" & OldFiche.Client_Civilite & "' "
            RecDB.SQL &= " WHERE CLIENT_ID=" & ClientEnCours.Client_ID
            RecDB.Execute()

            ' Gère la modification des contacts
            OldFiche.Client_ID = ClientEnCours.Client_ID
            ' Contacts are replaced rather than matched. All existing rows for the client are
            ' deleted, then each grid row is inserted again. Contact IDs therefore change on every
            ' save, and grid column 0 is not reused.
            RecDB.SQL = "DELETE * FROM CLIENT_CONTACT WHERE CLIENT_ID=" & ClientEnCours.Client_ID
            RecDB.Execute()
            ' Grid row 0 is skipped, the same as when the grid was filled.
            For I = 1 To frmClt.TabClient_Contact.Rows - 1
                NewContact.Contact_Nom = frmClt.TabClient_Contact(I, 1)
                NewContact.Contact_Tel = frmClt.TabClient_Contact(I, 2)
                NewContact.Contact_Mail = frmClt.TabClient_Contact(I, 3)
                NewContact.Contact_Fonction = frmClt.TabClient_Contact(I, 4)
                OldContact.Contact_Nom = Replace(NewContact.Contact_Nom, "'", "''")
                OldContact.Contact_Tel = Replace(NewContact.Contact_Tel, "'", "''")
                OldContact.Contact_Mail = Replace(NewContact.Contact_Mail, "'", "''")
                OldContact.Contact_Fonction = Replace(NewContact.Contact_Fonction, "'", "''")
                RecDB.SQL = "INSERT INTO CLIENT_CONTACT (CLIENT_ID, CLIENT_CONTACT_Nom, CLIENT_CONTACT_Tel, "
                RecDB.SQL &= "CLIENT_CONTACT_Mail, CLIENT_CONTACT_Fonction) VALUES ("
                RecDB.SQL &= ClientEnCours.Client_ID & ",'" & OldContact.Contact_Nom & "','"
                RecDB.SQL &= OldContact.Contact_Tel & "','" & OldContact.Contact_Mail & "','"
                RecDB.SQL &= OldContact.Contact_Fonction & "')"
                NewContact.Contact_ID = RecDB.Insert("CLIENT_CONTACT_ID", "CLIENT_CONTACT")
                ' ClientEnCours receives the contacts with their new IDs, in grid order.
                ClientEnCours.Client_Contact.Add(NewContact)
            Next

            Cursor.Current = Cursors.Default
            Modifier = True
        Else
            Modifier = False
        End If

        frmClt.Dispose()
        frmClt = Nothing

        ' After a cancel RecDB is already Nothing because it was released before the dialog, so
        ' only the OK path disposes here.
        If RecDB IsNot Nothing Then
            RecDB.Dispose()
            RecDB = Nothing
        End If

    End Function

    '''<summary>
    ''' Procédure de suppression d'un client
    ''' on retourne "TRUE" si tout s'est bien passé, "FALSE" si l'utilisateur a cliqué sur Annuler
    '''</summary>
    Public Function Supprimer(ByVal CLIENT_ID As String) As Boolean

        ' Asks for confirmation. On Yes it sets CLIENT_ACTIF to 1. The client and its contacts
        ' stay in the tables but no longer appear in SelectionnerClient, which lists
        ' CLIENT_Actif=0.
        Dim RecDB As ClsDatabase

        If CLIENT_ID = "" Or CLIENT_ID = "0" Then Return False

        ' Answering No returns False without touching the database.
        If MsgBox("Etes-vous sûr de vouloir supprimer ce client ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False

        RecDB = New ClsDatabase()

        ' The ID is pasted unquoted and must be numeric text.
        RecDB.SQL = "UPDATE CLIENT SET CLIENT_ACTIF=1 WHERE CLIENT_ID=" & CLIENT_ID
        RecDB.Execute()
        RecDB.Dispose()
        RecDB = Nothing

        Return True

    End Function

    '''<summary>
    ''' Procédure d'impression d'un client
    '''</summary>
    Public Sub Imprimer()

        ' Prints ClientEnCours through a preview window. It returns silently when no client is
        ' loaded; in VB a Nothing Client_ID compares equal to "". Any error in the setup jumps to
        ' the handler, which shows the error message.
        Dim I As Integer

        ' Teste si le client est chargé
        If ClientEnCours.Client_ID = "0" Or ClientEnCours.Client_ID = "" Then Exit Sub

        ' L'objet de l'imprimante
        On Error GoTo Erreur_Impression
        ' A fresh document and preview window for each call. Assigning the WithEvents field
        ' reattaches Printer_PrintPage to the new document.
        Printer = New Printing.PrintDocument
        Apercu = New frmPrint_Apercu

        ' Selects the first A4 entry among the printer's paper sizes. If none is A4, the printer's
        ' default size stays.
        For I = 0 To Printer.PrinterSettings.PaperSizes.Count - 1
            If Printer.PrinterSettings.PaperSizes(I).Kind = Drawing.Printing.PaperKind.A4 Then
                Printer.DefaultPageSettings.PaperSize = Printer.PrinterSettings.PaperSizes(I)
                Exit For
            End If
        Next

        ' Réinitialisation des variables dépendant de l'impression
        Printer.DefaultPageSettings.Landscape = False
        ' PageSettings margins are in hundredths of an inch, so 10 means 0.1 inch on each side.
        Printer.DefaultPageSettings.Margins.Bottom = 10
        Printer.DefaultPageSettings.Margins.Top = 10
        Printer.DefaultPageSettings.Margins.Left = 10
        Printer.DefaultPageSettings.Margins.Right = 10
        ' Réduction sur 1 page
        Apercu.ShowInTaskbar = False
        Apercu.StartPosition = FormStartPosition.CenterParent
        Apercu.Text = "Apercu avant impression"
        Apercu.WindowState = FormWindowState.Maximized
        ' The handler continues from these values, so they must start at the first page and the
        ' first step before the preview renders.
        Print_Y = 10
        Print_Page = 1
        Print_Etape = 1
        Print_SousEtape = 1
        ' Binding the document to the preview control is what makes showing the window raise
        ' PrintPage once per page.
        Apercu.Apercu.Document = Printer
        Apercu.ShowDialog()
        ' Reached only when no error occurred.
        Printer.Dispose()
        Apercu.Dispose()
        Exit Sub

' Error path: restores the cursor and shows Err.Description from the failed statement.
Erreur_Impression:
        Cursor.Current = Cursors.Default
        MsgBox("Impression impossible : " & Err.Description, MsgBoxStyle.Exclamation)

    End Sub

    '''<summary>
    ''' Procédure de chargement puis d'impression d'un client
    '''</summary>
    Public Sub Imprimer(ByVal CLIENT_ID As String)
        ' If the ID matches no row, Client_ID stays Nothing, and the check in Imprimer ends the
        ' call without printing.
        ChargeClient(CLIENT_ID)
        Imprimer()
    End Sub

    '''<summary>
    ''' Evènement PrintPage
    '''</summary>
    Protected Sub Printer_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Printer.PrintPage

        ' Called once per page. It draws the header line, then runs steps 1 to 15 from Print_Etape
        ' onward. A step advances only when ImprimerLigne returns True. On False the handler sets
        ' HasMorePages and jumps to the cleanup, leaving Print_Etape on the same step so the next
        ' page retries it. When every step is done, it clears HasMorePages and resets the page
        ' state.
        Dim fTitre As Font = New Font("Microsoft Sans Serif", 16, FontStyle.Bold)
        Dim fEntete As Font = New Font("Microsoft Sans Serif", 12, FontStyle.Italic)
        Dim fPied As Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        Dim fTexte As Font = New Font("Microsoft Sans Serif", 9, FontStyle.Regular)
        Dim PrintPen As System.Drawing.Pen = New Pen(Drawing.Color.Black, 0.1)
        Dim LargeurRef As Single = 10
        Dim GaucheRef As Single = 200
        Dim DroiteRef As Single = 190
        Dim HGaucheRef As Single = 10
        Dim GaucheDetail As Single = 300
        Dim DroiteDetail As Single = 290
        Dim HGaucheDetail As Single = 10
        Dim DroiteDecalage As Single = 0
        Dim NewLigne As String
        Dim I As Integer

        Cursor.Current = Cursors.WaitCursor

        ' Each page starts writing at 10 millimetres. Once PageUnit is millimetres, every
        ' coordinate and font height below is in millimetres.
        Print_Y = 10

        ' On passe en mode Millimètres
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' Impression de l'entête
        NewLigne = GetConfigValeur("SOC_RAISONSOCIALE")
        ' Header text: company name from the configuration, today's date and the current page
        ' number.
        NewLigne &= " - Impression du " & FormatDate(Now)
        NewLigne &= " - Page : " & Print_Page
        ' The header is drawn at a fixed position (DroiteDetail - 10) and does not move Print_Y.
        ' Its return value is not checked.
        ImprimerLigne(NewLigne, fPied, 3, e, LargeurRef, DroiteDetail - 10, DroiteRef, DroiteDetail, "0;0;0")

        ' Incremented after the header is drawn, so the next call prints the next number.
        Print_Page += 1

        ' La fenêtre est ouverte à l'origine de l'impression
        If Print_Etape = 1 Then
            ' Client_Etat "0" gives a "Fiche Prospect" title; any other value gives "Fiche
            ' Client".
            NewLigne = "Fiche " & IIf(ClientEnCours.Client_Etat = "0", "Prospect", "Client")
            ' A False result means the line was not placed on this page. The step is kept for the
            ' next call and the cleanup is the only code that still runs.
            If ImprimerLigne(NewLigne, fTitre, 1, e, LargeurRef, Print_Y, DroiteRef, DroiteDetail, "0;0;0") = False Then
                e.HasMorePages = True
                GoTo Fin_Impression
            Else
                ' Moves down by one line height of the font used, in millimetres.
                Print_Y += fTitre.GetHeight(e.Graphics)
                Print_Etape += 1
            End If
        End If

        If Print_Etape = 2 Then
            ' Civility is added only when it is not empty. "M." with a name gives "M. " followed
            ' by the name, and an empty civility gives the name alone.
            NewLigne = IIf(ClientEnCours.Client_Civilite = "", ClientEnCours.Client_Nom, ClientEnCours.Client_Civilite & " " & ClientEnCours.Client_Nom)
            If ImprimerLigne(NewLigne, fEntete, 1, e, LargeurRef, Print_Y, DroiteRef, DroiteDetail - Print_Y, "0;0;0") = False Then
                e.HasMorePages = True
                GoTo Fin_Impression
            Else
                Print_Y += fEntete.GetHeight(e.Graphics)
                Print_Etape += 1
            End If
        End If

        If Print_Etape = 3 Then
            Dim clsArtfam = New clsArt_Fam
            NewLigne = "Numéro : " & ClientEnCours.Client_Num
            If ImprimerLigne(NewLigne, fPied, 1, e, LargeurRef, Print_Y, DroiteRef, DroiteDetail - Print_Y, "0;0;0") = False Then
                clsArtfam = Nothing
                e.HasMorePages = True
                GoTo Fin_Impression
            Else
                Print_Y += fPied.GetHeight(e.Graphics)
                Print_Etape += 1
                clsArtfam = Nothing
            End If
        End If

        ' ==================================================
        ' CLIENT_Type
        If Print_Etape = 4 Then
            Dim objClient_Type = New clsClient_Type
            ' The type ID is turned into its label by clsClient_Type.GetLibelle.
            NewLigne = "Type : " & objClient_Type.GetLibelle(ClientEnCours.Client_Type)
            If ImprimerLigne(NewLigne, fPied, 1, e, LargeurRef, Print_Y, DroiteRef, DroiteDetail - Print_Y, "0;0;0") = False Then
                e.HasMorePages = True
                objClient_Type = Nothing
                GoTo Fin_Impression
            Else
                Print_Y += fPied.GetHeight(e.Graphics)
                objClient_Type = Nothing
                Print_Etape += 1
            End If
        End If

        ' ==================================================
        ' CLIENT_Adresse, CLIENT_CP, CLIENT_Ville
        If Print_Etape = 5 Then
            Dim t As String
            ' Address, then a line break, then postcode and town, all printed as one text.
            t = ClientEnCours.Client_Adresse
            t &= vbNewLine
            t &= ClientEnCours.Client_CP & " " & ClientEnCours.Client_Ville
            NewLigne = "Adresse : " & t
            If ImprimerLigne(NewLigne, fPied, 1, e, LargeurRef, Print_Y, DroiteRef, DroiteDetail - Print_Y, "0;0;0") = False Then
                e.HasMorePages = True
                GoTo Fin_Impression
            Else
                Print_Y += fPied.GetHeight(e.Graphics)
                Print_Etape += 1
            End If
        End If

        ' ==================================================
        ' CLIENT_Tel
        If Print_Etape = 6 Then
            NewLigne = "Téléphone : " & ClientEnCours.Client_Tel
            If ImprimerLigne(NewLigne, fPied, 1, e, LargeurRef, Print_Y, DroiteRef, DroiteDetail - Print_Y, "0;0;0") = False Then
                e.HasMorePages = True
                GoTo Fin_Impression
            Else
                Print_Y += fPied.GetHeight(e.Graphics)
                Print_Etape += 1
            End If
        End If

        ' ==================================================
        ' CLIENT_Fax
        If Print_Etape = 7 Then
            NewLigne = "Télécopie : " & ClientEnCours.Client_Fax
            If ImprimerLigne(NewLigne, fPied, 1, e, LargeurRef, Print_Y, DroiteRef, DroiteDetail - Print_Y, "0;0;0") = False Then
                e.HasMorePages = True
                GoTo Fin_Impression
            Else
                Print_Y += fPied.GetHeight(e.Graphics)
                Print_Etape += 1
            End If
        End If

        ' ==================================================
        ' CLIENT_Mail
        If Print_Etape = 8 Then
            NewLigne = "E-mail : " & ClientEnCours.Client_Mail
            If ImprimerLigne(NewLigne, fPied, 1, e, LargeurRef, Print_Y, DroiteRef, DroiteDetail - Print_Y, "0;0;0") = False Then
                e.HasMorePages = True
                GoTo Fin_Impression
            Else
                Print_Y += fPied.GetHeight(e.Graphics)
                Print_Etape += 1
            End If
        End If

        ' ==================================================
        ' CLIENT_Web
        If Print_Etape = 9 Then
            NewLigne = "Site web : " & ClientEnCours.Client_Web
            If ImprimerLigne(NewLigne, fPied, 1, e, LargeurRef, Print_Y, DroiteRef, DroiteDetail - Print_Y, "0;0;0") = False Then
                e.HasMorePages = True
                GoTo Fin_Impression
            Else
                Print_Y += fPied.GetHeight(e.Graphics)
                Print_Etape += 1
            End If
        End If

        ' ==================================================
        ' mREGLEMENT_ID
        If Print_Etape = 10 Then
            ' The payment mode is loaded by its ID to get its label.
            Dim objMoyenRglmt As New clsmReglement(ClientEnCours.mREGLEMENT_ID)
            NewLigne = "Mode de règlement par défaut : " & objMoyenRglmt.mREGLEMENT.mREGLEMENT_Libelle
            If ImprimerLigne(NewLigne, fPied, 1, e, LargeurRef, Print_Y, DroiteRef, DroiteDetail - Print_Y, "0;0;0") = False Then
                e.HasMorePages = True
                objMoyenRglmt = Nothing
                GoTo Fin_Impression
            Else
                Print_Y += fPied.GetHeight(e.Graphics)
                Print_Etape += 1
                objMoyenRglmt = Nothing
            End If
        End If

        ' ==================================================
        ' CLIENT_Remise
        If Print_Etape = 11 Then
            ' FormatNombre formats the percentage before the " %" suffix.
            NewLigne = "Remise générale : " & FormatNombre(ClientEnCours.Client_Remise) & " %"
            If ImprimerLigne(NewLigne, fPied, 1, e, LargeurRef, Print_Y, DroiteRef, DroiteDetail - Print_Y, "0;0;0") = False Then
                e.HasMorePages = True
                GoTo Fin_Impression
            Else
                Print_Y += fPied.GetHeight(e.Graphics)
                Print_Etape += 1
            End If
        End If

        ' ==================================================
        ' CLIENT_TVAIntra
        If Print_Etape = 12 Then
            NewLigne = "TVA Intracommunautaire : " & ClientEnCours.Client_TVAIntra
            If ImprimerLigne(NewLigne, fPied, 1, e, LargeurRef, Print_Y, DroiteRef, DroiteDetail - Print_Y, "0;0;0") = False Then
                e.HasMorePages = True
                GoTo Fin_Impression
            Else
                Print_Y += fPied.GetHeight(e.Graphics)
                Print_Etape += 1
            End If
        End If

        ' ==================================================
        ' CLIENT_Commentaire
        If Print_Etape = 13 Then
            NewLigne = "Commentaires : " & ClientEnCours.Client_Commentaire
            If ImprimerLigne(NewLigne, fPied, 1, e, LargeurRef, Print_Y, DroiteRef, DroiteDetail - Print_Y, "0;0;0") = False Then
                e.HasMorePages = True
                GoTo Fin_Impression
            Else
                Print_Y += fPied.GetHeight(e.Graphics)
                Print_Etape += 1
            End If
        End If

        ' ==================================================
        ' Contacts
        If Print_Etape = 14 Then
            NewLigne = "Contacts : "
            If ImprimerLigne(NewLigne, fPied, 1, e, LargeurRef, Print_Y, DroiteRef, DroiteDetail - Print_Y, "0;0;0") = False Then
                e.HasMorePages = True
                GoTo Fin_Impression
            Else
                Print_Y += fPied.GetHeight(e.Graphics)
                Print_Etape += 1
            End If
        End If

        ' Resumes at Print_SousEtape. After each contact is printed, the index is set past it.
        ' Example: with 5 contacts, if contact 3 fails, Print_SousEtape stays 3 and the next page
        ' starts the loop at contact 3. An empty collection skips the loop and finishes the step.
        If Print_Etape = 15 Then
            ' Tableau des contacts
            For I = Print_SousEtape To ClientEnCours.Client_Contact.Count
                ' Collection items are 1-based and are unboxed back to sContact for each field.
                NewLigne = "Nom : " & CType(ClientEnCours.Client_Contact(I), sContact).Contact_Nom & vbNewLine
                NewLigne &= "Fonction : " & CType(ClientEnCours.Client_Contact(I), sContact).Contact_Fonction & vbNewLine
                NewLigne &= "Téléphone : " & CType(ClientEnCours.Client_Contact(I), sContact).Contact_Tel & vbNewLine
                NewLigne &= "E-Mail : " & CType(ClientEnCours.Client_Contact(I), sContact).Contact_Mail & vbNewLine
                If ImprimerLigne(NewLigne, fPied, 1, e, LargeurRef, Print_Y, DroiteRef, DroiteDetail - Print_Y, "0;0;0") = False Then
                    e.HasMorePages = True
                    GoTo Fin_Impression
                Else
                    Print_Y += fPied.GetHeight(e.Graphics)
                    ' Reprise au contact suivant sur la page suivante
                    Print_SousEtape = I + 1
                End If

            Next

            ' Step 16 matches no block, and the contact index is reset for the next run.
            Print_Etape += 1
            Print_SousEtape = 1
        End If

        ' C'est fini
        e.HasMorePages = False

        ' On réinitialise les variables d'impression
        Print_Y = 10
        ' Resetting here means a later run of the same document, after the preview finishes,
        ' starts again at page 1 and step 1.
        Print_Page = 1
        Print_SousEtape = 1
        Print_Etape = 1

        ' Reached only on the final page. A page break jumps past this reset.
        Cursor.Current = Cursors.Default

' Both the page-break jumps and the final page end here. The fonts and pen created at the top of
' this call are disposed.
Fin_Impression:
        fTexte.Dispose()
        fTitre.Dispose()
        fEntete.Dispose()
        fPied.Dispose()
        PrintPen.Dispose()

    End Sub

End Class
