''' <summary>
''' Choix des sorties d'un devis ou d'une facture qui vient d'être enregistré : aperçu, impression,
''' e-mail, fax, Pdf et fusion avec les modèles. clsDevis.AfficheAction et clsFact.AfficheAction
''' lisent les cases cochées et TabFusion (colonne 0 : modèle, colonne 1 : action) après OK ; un
''' modèle peut aussi y être ajouté au moment de la sortie.
''' </summary>
Public Class frmFACT_Sortie

    ''' <summary>
    ''' Même numérotation que ModComposition.CompoDocument.
    ''' </summary>
    Public Enum eType_Doc
        Facture = 0
        Devis = 1
    End Enum

    ''' <summary>
    ''' Coche les sorties choisies dans les réglages et liste les modèles de fusion (jusqu'à cinq)
    ''' du type de document.
    ''' </summary>
    Public Sub Init(ByVal Type_Doc As eType_Doc)
        Dim Prefixe As String
        Dim i As Integer

        If Type_Doc = eType_Doc.Devis Then
            Prefixe = "DEVIS"
            lblTitre.Text = "Sortie du devis"
        Else
            Prefixe = "FACT"
            lblTitre.Text = "Sortie de la facture"
        End If
        Me.Text = lblTitre.Text

        chkFACT_VALIDER_APERCU.Checked = (GetConfigValeur("FACT_VALIDER_APERCU") = "1")
        chkFACT_VALIDER_IMPRIMER_1EX.Checked = (GetConfigValeur("FACT_VALIDER_IMPRIMER_1EX") = "1")
        chkFACT_VALIDER_IMPRIMER_2EX.Checked = (GetConfigValeur("FACT_VALIDER_IMPRIMER_2EX") = "1")
        chkFACT_VALIDER_MAIL.Checked = (GetConfigValeur("FACT_VALIDER_MAIL") = "1")
        chkFACT_VALIDER_FAX.Checked = (GetConfigValeur("FACT_VALIDER_FAX") = "1")
        chkFACT_VALIDER_PDF.Checked = (GetConfigValeur("FACT_VALIDER_PDF") = "1")
        chkFACT_VALIDER_Fusion.Checked = (GetConfigValeur(Prefixe & "_VALIDER_FUSION") = "1")

        TabFusion.Rows = 1
        TabFusion(0, 0) = "Modèle"
        TabFusion(0, 1) = "Action"
        TabFusion.ColComboList(1) = "Imprimer|Voir|Enregistrer"
        For i = 1 To 5
            If GetConfigValeur(Prefixe & "_VALIDER_FUSION_FICHIER" & i) <> "" Then
                TabFusion.Rows += 1
                TabFusion(TabFusion.Rows - 1, 0) = GetConfigValeur(Prefixe & "_VALIDER_FUSION_FICHIER" & i)
                TabFusion(TabFusion.Rows - 1, 1) = GetConfigValeur(Prefixe & "_VALIDER_FUSION_ACTION" & i)
            End If
        Next
    End Sub

    Private Sub cmdFusion_Ajouter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFusion_Ajouter.Click
        Dim Choix As New OpenFileDialog
        Choix.Filter = "Modèles (*.doc;*.docx;*.txt;*.rtf)|*.doc;*.docx;*.txt;*.rtf|Tous les fichiers (*.*)|*.*"
        If Choix.ShowDialog() = DialogResult.OK Then
            TabFusion.Rows += 1
            TabFusion(TabFusion.Rows - 1, 0) = Choix.FileName
            TabFusion(TabFusion.Rows - 1, 1) = "Enregistrer"
            chkFACT_VALIDER_Fusion.Checked = True
        End If
        Choix.Dispose()
    End Sub

    Private Sub cmdValider_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdValider.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
