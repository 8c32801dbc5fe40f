Partial Class FrmPremier_Lance_01_Accueil
    Inherits System.Windows.Forms.Form

    Public Sub New()
        NiveauEnCours = 1
        NiveauSens = 1
        NiveauMin = 1
        NiveauMax = 9
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblMainTitre As Label
    Friend WithEvents cmdQuitter As AllarexBoutonXP
    Friend WithEvents cmdSuivant As AllarexBoutonXP
    Friend WithEvents cmdPrecedent As AllarexBoutonXP
    Friend WithEvents Pic_Grand As PictureBox
    Friend WithEvents Pic_Normal As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Panel_02 As Panel
    Friend WithEvents OptTypeInstallation03 As RadioButton
    Friend WithEvents OptTypeInstallation02 As RadioButton
    Friend WithEvents OptTypeInstallation01 As RadioButton
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Panel_03_1 As Panel
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents FolderBD As FolderBrowserDialog
    Friend WithEvents FolderShared As FolderBrowserDialog
    Friend WithEvents Label17 As Label
    Friend WithEvents Panel_03_2 As Panel
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents cmdReseaux_Shared_EmplacementServeur As AllarexBoutonXP
    Friend WithEvents txtReseau_Shared_EmplacementServeur As TextBox
    Friend WithEvents cmdReseaux_BD_EmplacementServeur As AllarexBoutonXP
    Friend WithEvents txtReseau_BD_EmplacementServeur As TextBox
    Friend WithEvents cmdReseaux_Shared_EmplacementClient As AllarexBoutonXP
    Friend WithEvents cmdReseaux_BD_EmplacementClient As AllarexBoutonXP
    Friend WithEvents txtReseau_Shared_EmplacementClient As TextBox
    Friend WithEvents txtReseau_BD_EmplacementClient As TextBox
    Friend WithEvents Panel_04 As Panel
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents imgProcess01 As PictureBox
    Friend WithEvents imgProcess02 As PictureBox
    Friend WithEvents Label26 As Label
    Friend WithEvents imgProcess04 As PictureBox
    Friend WithEvents Label30 As Label
    Friend WithEvents imgProcess03 As PictureBox
    Friend WithEvents Label31 As Label
    Friend WithEvents ImageListe As ImageList
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblAutoConfiguration As Label
    Friend WithEvents imgProcess05 As PictureBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Panel_05 As Panel
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents chkUtilisateur As CheckBox
    Friend WithEvents ImgUtilisateur As ImageList
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
End Class
