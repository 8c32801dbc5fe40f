Partial Class frmDEVIS_Modifier
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdCoeff As AllarexBoutonPopup
    Friend WithEvents txtDEVIS_Libelle As AllarexTexteBox
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmdPROJET_TYPE_ID As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdTab_corp As System.Windows.Forms.Button
    Friend WithEvents cmdTab_EnTete As System.Windows.Forms.Button
    Friend WithEvents cmdTab_Info_Legal As System.Windows.Forms.Button
    Friend WithEvents cmdTab_Commentaire_Perso As System.Windows.Forms.Button
    Friend WithEvents cmdTab_Commentaire_Client As System.Windows.Forms.Button
    Friend WithEvents cmdforcage As AllarexBoutonPopup
End Class
