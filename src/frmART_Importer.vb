' Lets the user pick an Excel workbook, map its columns to article fields through combo boxes, and
' preview up to ten rows of the first sheet in the TabApercu grid. Load restores the saved mapping
' from configuration and hides preview columns whose field is set to "Non disponible". Refresh
' reruns AfficheColonne and then Apercu, so both the column visibility and the preview rows follow
' the current choices. Import writes the mapping back under the same configuration keys that Load
' reads, then closes the form with OK. The family link stores the chosen family ID in its Tag.
Imports System.IO
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel
Public Class frmART_Importer
    '================================================================
    Friend Col_Reference As Integer = 0
    Friend Col_Designation As Integer = 1
    Friend Col_PuHT As Integer = 2
    Friend Col_ReferenceFRS As Integer = 3
    Friend Col_Commentaire As Integer = 4
    Friend Col_Unite As Integer = 5
    Friend Col_Taxe As Integer = 6
    Friend Col_Stock As Integer = 7
    '================================================================
    Private Sub cmdExcel_Choisir_Click(sender As Object, e As EventArgs) Handles cmdExcel_Choisir.Click
        Dim Chemin As String
        ' An empty path means no file was chosen. The preview runs only for a file that exists.
        Chemin = ModGeneral.SelectXls_XLSX()
        If Chemin <> "" Then
            If File.Exists(Chemin) Then
                txtFichier.Text = Chemin
                Apercu()
            End If
        End If
    End Sub
    '================================================================
    Private Sub Apercu()
        'AFFICHER LES 10 PREMIERES LIGNES DU FICHIER EXCEL
        Dim Pdt As Integer
        Dim Xls As C1.C1Excel.C1XLBook
        Dim Feuil As C1.C1Excel.XLSheet
        Dim Index As Integer
        Dim Ligne As Integer

        'AFFICHER SEULEMENT LE 10 PREMIERE LIGNE DU FICHIER
        TabApercu.Rows = 1

        'VERIFIER SI LE FICHIER EXISTE
        Xls = New C1.C1Excel.C1XLBook()
        If Not File.Exists(txtFichier.Text) Then
            MsgBox("Veuillez sélectionner un fichier Excel valide")
            Exit Sub
        End If
        'OUVERTURE DU FICHIER EXCEL
        Try
            ' Only the first sheet is read. A load failure disposes the book and leaves the grid
            ' with its single remaining row.
            Xls.Load(txtFichier.Text)
            Feuil = Xls.Sheets(0)
        Catch ex As Exception
            MsgBox("Ce fichier excel semble invalide !")
            Xls.Dispose() : Xls = Nothing
            Exit Sub
        End Try

        ' The start row is checked after loading, so a non-numeric value still disposes the book
        ' before returning.
        If Not Integer.TryParse(txtART_Import_Ligne.Text, Ligne) Then
            MsgBox("Veuillez saisir un numéro de ligne valide")
            Xls.Dispose() : Xls = Nothing
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Grid updates are suspended until EndInit below while the rows are appended.
        TabApercu.BeginInit()

        ' Sheet rows are zero-based and the start row is one-based, so this reads ten rows. A
        ' start row of 1 reads indices 0 to 9. The start row text must hold a whole number.
        For Index = Ligne - 1 To Ligne + 8
            ' The designation column marks the end of the data. The preview stops at the first
            ' missing or empty designation cell. With a start row of 5 and an empty designation at
            ' sheet index 7, only indices 4 to 6 are shown, which is three rows.
            If IsNothing(Feuil(Index, XLStoC1(cmbART_Import_ART_Libelle.SelectedItem))) Then Exit For
            If Feuil(Index, XLStoC1(cmbART_Import_ART_Libelle.SelectedItem)).Text = "" Then Exit For
            ' Pdt takes the row count before the grid grows, so it is the new row's index. The
            ' first data row lands at index 1.
            Pdt = TabApercu.Rows
            TabApercu.Rows += 1

            ' Reference, designation and price are always read. The five optional fields below are
            ' read only when their combo is not "Non disponible"; otherwise their cells stay
            ' empty.
            TabApercu(Pdt, Col_Reference) = Feuil(Index, XLStoC1(cmbART_Import_ART_Reference.SelectedItem)).Text
            TabApercu(Pdt, Col_Designation) = Feuil(Index, XLStoC1(cmbART_Import_ART_Libelle.SelectedItem)).Text
            TabApercu(Pdt, Col_PuHT) = FormatNombre(Feuil(Index, XLStoC1(cmbART_Import_PUHT.SelectedItem)).Text, False, True)

            If cmbART_Import_ART_Commentaire.SelectedItem <> "Non disponible" Then
                TabApercu(Pdt, Col_Commentaire) = Feuil(Index, XLStoC1(cmbART_Import_ART_Commentaire.SelectedItem)).Text
            End If
            If cmbART_Import_ART_ReferenceFRS.SelectedItem <> "Non disponible" Then
                TabApercu(Pdt, Col_ReferenceFRS) = Feuil(Index, XLStoC1(cmbART_Import_ART_ReferenceFRS.SelectedItem)).Text
            End If
            If cmbART_Import_Unite.SelectedItem <> "Non disponible" Then
                TabApercu(Pdt, Col_Unite) = Feuil(Index, XLStoC1(cmbART_Import_Unite.SelectedItem)).Text
            End If
            If cmbART_Import_TVA.SelectedItem <> "Non disponible" Then
                ' The tax rate goes through the same FormatNombre call as the price, while stock
                ' uses FaireNombre.
                TabApercu(Pdt, Col_Taxe) = FormatNombre(Feuil(Index, XLStoC1(cmbART_Import_TVA.SelectedItem)).Text, False, True)
            End If
            If cmbART_Import_ART_Stock.SelectedItem <> "Non disponible" Then
                TabApercu(Pdt, Col_Stock) = FaireNombre(Feuil(Index, XLStoC1(cmbART_Import_ART_Stock.SelectedItem)).Text)
            End If
        Next

        TabApercu.EndInit()
        TabApercu.Refresh()
        ' The book is released here on the normal path, and in the earlier exits after loading.
        Xls.Dispose() : Xls = Nothing
        Me.Cursor = Cursors.Default

    End Sub
    '================================================================
    Private Sub frmART_Importer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AllarexGroupBox1.SendToBack()
        AllarexGroupBox2.SendToBack()
        AllarexGroupBox3.SendToBack()
        AllarexGroupBox4.SendToBack()
        AllarexGroupBox5.SendToBack()

        ' The label takes its tax name from configuration, so its wording follows the configured
        ' tax.
        lblTVA.Text = "Colonne taux de " & GetConfigValeur("CONF_TAXE_TVA") & " :"
        ' A stored "1" ticks the box; any other value leaves it unticked.
        chkART_Import_Ref_MAJ.Checked = IIf(GetConfigValeur("ART_IMPORT_REF_MAJ") = "1", True, False)
        chkART_Import_RefFRS_MAJ.Checked = IIf(GetConfigValeur("ART_IMPORT_FRSFRS_MAJ") = "1", True, False)
        txtART_Import_Ligne.Text = GetConfigValeur("ART_IMPORT_LIGNE")
        cmbART_Import_ART_Commentaire.SelectedItem = GetConfigValeur("ART_IMPORT_COMMENTAIRE")
        cmbART_Import_ART_Libelle.SelectedItem = GetConfigValeur("ART_IMPORT_LIBELLE")
        cmbART_Import_ART_Reference.SelectedItem = GetConfigValeur("ART_IMPORT_REFERENCE")
        cmbART_Import_ART_ReferenceFRS.SelectedItem = GetConfigValeur("ART_IMPORT_REFERENCEFRS")
        cmbART_Import_PUHT.SelectedItem = GetConfigValeur("ART_IMPORT_PUHT")
        cmbART_Import_TVA.SelectedItem = GetConfigValeur("ART_IMPORT_TVA")
        cmbART_Import_Unite.SelectedItem = GetConfigValeur("ART_IMPORT_UNITE")
        cmbART_Import_ART_Stock.SelectedItem = GetConfigValeur("ART_IMPORT_STOCK")
        ' This runs after the combos are restored so the hidden columns match the saved mapping
        ' before any preview.
        AfficheColonne()
    End Sub
    '================================================================
    Private Sub AfficheColonne()
        ' Each optional field is hidden when its combo holds the "Non disponible" entry and shown
        ' otherwise. The check reads the current selection every time it runs.
        If cmbART_Import_ART_ReferenceFRS.SelectedItem = "Non disponible" Then
            TabApercu.ColHidden(Col_ReferenceFRS) = True
        Else
            TabApercu.ColHidden(Col_ReferenceFRS) = False
        End If
        If cmbART_Import_ART_Commentaire.SelectedItem = "Non disponible" Then
            TabApercu.ColHidden(Col_Commentaire) = True
        Else
            TabApercu.ColHidden(Col_Commentaire) = False
        End If
        If cmbART_Import_Unite.SelectedItem = "Non disponible" Then
            TabApercu.ColHidden(Col_Unite) = True
        Else
            TabApercu.ColHidden(Col_Unite) = False
        End If
        If cmbART_Import_TVA.SelectedItem = "Non disponible" Then
            TabApercu.ColHidden(Col_Taxe) = True
        Else
            TabApercu.ColHidden(Col_Taxe) = False
        End If
        If cmbART_Import_ART_Stock.SelectedItem = "Non disponible" Then
            TabApercu.ColHidden(Col_Stock) = True
        Else
            TabApercu.ColHidden(Col_Stock) = False
        End If
    End Sub
    '================================================================
    Private Sub cmdAnnuler_Load(sender As Object, e As EventArgs) Handles cmdAnnuler.Load

    End Sub
    '================================================================
    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click
        ' Cancel closes without saving, so mapping changes made in the form are not stored.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    '================================================================
    Private Sub cmdImporter_Load(sender As Object, e As EventArgs) Handles cmdImporter.Load

    End Sub
    '================================================================
    Private Sub cmdImporter_Click(sender As Object, e As EventArgs) Handles cmdImporter.Click
        ' Settings are written only on import, using the keys read in Load, so the next opening
        ' restores these choices. The flags are stored as "1" or "0", matching the test in Load.
        SetConfigValeur("ART_IMPORT_REF_MAJ", IIf(chkART_Import_Ref_MAJ.Checked = True, "1", "0"))
        SetConfigValeur("ART_IMPORT_FRSFRS_MAJ", IIf(chkART_Import_RefFRS_MAJ.Checked = True, "1", "0"))
        SetConfigValeur("ART_IMPORT_LIGNE", txtART_Import_Ligne.Text)
        SetConfigValeur("ART_IMPORT_COMMENTAIRE", cmbART_Import_ART_Commentaire.SelectedItem)
        SetConfigValeur("ART_IMPORT_LIBELLE", cmbART_Import_ART_Libelle.SelectedItem)
        SetConfigValeur("ART_IMPORT_REFERENCE", cmbART_Import_ART_Reference.SelectedItem)
        SetConfigValeur("ART_IMPORT_REFERENCEFRS", cmbART_Import_ART_ReferenceFRS.SelectedItem)
        SetConfigValeur("ART_IMPORT_PUHT", cmbART_Import_PUHT.SelectedItem)
        SetConfigValeur("ART_IMPORT_TVA", cmbART_Import_TVA.SelectedItem)
        SetConfigValeur("ART_IMPORT_UNITE", cmbART_Import_Unite.SelectedItem)
        SetConfigValeur("ART_IMPORT_STOCK", cmbART_Import_ART_Stock.SelectedItem)
        ' OK tells the caller that the mapping was saved and the import was confirmed.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    '================================================================
    Private Sub cmdActualiser_Load(sender As Object, e As EventArgs) Handles cmdActualiser.Load

    End Sub
    '================================================================
    Private Sub cmdActualiser_Click(sender As Object, e As EventArgs) Handles cmdActualiser.Click
        ' Column visibility is applied first, then the preview reloads the file from disk with the
        ' current mapping and start row.
        AfficheColonne()
        Apercu()
    End Sub
    '================================================================
    Private Sub cmdDOCUMENT_ID_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles cmdART_FAM_Libelle.LinkClicked
        Dim TmpClass As New clsArt_Fam
        ' The current Tag is passed in as the starting selection. Only a successful selection
        ' replaces the Tag with the family ID and the text with that family's name; otherwise both
        ' stay as they were.
        If TmpClass.Selectionner(cmdART_FAM_Libelle.Tag) Then
            cmdART_FAM_Libelle.Tag = TmpClass.Art_Fam.ART_FAM_ID
            cmdART_FAM_Libelle.Text = TmpClass.GetNomFamille(TmpClass.Art_Fam.ART_FAM_ID)
        End If
        TmpClass = Nothing
    End Sub
    '================================================================
End Class
