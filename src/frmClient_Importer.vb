''' <summary>
''' Imports clients from the first sheet of an Excel workbook into the CLIENT table, letting the
''' user map each client field to a sheet column through combo boxes, where "Non disponible" means
''' the field is not imported. On load, the mapping, the start line and the update flag are restored
''' from configuration values, and the preview grid's column visibility is set to match them.
''' Choosing a file or clicking refresh fills a preview of up to ten rows. Importing first saves the
''' mapping back to configuration, then walks the sheet from the start line until the name cell is
''' empty, inserting clients whose number is not found and, only when asked, updating those that
''' are.
''' </summary>
Public Class frmClient_Importer

    ''' <summary>
    ''' Grid column indexes of the preview, shared by Apercu (which fills them) and AfficheColonne
    ''' (which hides them), so both must keep the same numbering from 0 to 10.
    ''' </summary>
    Friend Col_Num As Integer = 0
    Friend Col_Nom As Integer = 1
    Friend Col_Adresse As Integer = 2
    Friend Col_CP As Integer = 3
    Friend Col_Ville As Integer = 4
    Friend Col_Mail As Integer = 5
    Friend Col_Web As Integer = 6
    Friend Col_Tel As Integer = 7
    Friend Col_Fax As Integer = 8
    Friend Col_Remise As Integer = 9
    Friend Col_TVAIntra As Integer = 10

    Private Sub cmdExcel_Choisir_Click(sender As Object, e As EventArgs) Handles cmdExcel_Choisir.Click
        Dim FILENAME As String

        ' An empty result stands for no selection; the path is also checked on disk before it is
        ' shown and previewed.
        FILENAME = ModGeneral.SelectXls_XLSX()
        If FILENAME <> "" Then
            If System.IO.File.Exists(FILENAME) Then
                txtFichier.Text = FILENAME
                Apercu()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the preview grid from the first sheet, using the same column mapping and start line
    ''' as the import so the user can check the mapping before importing.
    ''' </summary>
    Private Sub Apercu()
        Dim mBook As New C1.C1Excel.C1XLBook
        Dim mSheet As C1.C1Excel.XLSheet
        Dim i As Integer
        Dim mRow_Affiche As Integer

        ' Keeping only the first grid row drops the previous preview before refilling.
        TabApercu.Rows = 1
        If Not System.IO.File.Exists(txtFichier.Text) Then
            MsgBox("Veuillez sélectionner un fichier Excel valide")
            Exit Sub
        End If

        Try
            mBook.Load(txtFichier.Text)
            ' Only the first sheet is ever read, both here and in the import.
            mSheet = mBook.Sheets(0)
        Catch ex As Exception
            MsgBox("Ce fichier excel semble invalide !")
            Exit Sub
        End Try

        Me.Cursor = Cursors.WaitCursor
        ' BeginInit/EndInit bracket the row additions so the grid is updated in one pass.
        TabApercu.BeginInit()

        ' The typed start line is lowered by one to get the sheet row index, and the range covers
        ' ten rows; for a start line of 2, i runs from 1 through 10. The text must be numeric or
        ' the conversion throws.
        For i = CInt(txtCLIENT_IMPORT_LIGNE.Text - 1) To CInt(txtCLIENT_IMPORT_LIGNE.Text + 8)
            ' As in the import, a missing or empty name cell marks the end of the data, so the
            ' preview can stop before ten rows.
            If IsNothing(mSheet(i, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Nom.SelectedItem))) Then Exit For
            If mSheet(i, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Nom.SelectedItem)).Text = "" Then Exit For

            ' The current row count is the index of the row about to be added, so each sheet row
            ' lands in a fresh last grid row.
            mRow_Affiche = TabApercu.Rows
            TabApercu.Rows += 1

            ' The number and name are read without the "Non disponible" check that guards the
            ' other fields.
            TabApercu(mRow_Affiche, Col_Num) = mSheet(i, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Num.SelectedItem)).Text
            TabApercu(mRow_Affiche, Col_Nom) = mSheet(i, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Nom.SelectedItem)).Text
            If cmbCLIENT_IMPORT_Adresse.SelectedItem <> "Non disponible" Then TabApercu(mRow_Affiche, Col_Adresse) = mSheet(i, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Adresse.SelectedItem)).Text
            If cmbCLIENT_IMPORT_CP.SelectedItem <> "Non disponible" Then TabApercu(mRow_Affiche, Col_CP) = mSheet(i, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_CP.SelectedItem)).Text
            If cmbCLIENT_IMPORT_Ville.SelectedItem <> "Non disponible" Then TabApercu(mRow_Affiche, Col_Ville) = mSheet(i, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Ville.SelectedItem)).Text
            If cmbCLIENT_IMPORT_Mail.SelectedItem <> "Non disponible" Then TabApercu(mRow_Affiche, Col_Mail) = mSheet(i, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Mail.SelectedItem)).Text
            If cmbCLIENT_IMPORT_Web.SelectedItem <> "Non disponible" Then TabApercu(mRow_Affiche, Col_Web) = mSheet(i, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Web.SelectedItem)).Text
            If cmbCLIENT_IMPORT_Tel.SelectedItem <> "Non disponible" Then TabApercu(mRow_Affiche, Col_Tel) = mSheet(i, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Tel.SelectedItem)).Text
            If cmbCLIENT_IMPORT_Fax.SelectedItem <> "Non disponible" Then TabApercu(mRow_Affiche, Col_Fax) = mSheet(i, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Fax.SelectedItem)).Text
            ' The discount is parsed to a number and reformatted for display, while the import
            ' formats the same value for SQL instead.
            If cmbCLIENT_IMPORT_Remise.SelectedItem <> "Non disponible" Then TabApercu(mRow_Affiche, Col_Remise) = ModNombre.FormatNombre(ModNombre.FaireNombre(mSheet(i, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Remise.SelectedItem)).Text))
            If cmbCLIENT_IMPORT_TVA_Intra.SelectedItem <> "Non disponible" Then TabApercu(mRow_Affiche, Col_TVAIntra) = ModNombre.FormatNombre(mSheet(i, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_TVA_Intra.SelectedItem)).Text, False, True)
        Next

        TabApercu.AutoSizeCols()
        TabApercu.EndInit()
        TabApercu.Refresh()
        ' The workbook is released once its cells have been copied into the grid.
        mBook.Dispose()
        mBook = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the payment-method creation through clsmReglement.Ajouter and, when it returns True,
    ''' adds the new entry to the combo.
    ''' </summary>
    Private Sub cmdmReglement_Click(ByVal sender As System.Object) Handles cmdmReglement.Click
        Dim oClass As clsmReglement
        Dim rslt As Boolean

        oClass = New clsmReglement
        rslt = oClass.Ajouter

        ' Items.Add returns the new item's index, so assigning it to SelectedIndex selects the
        ' entry just created.
        If rslt Then CmbmReglement.SelectedIndex = CmbmReglement.Items.Add(New ClsItem(oClass.mREGLEMENT.mREGLEMENT_ID, oClass.mREGLEMENT.mREGLEMENT_Libelle))

        oClass = Nothing
    End Sub

    ''' <summary>
    ''' Shows the client type screen and reloads the type combo only when Afficher returns True, so
    ''' changes made there appear in the list.
    ''' </summary>
    Private Sub cmdClient_Type_Click(ByVal sender As System.Object) Handles cmdClient_Type.Click
        Dim oClass As clsClient_Type
        Dim rslt As Boolean

        oClass = New clsClient_Type
        rslt = oClass.Afficher

        If rslt Then oClass.ChargeCombo(CmbClient_Type, -1, False, False)

        oClass = Nothing
    End Sub

    ''' <summary>
    ''' The combos are filled before the saved mapping is restored, and AfficheColonne runs last so
    ''' hidden grid columns match the restored selections.
    ''' </summary>
    Private Sub frmART_Importer_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Each group box is pushed to the back of the z-order so the controls placed over it stay
        ' visible.
        AllarexGroupBox1.SendToBack()
        AllarexGroupBox2.SendToBack()
        AllarexGroupBox3.SendToBack()
        AllarexGroupBox4.SendToBack()
        AllarexGroupBox5.SendToBack()
        AllarexGroupBox6.SendToBack()

        Dim oClass As clsClient_Type
        oClass = New clsClient_Type
        ' The client type and payment combos hold ClsItem entries whose ID is read back by the
        ' import.
        oClass.ChargeCombo(CmbClient_Type, -1, False, False)
        oClass = Nothing

        Dim mYClasse As clsmReglement
        mYClasse = New clsmReglement
        mYClasse.ChargeCombo(CmbmReglement, -1)
        mYClasse = Nothing

        ' Each saved value is assigned as the selected item, so it only takes effect when it
        ' matches one of the combo's entries.
        cmbCLIENT_IMPORT_Num.SelectedItem = ModDatabase.GetConfigValeur("CLIENT_IMPORT_NUM")
        cmbCLIENT_IMPORT_Nom.SelectedItem = ModDatabase.GetConfigValeur("CLIENT_IMPORT_NOM")
        cmbCLIENT_IMPORT_Adresse.SelectedItem = ModDatabase.GetConfigValeur("CLIENT_IMPORT_ADRESSE")
        cmbCLIENT_IMPORT_CP.SelectedItem = ModDatabase.GetConfigValeur("CLIENT_IMPORT_CP")
        cmbCLIENT_IMPORT_Ville.SelectedItem = ModDatabase.GetConfigValeur("CLIENT_IMPORT_VILLE")
        cmbCLIENT_IMPORT_Mail.SelectedItem = ModDatabase.GetConfigValeur("CLIENT_IMPORT_MAIL")
        cmbCLIENT_IMPORT_Web.SelectedItem = ModDatabase.GetConfigValeur("CLIENT_IMPORT_WEB")
        cmbCLIENT_IMPORT_Tel.SelectedItem = ModDatabase.GetConfigValeur("CLIENT_IMPORT_TEL")
        cmbCLIENT_IMPORT_Fax.SelectedItem = ModDatabase.GetConfigValeur("CLIENT_IMPORT_FAX")
        cmbCLIENT_IMPORT_Remise.SelectedItem = ModDatabase.GetConfigValeur("CLIENT_IMPORT_REMISE")
        cmbCLIENT_IMPORT_TVA_Intra.SelectedItem = ModDatabase.GetConfigValeur("CLIENT_IMPORT_TVAINTRA")
        ' The update flag is stored as "1" or "0"; any other stored value leaves the box
        ' unchecked.
        chkCLIENT_IMPORT_Num_MAJ.Checked = IIf(ModDatabase.GetConfigValeur("CLIENT_IMPORT_NUM_MAJ") = "1", True, False)
        txtCLIENT_IMPORT_LIGNE.Text = ModDatabase.GetConfigValeur("CLIENT_IMPORT_LIGNE")
        AfficheColonne()
    End Sub

    ''' <summary>
    ''' Hides every preview column whose mapping combo is set to "Non disponible" and shows the
    ''' others, so the grid matches the current mapping.
    ''' </summary>
    Private Sub AfficheColonne()

        If cmbCLIENT_IMPORT_Num.SelectedItem = "Non disponible" Then TabApercu.ColHidden(Col_Num) = True Else TabApercu.ColHidden(Col_Num) = False
        If cmbCLIENT_IMPORT_Nom.SelectedItem = "Non disponible" Then TabApercu.ColHidden(Col_Nom) = True Else TabApercu.ColHidden(Col_Nom) = False
        If cmbCLIENT_IMPORT_Adresse.SelectedItem = "Non disponible" Then TabApercu.ColHidden(Col_Adresse) = True Else TabApercu.ColHidden(Col_Adresse) = False
        If cmbCLIENT_IMPORT_CP.SelectedItem = "Non disponible" Then TabApercu.ColHidden(Col_CP) = True Else TabApercu.ColHidden(Col_CP) = False
        If cmbCLIENT_IMPORT_Ville.SelectedItem = "Non disponible" Then TabApercu.ColHidden(Col_Ville) = True Else TabApercu.ColHidden(Col_Ville) = False
        If cmbCLIENT_IMPORT_Mail.SelectedItem = "Non disponible" Then TabApercu.ColHidden(Col_Mail) = True Else TabApercu.ColHidden(Col_Mail) = False
        If cmbCLIENT_IMPORT_Web.SelectedItem = "Non disponible" Then TabApercu.ColHidden(Col_Web) = True Else TabApercu.ColHidden(Col_Web) = False
        If cmbCLIENT_IMPORT_Tel.SelectedItem = "Non disponible" Then TabApercu.ColHidden(Col_Tel) = True Else TabApercu.ColHidden(Col_Tel) = False
        If cmbCLIENT_IMPORT_Fax.SelectedItem = "Non disponible" Then TabApercu.ColHidden(Col_Fax) = True Else TabApercu.ColHidden(Col_Fax) = False
        If cmbCLIENT_IMPORT_Remise.SelectedItem = "Non disponible" Then TabApercu.ColHidden(Col_Remise) = True Else TabApercu.ColHidden(Col_Remise) = False
        If cmbCLIENT_IMPORT_TVA_Intra.SelectedItem = "Non disponible" Then TabApercu.ColHidden(Col_TVAIntra) = True Else TabApercu.ColHidden(Col_TVAIntra) = False

    End Sub

    Private Sub cmdAnnuler_Load(sender As Object, e As EventArgs) Handles cmdAnnuler.Load

    End Sub

    ''' <summary>
    ''' Returns Cancel to the caller so it can tell that nothing was imported.
    ''' </summary>
    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdImporter_Load(sender As Object, e As EventArgs) Handles cmdImporter.Load

    End Sub

    ''' <summary>
    ''' Imports every sheet row from the start line until the first missing or empty name cell,
    ''' resolving each row against CLIENT by its number.
    ''' </summary>
    Private Sub cmdImporter_Click(sender As Object, e As EventArgs) Handles cmdImporter.Click
        Dim mBook As New C1.C1Excel.C1XLBook
        Dim mSheet As C1.C1Excel.XLSheet
        Dim i As Integer
        Dim mDB As ClsDatabase
        Dim mClient As ClsClient.sClient
        Dim mRemise As String

        ' The mapping is saved before the file is checked, so it is remembered even when the
        ' import stops on a missing or invalid file.
        ModDatabase.SetConfigValeur("CLIENT_IMPORT_NUM", cmbCLIENT_IMPORT_Num.SelectedItem)
        ModDatabase.SetConfigValeur("CLIENT_IMPORT_NOM", cmbCLIENT_IMPORT_Nom.SelectedItem)
        ModDatabase.SetConfigValeur("CLIENT_IMPORT_ADRESSE", cmbCLIENT_IMPORT_Adresse.SelectedItem)
        ModDatabase.SetConfigValeur("CLIENT_IMPORT_CP", cmbCLIENT_IMPORT_CP.SelectedItem)
        ModDatabase.SetConfigValeur("CLIENT_IMPORT_VILLE", cmbCLIENT_IMPORT_Ville.SelectedItem)
        ModDatabase.SetConfigValeur("CLIENT_IMPORT_MAIL", cmbCLIENT_IMPORT_Mail.SelectedItem)
        ModDatabase.SetConfigValeur("CLIENT_IMPORT_WEB", cmbCLIENT_IMPORT_Web.SelectedItem)
        ModDatabase.SetConfigValeur("CLIENT_IMPORT_TEL", cmbCLIENT_IMPORT_Tel.SelectedItem)
        ModDatabase.SetConfigValeur("CLIENT_IMPORT_FAX", cmbCLIENT_IMPORT_Fax.SelectedItem)
        ModDatabase.SetConfigValeur("CLIENT_IMPORT_REMISE", cmbCLIENT_IMPORT_Remise.SelectedItem)
        ModDatabase.SetConfigValeur("CLIENT_IMPORT_TVAINTRA", cmbCLIENT_IMPORT_TVA_Intra.SelectedItem)
        ModDatabase.SetConfigValeur("CLIENT_IMPORT_NUM_MAJ", IIf(chkCLIENT_IMPORT_Num_MAJ.Checked = True, "1", "0"))
        ModDatabase.SetConfigValeur("CLIENT_IMPORT_LIGNE", txtCLIENT_IMPORT_LIGNE.Text)

        If Not System.IO.File.Exists(txtFichier.Text) Then
            MsgBox("Veuillez sélectionner un fichier Excel valide")
            Exit Sub
        End If

        Try
            mBook.Load(txtFichier.Text)
            mSheet = mBook.Sheets(0)
        Catch ex As Exception
            MsgBox("Ce fichier excel semble invalide !")
            Exit Sub
        End Try

        ' The Try/Finally below releases the database and workbook and restores the cursor even if
        ' a row throws; in that case the exception skips the OK result at the end.
        Me.Cursor = Cursors.WaitCursor

        Dim mCheminACCESS As String = ""
        mDB = New ClsDatabase(mCheminACCESS)
        Try
        ' Same offset as the preview: the typed line number minus one is the first sheet row index
        ' read.
        Dim mLigneNum As Integer = CInt(txtCLIENT_IMPORT_LIGNE.Text)
        mLigneNum = mLigneNum - 1

        ' These values are the same for every imported row: the client is created with Actif 0 and
        ' Etat "1", and its type and payment method come from the combos, each of which must have
        ' a selected item or the ID cast fails.
        mClient.Client_Actif = CInt("0")
        mClient.Client_Commentaire = ""
        mClient.Client_Commentaire_Afficher = False
        mClient.Client_Etat = "1"
        mClient.Client_Type = CType(CmbClient_Type.SelectedItem, ClsItem).ID
        mClient.mREGLEMENT_ID = CType(CmbmReglement.SelectedItem, ClsItem).ID
        mClient.Client_Web = ""
        mClient.Client_Ville = ""
        mClient.Client_TVAIntra = ""
        mClient.Client_Tel = ""
        mRemise = "0"
        mClient.Client_Num = ""
        mClient.Client_Nom = ""
        mClient.Client_Mail = ""
        mClient.Client_ID = "0"
        mClient.Client_Fax = ""
        mClient.Client_CP = ""
        mClient.Client_Adresse = ""

        Do While Not IsNothing(mSheet(mLigneNum, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Nom.SelectedItem)))
            If mSheet(mLigneNum, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Nom.SelectedItem)).Text = "" Then Exit Do
            ' The bar wraps back to its minimum when full, so it keeps moving for any number of
            ' rows; with a maximum of 100, the row after 100 sets it to the minimum plus one.
            If Progression.Value = Progression.Maximum Then Progression.Value = Progression.Minimum
            Progression.Value += 1

            ' Per-row fields are reset first so a value from the previous row never carries over
            ' into a field whose column is unmapped.
            mClient.Client_Web = ""
            mClient.Client_Ville = ""
            mClient.Client_TVAIntra = ""
            mClient.Client_Tel = ""
            mRemise = "0"
            ' Single quotes are doubled because every text value is placed inside a quoted SQL
            ' literal.
            mClient.Client_Num = Replace(mSheet(mLigneNum, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Num.SelectedItem)).Text, "'", "''")
            mClient.Client_Nom = Replace(mSheet(mLigneNum, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Nom.SelectedItem)).Text, "'", "''")
            mClient.Client_Mail = ""
            mClient.Client_ID = "0"
            mClient.Client_Fax = ""
            mClient.Client_CP = ""
            mClient.Client_Adresse = ""

            If cmbCLIENT_IMPORT_Adresse.SelectedItem <> "Non disponible" Then
                mClient.Client_Adresse = Replace(mSheet(mLigneNum, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Adresse.SelectedItem)).Text, "'", "''")
            End If

            If cmbCLIENT_IMPORT_CP.SelectedItem <> "Non disponible" Then
                mClient.Client_CP = Replace(mSheet(mLigneNum, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_CP.SelectedItem)).Text, "'", "''")
            End If

            If cmbCLIENT_IMPORT_Ville.SelectedItem <> "Non disponible" Then
                mClient.Client_Ville = Replace(mSheet(mLigneNum, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Ville.SelectedItem)).Text, "'", "''")
            End If

            If cmbCLIENT_IMPORT_Mail.SelectedItem <> "Non disponible" Then
                mClient.Client_Mail = Replace(mSheet(mLigneNum, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Mail.SelectedItem)).Text, "'", "''")
            End If

            If cmbCLIENT_IMPORT_Web.SelectedItem <> "Non disponible" Then
                mClient.Client_Web = Replace(mSheet(mLigneNum, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Web.SelectedItem)).Text, "'", "''")
            End If

            If cmbCLIENT_IMPORT_Tel.SelectedItem <> "Non disponible" Then
                mClient.Client_Tel = Replace(mSheet(mLigneNum, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Tel.SelectedItem)).Text, "'", "''")
            End If

            If cmbCLIENT_IMPORT_Fax.SelectedItem <> "Non disponible" Then
                mClient.Client_Fax = Replace(mSheet(mLigneNum, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Fax.SelectedItem)).Text, "'", "''")
            End If

            If cmbCLIENT_IMPORT_Remise.SelectedItem <> "Non disponible" Then
                ' The discount defaults to "0" and is written unquoted as a number, so it goes
                ' through FormatNombreSQL rather than quote doubling.
                mRemise = ModNombre.FormatNombreSQL(ModNombre.FaireNombre(mSheet(mLigneNum, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_Remise.SelectedItem)).Text))
            End If

            If cmbCLIENT_IMPORT_TVA_Intra.SelectedItem <> "Non disponible" Then
                mClient.Client_TVAIntra = Replace(mSheet(mLigneNum, ModGeneral.XLStoC1(cmbCLIENT_IMPORT_TVA_Intra.SelectedItem)).Text, "'", "''")
            End If

            ' The lookup uses the sheet number; when a row matches, its CLIENT_ID replaces the "0"
            ' default and the row takes the update path.
            mDB.SQL = "SELECT CLIENT_ID FROM CLIENT WHERE CLIENT_Num='" & mClient.Client_Num & "'"
            mDB.Reader()
            If mDB.Reader_Next Then
                mClient.Client_ID = mDB.Read("CLIENT_ID")
            End If
            mDB.Reader_Close()

            If mClient.Client_ID = "0" Then
                ' Cas d'une insertion
                If mClient.Client_Num = "" Then
                    If GetConfigValeur("CONFIG_COMPO_NUMAUTO_CLIENT") = "1" Then
                        Dim mString As Integer
                        ' The number is built as prefix plus placeholder, then the placeholder is
                        ' swapped for the counter padded to six digits; with prefix "C" and a last
                        ' counter of 41, the client gets "C000042".
                        mClient.Client_Num = GetConfigValeur("CONFIG_COMPO_PREFIXE_CLT")
                        mClient.Client_Num &= "#NUMAUTO#"
                        mString = Souche_GetLast(eSouche.Client) + 1
                        ' The counter is advanced before the INSERT runs, so each generated number
                        ' is taken from the counter once.
                        Souche_Incremente(mString, eSouche.Client)
                        Dim mNb As String = CStr(mString).PadLeft(6, "0"c)
                        mClient.Client_Num = Replace(mClient.Client_Num, "#NUMAUTO#", mNb)
                        mClient.Client_Num = Replace(mClient.Client_Num, "'", "''")
                    End If
                Else
                    If GetConfigValeur("CONFIG_COMPO_NUMAUTO_CLIENT") = "1" Then
                        Dim mString As Integer
                        mClient.Client_Num = GetConfigValeur("CONFIG_COMPO_PREFIXE_CLT")
                        mClient.Client_Num &= "#NUMAUTO#"
                        mString = Souche_GetLast(eSouche.Client) + 1
                        Souche_Incremente(mString, eSouche.Client)
                        Dim mNb As String = CStr(mString).PadLeft(6, "0"c)
                        mClient.Client_Num = Replace(mClient.Client_Num, "#NUMAUTO#", mNb)
                        mClient.Client_Num = Replace(mClient.Client_Num, "'", "''")
                    End If
                End If

                ' A row that ends up with no number, because it was empty in the sheet and
                ' automatic numbering is off, is not inserted.
                If mClient.Client_Num <> "" Then
                    ' The comment, its display flag, the state and the active flag are only set on
                    ' insertion, from the defaults prepared before the loop.
                    mDB.SQL = "INSERT INTO CLIENT (CLIENT_Num, CLIENT_Nom, CLIENT_Adresse, CLIENT_CP, CLIENT_Ville, "
                    mDB.SQL &= "CLIENT_Commentaire, CLIENT_Commentaire_Afficher, CLIENT_Mail, CLIENT_Web, CLIENT_Tel, CLIENT_Fax, CLIENT_Type, "
                    mDB.SQL &= "CLIENT_Etat, CLIENT_Remise, mREGLEMENT_ID, CLIENT_Actif, CLIENT_TVAIntra) VALUES ('"
                    mDB.SQL &= mClient.Client_Num & "','" & mClient.Client_Nom & "','" & mClient.Client_Adresse
                    mDB.SQL &= "','" & mClient.Client_CP & "','" & mClient.Client_Ville & "','" & mClient.Client_Commentaire & "', " & BoolToInt(mClient.Client_Commentaire_Afficher)
                    mDB.SQL &= ",'" & mClient.Client_Mail & "','" & mClient.Client_Web & "','" & mClient.Client_Tel
                    mDB.SQL &= "','" & mClient.Client_Fax & "'," & mClient.Client_Type & "," & mClient.Client_Etat
                    mDB.SQL &= "," & mRemise & "," & mClient.mREGLEMENT_ID & "," & mClient.Client_Actif & ",'" & mClient.Client_TVAIntra & "')"
                    ' Insert is given the key column and table, and its result is stored as the
                    ' row's client ID.
                    mClient.Client_ID = mDB.Insert("CLIENT_ID", "CLIENT")
                End If
            Else
                ' Cas d'une mise a jour
                If mClient.Client_ID <> "0" And chkCLIENT_IMPORT_Num_MAJ.Checked = False Then
                    ' On ne fait rien on doit mettre à jour la ligne mais elle existe déjà
                Else
                    ' Existing clients are rewritten only when the update box is checked;
                    ' otherwise matched rows are left untouched. Neither UPDATE changes the
                    ' comment, state or active columns, so those keep their stored values.
                    If mClient.Client_Num = "" Then
                        mDB.SQL = "UPDATE CLIENT SET CLIENT_NOM='" & mClient.Client_Nom & "', CLIENT_ADRESSE='" & mClient.Client_Adresse
                        mDB.SQL &= "', CLIENT_CP='" & mClient.Client_CP & "', CLIENT_VILLE='" & mClient.Client_Ville
                        mDB.SQL &= "', CLIENT_MAIL='" & mClient.Client_Mail & "', CLIENT_WEB='" & mClient.Client_Web & "', CLIENT_TEL='" & mClient.Client_Tel
                        mDB.SQL &= "', CLIENT_FAX='" & mClient.Client_Fax & "', CLIENT_TYPE=" & mClient.Client_Type
                        mDB.SQL &= ", CLIENT_REMISE=" & mRemise & ", mREGLEMENT_ID=" & mClient.mREGLEMENT_ID & ", CLIENT_TVAIntra='" & mClient.Client_TVAIntra & "' "
                        mDB.SQL &= " WHERE CLIENT_ID=" & mClient.Client_ID
                        mDB.Execute()
                    Else
                        ' This form also writes CLIENT_NUM back, which is the same number that was
                        ' used to find the row.
                        mDB.SQL = "UPDATE CLIENT SET CLIENT_NUM='"
                        mDB.SQL &= mClient.Client_Num & "', CLIENT_NOM='" & mClient.Client_Nom & "', CLIENT_ADRESSE='" & mClient.Client_Adresse
                        mDB.SQL &= "', CLIENT_CP='" & mClient.Client_CP & "', CLIENT_VILLE='" & mClient.Client_Ville
                        mDB.SQL &= "', CLIENT_MAIL='" & mClient.Client_Mail & "', CLIENT_WEB='" & mClient.Client_Web & "', CLIENT_TEL='" & mClient.Client_Tel
                        mDB.SQL &= "', CLIENT_FAX='" & mClient.Client_Fax & "', CLIENT_TYPE=" & mClient.Client_Type
                        mDB.SQL &= ", CLIENT_REMISE=" & mRemise & ", mREGLEMENT_ID=" & mClient.mREGLEMENT_ID & ", CLIENT_TVAIntra='" & mClient.Client_TVAIntra & "' "
                        mDB.SQL &= " WHERE CLIENT_ID=" & mClient.Client_ID
                        mDB.Execute()
                    End If
                End If
            End If
            ' Moves to the next sheet row; the loop condition then re-checks its name cell.
            mLigneNum += 1
        Loop

        Finally
        ' Runs whether the loop finished or threw, so the connection, the workbook and the cursor
        ' are always released or restored.
        mDB.Dispose()
        mDB = Nothing

        mBook.Dispose()
        mBook = Nothing

        Me.Cursor = Cursors.Default
        End Try
        ' Reached only when every row was processed, telling the caller the import went through.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reapplies column visibility before rebuilding the preview, so a changed mapping shows
    ''' immediately in both.
    ''' </summary>
    Private Sub cmdActualiser_Click(sender As Object, e As EventArgs) Handles cmdActualiser.Click
        AfficheColonne()
        Apercu()
    End Sub
End Class
