Imports C1.Win.C1FlexGrid

''' <summary>
''' Holds one supplier in FrsEnCours and drives every operation on it: choosing it from a grid,
''' loading it, adding it through the form or from code, editing it, hiding it, and printing a
''' sheet. The four Print_ fields keep the print position between calls of Printer_PrintPage,
''' because one page is drawn per call.
''' </summary>
Public Class clsFrs
    ''' <summary>
    ''' Declared WithEvents so Printer_PrintPage handles its PrintPage event. Imprimer creates a new
    ''' document on each run.
    ''' </summary>
    Private WithEvents Printer As Printing.PrintDocument
    Private WithEvents Apercu As frmPrint_Apercu
    ''' <summary>
    ''' Vertical position, in millimetres because PrintPage sets PageUnit to Millimeter. It goes
    ''' back to 10 at the top of every page.
    ''' </summary>
    Private Print_Y As Single = 10
    ''' <summary>
    ''' Page number shown in the header. It goes up after each header is drawn, so the first page
    ''' reads "Page : 1".
    ''' </summary>
    Private Print_Page As Single = 1
    ''' <summary>
    ''' Next section of the sheet to print, from 1 to 14. A section that does not fit keeps this
    ''' value, so the next page starts with that same section.
    ''' </summary>
    Private Print_Etape As Single = 1
    ''' <summary>
    ''' Index of the first contact to print on the next page. It is 1-based because Frs_Contact is a
    ''' VB Collection.
    ''' </summary>
    Private Print_SousEtape As Single = 1
    ''' <summary>
    ''' The current supplier. Each loading or saving method first replaces it with a new sFrs, so no
    ''' values are left from an earlier supplier.
    ''' </summary>
    Public FrsEnCours As sFrs

    ''' <summary>
    ''' One FRS row with its contacts. Frs_Actif 0 marks an active supplier: the selection grid
    ''' lists only FRS_Actif=0, and Supprimer sets it to 1.
    ''' </summary>
    Public Structure sFrs
        Public Frs_ID As String
        Public Frs_Num As String
        Public Frs_Nom As String
        Public Frs_Adresse As String
        Public Frs_CP As String
        Public Frs_Ville As String
        Public Frs_Commentaire As String
        Public Frs_Mail As String
        Public Frs_Web As String
        Public Frs_Tel As String
        Public Frs_Fax As String
        Public Frs_Remise As Decimal
        Public mREGLEMENT_ID As String
        Public Frs_Actif As Integer
        ''' <summary>
        ''' Holds sContact values as boxed copies, indexed from 1. A bare New sFrs leaves it
        ''' Nothing, so each method that fills contacts creates it first.
        ''' </summary>
        Public Frs_Contact As Collection
    End Structure

    Public Structure sContact
        Public Contact_ID As String
        Public Contact_Nom As String
        Public Contact_Tel As String
        Public Contact_Mail As String
        Public Contact_Fonction As String
    End Structure

    ''' <summary>
    ''' Returns True when the caller should act. With OK and at least one data row, the chosen
    ''' supplier is loaded. With Retry, FrsEnCours is empty except Frs_ID = "-1", so callers must
    ''' test Frs_ID before using the other fields. Cancel and other results return False.
    ''' </summary>
    Public Function SelectionnerFRS(Optional ByVal AllowTous As Boolean = False, Optional ByVal Default_ID As String = "0") As Boolean
        Dim mFrm As New frmFRS_Selectionner
        Dim i As Integer = 0
        Dim AFaireAction As Boolean = False
        Dim Answer As Integer

        Cursor.Current = Cursors.WaitCursor
        ' Only active suppliers appear. The grid's column 0 holds FRS_ID, which the search and the
        ' load below both rely on.
        mFrm.ChargeTableau("SELECT FRS_ID, FRS_Num, FRS_Nom, FRS_Ville FROM FRS WHERE FRS_Actif=0 ORDER BY FRS_Nom")
        ' A Default_ID of "0" means there is no preselection. FindRow searches column 0 from row 1
        ' for a full, case-insensitive match without wrapping. When nothing matches it returns -1,
        ' and the grid keeps its current row.
        If Default_ID <> "0" And Default_ID IsNot Nothing Then
            i = mFrm.TabFRS.FindRow(Default_ID, 1, 0, False, True, False)
            If i <> -1 Then mFrm.TabFRS.Row = i
        End If

        mFrm.cmdTous.Visible = AllowTous

        ' Cleared before the dialog, so a cancel or an empty grid leaves no stale supplier.
        ' Frs_Contact stays Nothing in these two cases.
        FrsEnCours = New sFrs

        Cursor.Current = Cursors.Default
        Answer = mFrm.ShowDialog()
        Select Case Answer
            Case DialogResult.OK
                ' Row 0 is the header row, so Rows > 1 means at least one supplier is listed. OK
                ' on an empty grid returns False.
                If mFrm.TabFRS.Rows > 1 Then
                    ChargeFrs(mFrm.TabFRS.Item(mFrm.TabFRS.Row, 0))
                    AFaireAction = True
                Else
                    AFaireAction = False
                End If
            Case DialogResult.Retry
                AFaireAction = True
                ' The string field receives "-1" through implicit conversion.
                FrsEnCours.Frs_ID = -1
            Case Else
                AFaireAction = False
        End Select
        mFrm.Dispose()
        mFrm = Nothing

        Return AFaireAction
    End Function

    ''' <summary>
    ''' Reads the FRS row and then its FRS_CONTACT rows through one ClsDatabase. When no FRS row
    ''' matches, FrsEnCours stays blank with an empty contact collection, and the contact query is
    ''' not run.
    ''' </summary>
    Public Sub ChargeFrs(ByVal FRS_ID As String)
        Dim mBase As ClsDatabase
        Dim aContact As sContact

        FrsEnCours = New sFrs
        FrsEnCours.Frs_Contact = New Collection

        mBase = New ClsDatabase
        ' The ID is put straight into the SQL without quotes, so it must be a numeric string.
        mBase.SQL = "SELECT * FROM FRS WHERE FRS_ID=" & FRS_ID
        mBase.Reader()
        If mBase.Reader_Next() Then

            ' Fournisseur
            FrsEnCours.Frs_ID = mBase.Read("FRS_ID")
            FrsEnCours.Frs_Num = mBase.Read("FRS_NUM")
            FrsEnCours.Frs_Nom = mBase.Read("FRS_NOM")
            FrsEnCours.Frs_Adresse = mBase.Read("FRS_ADRESSE")
            FrsEnCours.Frs_CP = mBase.Read("FRS_CP")
            FrsEnCours.Frs_Ville = mBase.Read("FRS_VILLE")
            FrsEnCours.Frs_Commentaire = mBase.Read("Frs_Commentaire")
            FrsEnCours.Frs_Mail = mBase.Read("FRS_MAIL")
            FrsEnCours.Frs_Web = mBase.Read("FRS_WEB")
            FrsEnCours.Frs_Tel = mBase.Read("FRS_TEL")
            FrsEnCours.Frs_Fax = mBase.Read("FRS_Fax")
            FrsEnCours.Frs_Remise = mBase.Read("FRS_REMISE")
            FrsEnCours.Frs_Actif = mBase.Read("FRS_ACTIF")
            FrsEnCours.mREGLEMENT_ID = mBase.Read("mREGLEMENT_ID")

            ' The reader must be closed before mBase is reused for the contact query.
            mBase.Reader_Close()

            ' Contacts
            mBase.SQL = "SELECT * FROM FRS_CONTACT WHERE FRS_ID=" & FRS_ID & " ORDER BY FRS_ID"
            mBase.Reader()
            ' aContact is a structure, so each Add stores its own copy. Reusing the variable
            ' therefore does not change contacts that were already added.
            Do While mBase.Reader_Next()
                aContact.Contact_Nom = mBase.Read("FRS_CONTACT_Nom")
                aContact.Contact_Tel = mBase.Read("FRS_CONTACT_Tel")
                aContact.Contact_Mail = mBase.Read("FRS_CONTACT_Mail")
                aContact.Contact_Fonction = mBase.Read("FRS_CONTACT_Fonction")
                aContact.Contact_ID = mBase.Read("FRS_CONTACT_ID")
                FrsEnCours.Frs_Contact.Add(aContact)
            Loop
            mBase.Reader_Close()

        End If
        mBase.Dispose()
        mBase = Nothing

    End Sub

    ''' <summary>
    ''' Gives an empty supplier with a usable, empty contact collection.
    ''' </summary>
    Public Sub New()
        FrsEnCours = New sFrs
        FrsEnCours.Frs_Contact = New Collection
    End Sub

    ''' <summary>
    ''' Loads the supplier at once. An unknown ID gives the blank result described in ChargeFrs.
    ''' </summary>
    Public Sub New(ByVal FRS_ID As String)
        ChargeFrs(FRS_ID)
    End Sub

    ''' <summary>
    ''' Shows the form for a new supplier. On OK it inserts the FRS row and then one FRS_CONTACT row
    ''' per grid row. FrsEnCours keeps the plain text with the new database IDs. Returns True only
    ''' when the dialog returned OK.
    ''' </summary>
    Public Function Ajouter() As Boolean
        Dim Frm As New frmFRS_Modifier
        Dim i As Integer
        Dim aFRS_Contact, aFRS_Contact_SQL As sContact
        ' aFRS holds the values as they are written into the SQL text; FrsEnCours holds them as
        ' displayed.
        Dim aFRS As New sFrs

        FrsEnCours = New sFrs
        FrsEnCours.Frs_Contact = New Collection
        aFRS.Frs_Contact = New Collection

        Frm.Text = "Ajouter un fournisseur"
        Frm.lblTitre.Text = "Ajouter un fournisseur"
        Frm.CmdAjouter.BringToFront()
        ' ID "0" tells the form that this is a new supplier.
        Frm.lblID.Text = "0"

        If Frm.ShowDialog() = DialogResult.OK Then
            Cursor.Current = Cursors.WaitCursor

            Dim mBase As New ClsDatabase

            ' Pour l'insert
            FrsEnCours.Frs_Actif = "0"
            FrsEnCours.Frs_Adresse = Frm.txtFRS_Adresse.Text
            FrsEnCours.Frs_Commentaire = Frm.txtFRS_Commentaire.Text
            FrsEnCours.Frs_CP = Frm.txtFRS_CP.Text
            FrsEnCours.Frs_Fax = Frm.txtFRS_Fax.Text
            FrsEnCours.Frs_Mail = Frm.txtFRS_Mail.Text
            FrsEnCours.Frs_Nom = Frm.txtFRS_Nom.Text
            FrsEnCours.Frs_Num = Frm.txtFRS_Num.Text
            ' The discount is kept as a Decimal. aFRS takes the same value, because it is written
            ' as a number, not as text.
            FrsEnCours.Frs_Remise = FormatNombre(Frm.txtFRS_Remise.Text)
            FrsEnCours.Frs_Tel = Frm.txtFRS_Tel.Text
            FrsEnCours.Frs_Ville = Frm.txtFRS_Ville.Text
            FrsEnCours.Frs_Web = Frm.txtFRS_Web.Text
            ' The payment-mode combo must have a selected ClsItem. Its ID is written to
            ' mREGLEMENT_ID without quotes.
            FrsEnCours.mREGLEMENT_ID = DirectCast(Frm.CmbmReglement.SelectedItem, ClsItem).ID

            ' Pour l'update
            aFRS.Frs_Actif = "0"
            aFRS.Frs_Adresse = Frm.txtFRS_Adresse.TextSQL
            aFRS.Frs_Commentaire = Frm.txtFRS_Commentaire.TextSQL
            aFRS.Frs_CP = Frm.txtFRS_CP.TextSQL
            aFRS.Frs_Fax = Frm.txtFRS_Fax.TextSQL
            aFRS.Frs_Mail = Frm.txtFRS_Mail.TextSQL
            aFRS.Frs_Nom = Frm.txtFRS_Nom.TextSQL
            aFRS.Frs_Num = Frm.txtFRS_Num.TextSQL
            aFRS.Frs_Remise = FrsEnCours.Frs_Remise
            aFRS.Frs_Tel = Frm.txtFRS_Tel.TextSQL
            aFRS.Frs_Ville = Frm.txtFRS_Ville.TextSQL
            aFRS.Frs_Web = Frm.txtFRS_Web.TextSQL
            aFRS.mREGLEMENT_ID = DirectCast(Frm.CmbmReglement.SelectedItem, ClsItem).ID

            ' Num auto
            If Frm.txtFRS_Num.ReadOnly Then
                Dim mLastFrs As Integer
                Dim mFrsNum As String

                mLastFrs = Souche_GetLast(eSouche.Frs) + 1
                Souche_Incremente(mLastFrs, eSouche.Frs)

                ' The counter is padded to six digits. Example: a last value of 41 gives 42,
                ' stored as "000042". A box holding "F#NUMAUTO#" then becomes "F000042".
                mFrsNum = CStr(mLastFrs).PadLeft(6, "0")

                FrsEnCours.Frs_Num = Replace(FrsEnCours.Frs_Num, "#NUMAUTO#", mFrsNum)
            End If

            ' Insertion
            aFRS.Frs_Num = Replace(FrsEnCours.Frs_Num, "'", "''")
            mBase.SQL = "INSERT INTO FRS (FRS_Num, FRS_Nom, FRS_Adresse, FRS_CP, FRS_Ville, "
            mBase.SQL &= "FRS_Commentaire, FRS_Mail, FRS_Web, FRS_Tel, FRS_Fax, "
            mBase.SQL &= "FRS_Remise, mREGLEMENT_ID, FRS_Actif) VALUES ('"
            mBase.SQL &= aFRS.Frs_Num & "','" & aFRS.Frs_Nom & "','" & aFRS.Frs_Adresse
            mBase.SQL &= "','" & aFRS.Frs_CP & "','" & aFRS.Frs_Ville & "','" & aFRS.Frs_Commentaire
            mBase.SQL &= "','" & aFRS.Frs_Mail & "','" & aFRS.Frs_Web & "','" & aFRS.Frs_Tel
            mBase.SQL &= "','" & aFRS.Frs_Fax & "',"
            ' InvariantCulture writes the decimal with a dot whatever the user's culture. For
            ' example, 12.5 stays "12.5", not "12,5", which would split the VALUES list.
            mBase.SQL &= aFRS.Frs_Remise.ToString(Globalization.CultureInfo.InvariantCulture) & "," & aFRS.mREGLEMENT_ID & "," & aFRS.Frs_Actif & ")"
            ' Insert returns the new FRS_ID, which the contact rows need as their foreign key.
            FrsEnCours.Frs_ID = mBase.Insert("FRS_ID", "FRS")
            aFRS.Frs_ID = FrsEnCours.Frs_ID

            ' Insertion des contacts
            For i = 1 To Frm.TabFRS_Contact.Rows - 1
                aFRS_Contact.Contact_Nom = Frm.TabFRS_Contact(i, 1)
                aFRS_Contact.Contact_Tel = Frm.TabFRS_Contact(i, 2)
                aFRS_Contact.Contact_Mail = Frm.TabFRS_Contact(i, 3)
                aFRS_Contact.Contact_Fonction = Frm.TabFRS_Contact(i, 4)

                ' Single quotes are doubled only for the SQL copy. For example, "l'usine" becomes
                ' "l''usine", while aFRS_Contact keeps the original text.
                aFRS_Contact_SQL.Contact_Nom = Replace(aFRS_Contact.Contact_Nom, "'", "''")
                aFRS_Contact_SQL.Contact_Tel = Replace(aFRS_Contact.Contact_Tel, "'", "''")
                aFRS_Contact_SQL.Contact_Mail = Replace(aFRS_Contact.Contact_Mail, "'", "''")
                aFRS_Contact_SQL.Contact_Fonction = Replace(aFRS_Contact.Contact_Fonction, "'", "''")

                mBase.SQL = "INSERT INTO FRS_CONTACT (FRS_ID, FRS_CONTACT_Nom, FRS_CONTACT_Tel, "
                mBase.SQL &= "FRS_CONTACT_Mail, FRS_CONTACT_Fonction) VALUES ("
                mBase.SQL &= FrsEnCours.Frs_ID & ",'" & aFRS_Contact_SQL.Contact_Nom & "','"
                mBase.SQL &= aFRS_Contact_SQL.Contact_Tel & "','" & aFRS_Contact_SQL.Contact_Mail & "','"
                mBase.SQL &= aFRS_Contact_SQL.Contact_Fonction & "')"

                aFRS_Contact.Contact_ID = mBase.Insert("FRS_CONTACT_ID", "FRS_CONTACT")

                ' The stored copy has the unescaped text and the database ID that was just
                ' assigned.
                FrsEnCours.Frs_Contact.Add(aFRS_Contact)
            Next
            mBase.Dispose()
            mBase = Nothing

            Cursor.Current = Cursors.Default

            Ajouter = True
        Else
            Ajouter = False
        End If

        Frm.Dispose()
        Frm = Nothing
        ' Lets pending window messages run, so the screen repaints after the dialog closes.
        Application.DoEvents()

    End Function

    ''' <summary>
    ''' Creates a supplier without a form, using only name, address and payment mode, and always
    ''' returns True. The number depends on the new ID, so the row is inserted with an empty number
    ''' and then updated.
    ''' </summary>
    Public Function Ajouter(ByVal Frs_Nom As String, ByVal Frs_Adresse As String, mREGL_ID As String, Optional ByVal Frs_Etat As Integer = 1) As Boolean
        Dim aFRS As New sFrs
        Dim mBase As New ClsDatabase

        FrsEnCours = New sFrs
        FrsEnCours.Frs_Contact = New Collection
        aFRS.Frs_Contact = New Collection

        Cursor.Current = Cursors.WaitCursor

        ' Pour l'insert
        FrsEnCours.Frs_Actif = "0"
        FrsEnCours.Frs_Adresse = Frs_Adresse
        FrsEnCours.Frs_Commentaire = ""
        FrsEnCours.Frs_CP = ""
        FrsEnCours.Frs_Fax = ""
        FrsEnCours.Frs_Mail = ""
        FrsEnCours.Frs_Nom = Frs_Nom
        FrsEnCours.Frs_Num = ""
        FrsEnCours.Frs_Remise = 0
        FrsEnCours.Frs_Tel = ""
        FrsEnCours.Frs_Ville = ""
        FrsEnCours.Frs_Web = ""
        FrsEnCours.mREGLEMENT_ID = mREGL_ID

        ' Pour l'update
        aFRS.Frs_Actif = "0"
        aFRS.Frs_Adresse = Replace(Frs_Adresse, "'", "''")
        aFRS.Frs_Commentaire = ""
        aFRS.Frs_CP = ""
        aFRS.Frs_Fax = ""
        aFRS.Frs_Mail = ""
        aFRS.Frs_Nom = Replace(Frs_Nom, "'", "''")
        aFRS.Frs_Num = ""
        ' Zero becomes "0" when concatenated below in any culture, so this insert does not need
        ' InvariantCulture.
        aFRS.Frs_Remise = "0"
        aFRS.Frs_Tel = ""
        aFRS.Frs_Ville = ""
        aFRS.Frs_Web = ""
        aFRS.mREGLEMENT_ID = mREGL_ID

        ' Insertion
        mBase.SQL = "INSERT INTO FRS (FRS_Num, FRS_Nom, FRS_Adresse, FRS_CP, FRS_Ville, "
        mBase.SQL &= "FRS_Commentaire, FRS_Mail, FRS_Web, FRS_Tel, FRS_Fax, "
        mBase.SQL &= "FRS_Remise, mREGLEMENT_ID, FRS_Actif) VALUES ('"
        mBase.SQL &= aFRS.Frs_Num & "','" & aFRS.Frs_Nom & "','" & aFRS.Frs_Adresse
        mBase.SQL &= "','" & aFRS.Frs_CP & "','" & aFRS.Frs_Ville & "','" & aFRS.Frs_Commentaire
        mBase.SQL &= "','" & aFRS.Frs_Mail & "','" & aFRS.Frs_Web & "','" & aFRS.Frs_Tel
        mBase.SQL &= "','" & aFRS.Frs_Fax & "',"
        mBase.SQL &= aFRS.Frs_Remise & "," & aFRS.mREGLEMENT_ID & "," & aFRS.Frs_Actif & ")"
        FrsEnCours.Frs_ID = mBase.Insert("FRS_ID", "FRS")
        aFRS.Frs_ID = FrsEnCours.Frs_ID

        ' Num auto
        FrsEnCours.Frs_Num = GetConfigValeur("CONFIG_COMPO_PREFIXE_frs")
        ' Frs_ID is the string returned by Insert, padded to six digits after the configured
        ' prefix. For example, prefix "FRS" and ID 57 give "FRS000057".
        FrsEnCours.Frs_Num &= FrsEnCours.Frs_ID.PadLeft(6, "0")
        aFRS.Frs_Num = Replace(FrsEnCours.Frs_Num, "'", "''")

        ' A second statement is needed because the ID is only known after the insert.
        mBase.SQL = "UPDATE FRS SET FRS_Num='" & aFRS.Frs_Num & "' WHERE FRS_ID=" & FrsEnCours.Frs_ID
        mBase.Execute()

        Cursor.Current = Cursors.Default

        Ajouter = True

        mBase.Dispose()
        mBase = Nothing

    End Function

    ''' <summary>
    ''' Loads the supplier into the form and shows it. On OK it rewrites the FRS row and replaces
    ''' all of its contacts. Returns False at once for an empty or "0" ID, or when the dialog is not
    ''' confirmed.
    ''' </summary>
    Public Function Modifier(ByVal FRS_ID As String) As Boolean
        Dim Frm As frmFRS_Modifier
        Dim mBase As ClsDatabase
        Dim i As Integer
        Dim aFRS As sFrs
        Dim aFRS_Contact, aFRS_Contact_SQL As sContact

        If FRS_ID = "" Or FRS_ID = "0" Then Return False

        Cursor.Current = Cursors.WaitCursor

        Frm = New frmFRS_Modifier

        mBase = New ClsDatabase

        FrsEnCours = New sFrs
        FrsEnCours.Frs_Contact = New Collection
        aFRS = New sFrs
        aFRS.Frs_Contact = New Collection

        Frm.Text = "Modifier un fournisseur"
        Frm.lblTitre.Text = "Modifier un fournisseur"
        Frm.lblID.Text = FRS_ID
        Frm.cmdModifier.BringToFront()

        mBase.SQL = "SELECT * FROM FRS WHERE FRS_ID=" & FRS_ID
        mBase.Reader()
        If mBase.Reader_Next() Then

            ' Regl
            Dim aReglmtFrs As clsmReglement
            aReglmtFrs = New clsmReglement
            ' Fills the payment-mode combo and preselects the supplier's stored mode. It must run
            ' while the reader is still on this row.
            aReglmtFrs.ChargeCombo(Frm.CmbmReglement, mBase.Read("mREGLEMENT_ID"))

            ' Fournisseur
            FrsEnCours.Frs_ID = mBase.Read("FRS_ID")

            ' With automatic numbering on, the number cannot be edited. Modifier saves the number
            ' unchanged, because no placeholder is replaced here.
            If GetConfigValeur("CONFIG_COMPO_NUMAUTO_FRS") = "1" Then
                Frm.txtFRS_Num.ReadOnly = True
                Frm.txtFRS_Num.TabStop = False
                Frm.txtFRS_Nom.Focus()
            End If

            Frm.txtFRS_Num.Text = mBase.Read("FRS_NUM")
            Frm.txtFRS_Nom.Text = mBase.Read("FRS_NOM")
            Frm.txtFRS_Adresse.Text = mBase.Read("FRS_ADRESSE")
            Frm.txtFRS_CP.Text = mBase.Read("FRS_CP")
            Frm.txtFRS_Ville.Text = mBase.Read("FRS_VILLE")
            Frm.txtFRS_Commentaire.Text = mBase.Read("Frs_Commentaire")
            Frm.txtFRS_Mail.Text = mBase.Read("FRS_MAIL")
            Frm.txtFRS_Web.Text = mBase.Read("FRS_WEB")
            Frm.txtFRS_Tel.Text = mBase.Read("FRS_TEL")
            Frm.txtFRS_Fax.Text = mBase.Read("FRS_Fax")
            Frm.txtFRS_Remise.Text = FormatNombre(mBase.Read("FRS_REMISE"))
            ' FRS_ACTIF is kept only in FrsEnCours and written back unchanged on save. Editing a
            ' supplier therefore does not change its active state.
            FrsEnCours.Frs_Actif = mBase.Read("FRS_ACTIF")

            aReglmtFrs = Nothing

            mBase.Reader_Close()

            ' Contacts
            mBase.SQL = "SELECT * FROM FRS_CONTACT WHERE FRS_ID=" & FRS_ID & " ORDER BY FRS_ID"
            mBase.Reader()
            Frm.TabFRS_Contact.BeginInit()
            Do While mBase.Reader_Next()
                ' The grid grows by one row per contact, and the new last row is filled. Column 0
                ' holds FRS_CONTACT_ID, and columns 1 to 4 match the fields read back on save.
                Frm.TabFRS_Contact.Rows = Frm.TabFRS_Contact.Rows + 1
                i = Frm.TabFRS_Contact.Rows - 1
                Frm.TabFRS_Contact.Item(i, 0) = mBase.Read("FRS_CONTACT_ID")
                Frm.TabFRS_Contact.Item(i, 1) = mBase.Read("FRS_CONTACT_Nom")
                Frm.TabFRS_Contact.Item(i, 2) = mBase.Read("FRS_CONTACT_Tel")
                Frm.TabFRS_Contact.Item(i, 3) = mBase.Read("FRS_CONTACT_Mail")
                Frm.TabFRS_Contact.Item(i, 4) = mBase.Read("FRS_CONTACT_Fonction")
            Loop
            Frm.TabFRS_Contact.EndInit()

        End If

        mBase.Reader_Close()

        Cursor.Current = Cursors.Default

        ' The database object is released before the modal dialog and created again only if the
        ' user confirms. No connection object is held while the user edits.
        mBase.Dispose()
        mBase = Nothing

        If Frm.ShowDialog() = DialogResult.OK Then

            mBase = New ClsDatabase
            Cursor.Current = Cursors.WaitCursor

            FrsEnCours.Frs_Adresse = Frm.txtFRS_Adresse.Text
            FrsEnCours.Frs_Commentaire = Frm.txtFRS_Commentaire.Text
            FrsEnCours.Frs_CP = Frm.txtFRS_CP.Text
            FrsEnCours.Frs_Fax = Frm.txtFRS_Fax.Text
            FrsEnCours.Frs_Mail = Frm.txtFRS_Mail.Text
            FrsEnCours.Frs_Nom = Frm.txtFRS_Nom.Text
            ' These are the new plain values kept in memory. Frs_ID and Frs_Actif still hold what
            ' was loaded above.
            FrsEnCours.Frs_Num = Frm.txtFRS_Num.Text
            FrsEnCours.Frs_Remise = FormatNombre(Frm.txtFRS_Remise.Text)
            FrsEnCours.Frs_Tel = Frm.txtFRS_Tel.Text
            FrsEnCours.Frs_Ville = Frm.txtFRS_Ville.Text
            FrsEnCours.Frs_Web = Frm.txtFRS_Web.Text
            FrsEnCours.mREGLEMENT_ID = DirectCast(Frm.CmbmReglement.SelectedItem, ClsItem).ID

            ' Pour l'update
            aFRS.Frs_Actif = FrsEnCours.Frs_Actif
            aFRS.Frs_Adresse = Frm.txtFRS_Adresse.TextSQL
            aFRS.Frs_Commentaire = Frm.txtFRS_Commentaire.TextSQL
            aFRS.Frs_CP = Frm.txtFRS_CP.TextSQL
            aFRS.Frs_Fax = Frm.txtFRS_Fax.TextSQL
            aFRS.Frs_Mail = Frm.txtFRS_Mail.TextSQL
            aFRS.Frs_Nom = Frm.txtFRS_Nom.TextSQL
            aFRS.Frs_Num = Frm.txtFRS_Num.TextSQL
            aFRS.Frs_Remise = FrsEnCours.Frs_Remise
            aFRS.Frs_Tel = Frm.txtFRS_Tel.TextSQL
            aFRS.Frs_Ville = Frm.txtFRS_Ville.TextSQL
            aFRS.Frs_Web = Frm.txtFRS_Web.TextSQL
            aFRS.mREGLEMENT_ID = DirectCast(Frm.CmbmReglement.SelectedItem, ClsItem).ID

            aFRS.Frs_ID = FrsEnCours.Frs_ID

            mBase.SQL = "UPDATE FRS SET FRS_NUM='" & aFRS.Frs_Num & "', "
            mBase.SQL &= "FRS_NOM='" & aFRS.Frs_Nom & "', "
            mBase.SQL &= "FRS_ADRESSE='" & aFRS.Frs_Adresse & "', "
            mBase.SQL &= "FRS_CP='" & aFRS.Frs_CP & "', "
            mBase.SQL &= "FRS_VILLE='" & aFRS.Frs_Ville & "', "
            mBase.SQL &= "FRS_COMMENTAIRE='" & aFRS.Frs_Commentaire & "', "
            mBase.SQL &= "FRS_MAIL='" & aFRS.Frs_Mail & "', "
            mBase.SQL &= "FRS_WEB='" & aFRS.Frs_Web & "', "
            mBase.SQL &= "FRS_TEL='" & aFRS.Frs_Tel & "', "
            mBase.SQL &= "FRS_FAX='" & aFRS.Frs_Fax & "'"
            ' Written with a dot decimal separator whatever the current culture, as in Ajouter.
            mBase.SQL &= ", FRS_REMISE=" & aFRS.Frs_Remise.ToString(Globalization.CultureInfo.InvariantCulture)
            mBase.SQL &= ", mREGLEMENT_ID=" & aFRS.mREGLEMENT_ID
            mBase.SQL &= ", FRS_ACTIF=" & aFRS.Frs_Actif
            mBase.SQL &= " WHERE FRS_ID=" & FrsEnCours.Frs_ID
            mBase.Execute()

            aFRS.Frs_ID = FrsEnCours.Frs_ID

            ' Suppression des anciens contacts
            mBase.SQL = "DELETE * FROM FRS_CONTACT WHERE FRS_ID=" & FrsEnCours.Frs_ID
            mBase.Execute()

            ' Insertion des contacts
            For i = 1 To Frm.TabFRS_Contact.Rows - 1
                aFRS_Contact.Contact_Nom = Frm.TabFRS_Contact(i, 1)
                aFRS_Contact.Contact_Tel = Frm.TabFRS_Contact(i, 2)
                aFRS_Contact.Contact_Mail = Frm.TabFRS_Contact(i, 3)
                aFRS_Contact.Contact_Fonction = Frm.TabFRS_Contact(i, 4)

                aFRS_Contact_SQL.Contact_Nom = Replace(aFRS_Contact.Contact_Nom, "'", "''")
                aFRS_Contact_SQL.Contact_Tel = Replace(aFRS_Contact.Contact_Tel, "'", "''")
                aFRS_Contact_SQL.Contact_Mail = Replace(aFRS_Contact.Contact_Mail, "'", "''")
                aFRS_Contact_SQL.Contact_Fonction = Replace(aFRS_Contact.Contact_Fonction, "'", "''")

                mBase.SQL = "INSERT INTO FRS_CONTACT (FRS_ID, FRS_CONTACT_Nom, FRS_CONTACT_Tel, "
                mBase.SQL &= "FRS_CONTACT_Mail, FRS_CONTACT_Fonction) VALUES ("
                mBase.SQL &= FrsEnCours.Frs_ID & ",'" & aFRS_Contact_SQL.Contact_Nom & "','"
                mBase.SQL &= aFRS_Contact_SQL.Contact_Tel & "','" & aFRS_Contact_SQL.Contact_Mail & "','"
                mBase.SQL &= aFRS_Contact_SQL.Contact_Fonction & "')"

                aFRS_Contact.Contact_ID = mBase.Insert("FRS_CONTACT_ID", "FRS_CONTACT")

                FrsEnCours.Frs_Contact.Add(aFRS_Contact)
            Next

            Cursor.Current = Cursors.Default

            Modifier = True
        Else
            Modifier = False
        End If

        Frm.Dispose()
        Frm = Nothing

        ' mBase is Nothing when the dialog was cancelled, because it was disposed and cleared
        ' before ShowDialog.
        If mBase IsNot Nothing Then
            mBase.Dispose()
            mBase = Nothing
        End If

    End Function

	''' <summary>
	''' Hides the supplier by setting FRS_ACTIF to 1 rather than deleting the row, so it drops out
	''' of SelectionnerFRS. Returns True only after the update runs.
	''' </summary>
	Public Function Supprimer(ByVal FRS_ID As String) As Boolean
		Dim mBase As ClsDatabase
		Dim mReglements As Boolean

		If FRS_ID = "" Or FRS_ID = "0" Then Return False
		
		' Contrôle : s'il a des règlements attente, on ne peut pas le supprimer
		mBase = New ClsDatabase
		' TOP 1 is enough because only the existence of a row matters. A pending row is a REGLDet
		' line of this supplier as tiers, with document type FRS and REGL_ID 0.
		mBase.SQL = "SELECT TOP 1 REGLDet_ID "
		mBase.SQL &= "FROM REGLDet "
		mBase.SQL &= "WHERE Document_Type=" & eTypeDoc.FRS & " "
		mBase.SQL &= "AND REGL_ID=0 "
		mBase.SQL &= "AND Tiers_Type=" & eCompte.Fournisseur & " "
		mBase.SQL &= "AND Tiers_Id=" & FRS_ID & " "
		mBase.Reader()
		If mBase.Reader_Next() Then
			mReglements = True
		Else
			mReglements = False
		End If
		
		mBase.Reader_Close()
		mBase.Dispose()
		mBase = Nothing

		If mReglements Then
			MsgBox("Vous ne pouvez pas supprimer ce fournisseur car il a des règlements en attente !")
            Supprimer = False
		Else
			' A YesNo box gives only Yes or No, so every answer other than No goes on to the
			' update.
			If MsgBox("Etes-vous sûr de vouloir supprimer ce fournisseur ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Supprimer = False
				Exit Function
			End If
			
			mBase = New ClsDatabase
			mBase.SQL = "UPDATE FRS SET FRS_ACTIF=1 WHERE FRS_ID=" & FRS_ID
			mBase.Execute()
			mBase.Dispose()
			mBase = Nothing
            Supprimer = True
		End If
	End Function

    ''' <summary>
    ''' Sets up an A4 portrait document and shows it in the preview form, which raises PrintPage
    ''' once per page. Any runtime error, such as a missing printer, goes to the message at
    ''' Erreur_Impression.
    ''' </summary>
    Public Sub Imprimer()
        Dim i As Integer

        ' In VB, Nothing equals "", so a supplier that was never loaded stops here as well.
        If FrsEnCours.Frs_ID = "0" Or FrsEnCours.Frs_ID = "" Then Exit Sub

        On Error GoTo Erreur_Impression

        Printer = New Printing.PrintDocument
        Apercu = New frmPrint_Apercu

        ' Takes the first A4 size the printer offers. If it has none, the printer's default paper
        ' size stays.
        For i = 0 To Printer.PrinterSettings.PaperSizes.Count - 1
            If Printer.PrinterSettings.PaperSizes.Item(i).Kind = Printing.PaperKind.A4 Then
                Printer.DefaultPageSettings.PaperSize = Printer.PrinterSettings.PaperSizes.Item(i)
                Exit For
            End If
        Next
        Printer.DefaultPageSettings.Landscape = False

        Printer.DefaultPageSettings.Margins.Bottom = 10
        Printer.DefaultPageSettings.Margins.Top = 10
        Printer.DefaultPageSettings.Margins.Left = 10
        Printer.DefaultPageSettings.Margins.Right = 10

        Apercu.ShowInTaskbar = False
        Apercu.StartPosition = FormStartPosition.CenterParent
        Apercu.Text = "Apercu avant impression"
        Apercu.WindowState = FormWindowState.Maximized

        ' Réinitialisation des valeurs
        Print_Y = 10
        Print_Page = 1
        Print_Etape = 1
        Print_SousEtape = 1

        ' Affichage de l'aperçu
        Apercu.Apercu.Document = Printer
        Apercu.ShowDialog()

        ' On libère
        Printer.Dispose()
        Apercu.Dispose()
        Exit Sub

Erreur_Impression:
        Cursor.Current = Cursors.Default
        MsgBox("Impression impossible : " & Err.Description, MsgBoxStyle.Exclamation)

    End Sub

    ''' <summary>
    ''' Loads the supplier and then prints it. An unknown ID leaves Frs_ID Nothing, so Imprimer
    ''' stops at its guard.
    ''' </summary>
    Public Sub Imprimer(ByVal FRS_ID As String)
        ChargeFrs(FRS_ID)
        Imprimer()

    End Sub

    ''' <summary>
    ''' Draws one page per call as a sequence of steps. Each step prints one section and then moves
    ''' Print_Etape forward. When ImprimerLigne returns False, the step is left unchanged,
    ''' HasMorePages is set, and the next call starts that section again on a new page.
    ''' </summary>
    Protected Sub Printer_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Printer.PrintPage
        Dim Font_Titre As New Font("Microsoft Sans Serif", 16, FontStyle.Bold)
        Dim Font_SousTitre As New Font("Microsoft Sans Serif", 12, FontStyle.Italic)
        Dim Font_ArtDescription As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        Dim Font_ContactNom As New Font("Microsoft Sans Serif", 9, FontStyle.Regular)
        Dim Stylo As New Pen(Color.Black, 0.1)
        Dim Print_L As Single = 10
        Dim Print_Tp As Single = 200
        Dim Print_Tl As Single = 190
        Dim Print_Pdtc As Single = 10
        Dim Print_Ptc As Single = 300
        Dim Print_Ptl As Single = 290
        Dim Print_Pdtc_Art As Single = 10
        Dim Print_Art_PA As Single = 0
        Dim aString As String

        Cursor.Current = Cursors.WaitCursor
        ' Each page starts 10 mm from the top, after PageUnit switches coordinates to millimetres.
        Print_Y = 10
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' Entête
        ImprimerLigne(ModDatabase.GetConfigValeur("SOC_RAISONSOCIALE") & " - Impression du " & FormatDate(Now) & " - Page : " & Print_Page, Font_ArtDescription, Printer_Alignement.Centre, e, Print_L, Print_Y, Print_Tl, Print_Ptl)
        Print_Page += 1

        ' Titre Facture
        If Print_Etape = 1 Then
            If Not ImprimerLigne("Fiche fournisseur", Font_Titre, Printer_Alignement.Gauche, e, Print_L, Print_Y, Print_Tl, Print_Ptl) Then
                e.HasMorePages = True
                GoTo Keep_FreeRessources
            End If
            ' Moves down by the title font's line height, measured for this Graphics in
            ' millimetres.
            Print_Y += Font_Titre.GetHeight(e.Graphics)
            Print_Etape += 1
        End If

        ' Nom Fournisseur
        If Print_Etape = 2 Then
            ' From here on, the last argument is the remaining height, Print_Ptl minus the current
            ' Print_Y.
            If Not ImprimerLigne(FrsEnCours.Frs_Nom, Font_SousTitre, Printer_Alignement.Gauche, e, Print_L, Print_Y, Print_Tl, Print_Ptl - Print_Y) Then
                e.HasMorePages = True
                GoTo Keep_FreeRessources
            End If
            Print_Y += Font_SousTitre.GetHeight(e.Graphics)
            Print_Etape += 1
        End If

        ' Référence
        If Print_Etape = 3 Then
            Dim Art_Fam As New clsArt_Fam
            If Not ImprimerLigne("Numéro : " & FrsEnCours.Frs_Num, Font_ArtDescription, Printer_Alignement.Gauche, e, Print_L, Print_Y, Print_Tl, Print_Ptl - Print_Y) Then
                Art_Fam = Nothing
                e.HasMorePages = True
                GoTo Keep_FreeRessources
            End If
            Print_Y += Font_ArtDescription.GetHeight(e.Graphics)
            Print_Etape += 1
            Art_Fam = Nothing
        End If

        ' Client type
        If Print_Etape = 4 Then
            ' Step 4 prints nothing and only moves on to step 5.
            Print_Etape += 1
        End If

        ' Adresse
        If Print_Etape = 5 Then
            aString = FrsEnCours.Frs_Adresse & vbCrLf & FrsEnCours.Frs_CP & " " & FrsEnCours.Frs_Ville
            If Not ImprimerLigne("Adresse : " & aString, Font_ArtDescription, Printer_Alignement.Gauche, e, Print_L, Print_Y, Print_Tl, Print_Ptl - Print_Y) Then
                e.HasMorePages = True
                GoTo Keep_FreeRessources
            End If
            Print_Y += Font_ArtDescription.GetHeight(e.Graphics)
            Print_Etape += 1
        End If

        ' Téléphone
        If Print_Etape = 6 Then
            If Not ImprimerLigne("Téléphone : " & FrsEnCours.Frs_Tel, Font_ArtDescription, Printer_Alignement.Gauche, e, Print_L, Print_Y, Print_Tl, Print_Ptl - Print_Y) Then
                e.HasMorePages = True
                GoTo Keep_FreeRessources
            End If
            Print_Y += Font_ArtDescription.GetHeight(e.Graphics)
            Print_Etape += 1
        End If

        ' Fax
        If Print_Etape = 7 Then
            If Not ImprimerLigne("Télécopie : " & FrsEnCours.Frs_Fax, Font_ArtDescription, Printer_Alignement.Gauche, e, Print_L, Print_Y, Print_Tl, Print_Ptl - Print_Y) Then
                e.HasMorePages = True
                GoTo Keep_FreeRessources
            End If
            Print_Y += Font_ArtDescription.GetHeight(e.Graphics)
            Print_Etape += 1
        End If

        ' Mail
        If Print_Etape = 8 Then
            If Not ImprimerLigne("E-mail : " & FrsEnCours.Frs_Mail, Font_ArtDescription, Printer_Alignement.Gauche, e, Print_L, Print_Y, Print_Tl, Print_Ptl - Print_Y) Then
                e.HasMorePages = True
                GoTo Keep_FreeRessources
            End If
            Print_Y += Font_ArtDescription.GetHeight(e.Graphics)
            Print_Etape += 1
        End If

        ' Site web
        If Print_Etape = 9 Then
            If Not ImprimerLigne("Site web : " & FrsEnCours.Frs_Web, Font_ArtDescription, Printer_Alignement.Gauche, e, Print_L, Print_Y, Print_Tl, Print_Ptl - Print_Y) Then
                e.HasMorePages = True
                GoTo Keep_FreeRessources
            End If
            Print_Y += Font_ArtDescription.GetHeight(e.Graphics)
            Print_Etape += 1
        End If

        ' Mode de règlement par défaut
        If Print_Etape = 10 Then
            Dim aReglmt As clsmReglement
            ' Loads the payment mode by the stored ID to print its label.
            aReglmt = New clsmReglement(FrsEnCours.mREGLEMENT_ID)
            If Not ImprimerLigne("Mode de règlement par défaut : " & aReglmt.mREGLEMENT.mREGLEMENT_Libelle, Font_ArtDescription, Printer_Alignement.Gauche, e, Print_L, Print_Y, Print_Tl, Print_Ptl - Print_Y) Then
                e.HasMorePages = True
                aReglmt = Nothing
                GoTo Keep_FreeRessources
            End If
            Print_Y += Font_ArtDescription.GetHeight(e.Graphics)
            Print_Etape += 1
            aReglmt = Nothing
        End If

        ' Remise Taux
        If Print_Etape = 11 Then
            If Not ImprimerLigne("Remise générale : " & FormatNombre(FrsEnCours.Frs_Remise) & " %", Font_ArtDescription, Printer_Alignement.Gauche, e, Print_L, Print_Y, Print_Tl, Print_Ptl - Print_Y) Then
                e.HasMorePages = True
                GoTo Keep_FreeRessources
            End If
            Print_Y += Font_ArtDescription.GetHeight(e.Graphics)
            Print_Etape += 1
        End If

        ' Commentaire
        If Print_Etape = 12 Then
            If Not ImprimerLigne("Commentaires : " & FrsEnCours.Frs_Commentaire, Font_ArtDescription, Printer_Alignement.Gauche, e, Print_L, Print_Y, Print_Tl, Print_Ptl - Print_Y) Then
                e.HasMorePages = True
                GoTo Keep_FreeRessources
            End If
            Print_Y += Font_ArtDescription.GetHeight(e.Graphics)
            Print_Etape += 1
        End If

        ' Contacts
        If Print_Etape = 13 Then
            If Not ImprimerLigne("Contacts : ", Font_ArtDescription, Printer_Alignement.Gauche, e, Print_L, Print_Y, Print_Tl, Print_Ptl - Print_Y) Then
                e.HasMorePages = True
                GoTo Keep_FreeRessources
            End If
            Print_Y += Font_ArtDescription.GetHeight(e.Graphics)
            Print_Etape += 1
        End If

        If Print_Etape = 14 Then
            ' Continues from the contact saved in Print_SousEtape. With five contacts where the
            ' third does not fit, the next page prints contacts 3 to 5. An empty collection prints
            ' nothing.
            For i As Integer = Print_SousEtape To FrsEnCours.Frs_Contact.Count
                aString = "Nom : " & DirectCast(FrsEnCours.Frs_Contact.Item(i), sContact).Contact_Nom & vbCrLf
                aString &= "Fonction : " & DirectCast(FrsEnCours.Frs_Contact.Item(i), sContact).Contact_Fonction & vbCrLf
                aString &= "Téléphone : " & DirectCast(FrsEnCours.Frs_Contact.Item(i), sContact).Contact_Tel & vbCrLf
                aString &= "E-Mail : " & DirectCast(FrsEnCours.Frs_Contact.Item(i), sContact).Contact_Mail & vbCrLf
                If Not ImprimerLigne(aString, Font_ArtDescription, Printer_Alignement.Gauche, e, Print_L, Print_Y, Print_Tl, Print_Ptl - Print_Y) Then
                    ' Keeps the contact that did not fit, so it is printed first on the next page.
                    Print_SousEtape = i
                    e.HasMorePages = True
                    GoTo Keep_FreeRessources
                End If
                Print_Y += Font_ArtDescription.GetHeight(e.Graphics)
            Next
            Print_Etape += 1
            ' Reset so that any later print starts with the first contact.
            Print_SousEtape = 1
        End If

        ' All steps are done, so this is the last page. The counters go back to their start values
        ' so the same document can be printed again from the preview.
        e.HasMorePages = False

        Print_Y = 10
        Print_Page = 1
        Print_SousEtape = 1
        Print_Etape = 1

        Cursor.Current = Cursors.Default

' Both the last-page path and the GoTo taken for a full page end here, so the fonts and the pen
' are disposed on every call.
Keep_FreeRessources:
        Stylo.Dispose()
        Font_Titre.Dispose()
        Font_SousTitre.Dispose()
        Font_ArtDescription.Dispose()
        Font_ContactNom.Dispose()
    End Sub

End Class
