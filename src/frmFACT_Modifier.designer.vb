Partial Class frmFACT_Modifier
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Friend WithEvents cmdCorp_Supprimer_Ligne As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdCorp_Ligne_Effacer As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdCorp_Inserer_Ligne As PrileTor.AllarexBoutonPopup
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdCorp_Enregistrer_Modele As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdCorp_Ouvrir_Modele As PrileTor.AllarexBoutonPopup
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents AllarexGroupBox2 As PrileTor.AllarexGroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TabHT As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents TabTTC As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmdHT_Ajouter As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdHT_Supprimer As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdTTC_Ajouter As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdTTC_Supprimer As PrileTor.AllarexBoutonPopup
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblTot_HTBrut As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblTot_HTnet As System.Windows.Forms.Label
    Friend WithEvents lblTot_TVA As System.Windows.Forms.Label
    Friend WithEvents lblTot_TTCBrut As System.Windows.Forms.Label
    Friend WithEvents lblTot_TTCNet As System.Windows.Forms.Label
    Friend WithEvents CmdModifier As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdAjouter As PrileTor.AllarexBoutonXP
    Friend WithEvents lblFACT_ID As System.Windows.Forms.Label
    Friend WithEvents cmdCorp_Descendre As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdCorp_Monter As PrileTor.AllarexBoutonPopup
    Friend WithEvents lblCLIENT_TVAIntra As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmdCoeff As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdforcage As PrileTor.AllarexBoutonPopup
    Friend WithEvents txtFACT_Libelle As PrileTor.AllarexTexteBox
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents cmdPROJET_TYPE_ID As System.Windows.Forms.LinkLabel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmdTab_EnTete As System.Windows.Forms.Button
    Friend WithEvents cmdTab_corp As System.Windows.Forms.Button
    Friend WithEvents cmdTab_Commentaire_Client As System.Windows.Forms.Button
    Friend WithEvents cmdTab_Commentaire_Perso As System.Windows.Forms.Button
    Friend WithEvents cmdTab_Info_Legal As System.Windows.Forms.Button
#End Region
End Class
