Partial Class FrmPremier_Lance_01_Accueil
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel_08 As System.Windows.Forms.Panel
    Friend WithEvents Panel_06 As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents AllarexGroupBox1 As PrileTor.AllarexGroupBox
    Friend WithEvents lstUtilisateur As System.Windows.Forms.ListView
    Friend WithEvents cmdUTILISATEUR_Supprimer As PrileTor.AllarexBoutonXP
    Friend WithEvents CmdUTILISATEUR_Modifier As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdUTILISATEUR_Ajouter As PrileTor.AllarexBoutonXP
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtSoc_Forme As System.Windows.Forms.ComboBox
    Friend WithEvents txtSoc_Capital As PrileTor.AllarexTexteBox
    Friend WithEvents txtSoc_RCSVille As PrileTor.AllarexTexteBox
    Friend WithEvents txtSoc_RCS As PrileTor.AllarexTexteBox
    Friend WithEvents txtSoc_Siret As PrileTor.AllarexTexteBox
    Friend WithEvents txtSoc_TVAIntra As PrileTor.AllarexTexteBox
    Friend WithEvents txtSoc_APE As PrileTor.AllarexTexteBox
    Friend WithEvents txtSoc_Web As PrileTor.AllarexTexteBox
    Friend WithEvents txtSoc_Mail As PrileTor.AllarexTexteBox
    Friend WithEvents txtSoc_Fax As PrileTor.AllarexTexteBox
    Friend WithEvents txtSoc_Tel As PrileTor.AllarexTexteBox
    Friend WithEvents txtSoc_Ville As PrileTor.AllarexTexteBox
    Friend WithEvents txtSoc_Adresse As PrileTor.AllarexTexteBox
    Friend WithEvents txtSoc_RaisonSociale As PrileTor.AllarexTexteBox
    Friend WithEvents txtSoc_CP As PrileTor.AllarexTexteBox
    Friend WithEvents Panel_01_0_Fixe As System.Windows.Forms.Panel
    Friend WithEvents Panel_01_1_Fixe As System.Windows.Forms.Panel
    Friend WithEvents chkMAJ_Is As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_01_2_Fixe As System.Windows.Forms.Panel
End Class
