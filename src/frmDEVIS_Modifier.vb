' Declares, for a partial Windows Forms form, the controls it hosts and private fields for a
' default VAT rate and a default font and colour. No method here reads or writes those fields.
' Every control is a Friend WithEvents field, so Handles clauses in the class can bind to its
' events and code in the same assembly can reach it.
Imports System.ComponentModel
Imports C1.Win.C1FlexGrid.Classic

Partial Public Class frmDEVIS_Modifier
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields moves any Handles-bound
    ''' handlers from the old control to the new one, and setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents AllarexGroupBox1 As PrileTor.AllarexGroupBox
    Friend WithEvents Panel_Entete As System.Windows.Forms.Panel
    Friend WithEvents AllarexGroupBox3 As PrileTor.AllarexGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents AllarexGroupBox4 As PrileTor.AllarexGroupBox
    Friend WithEvents AllarexGroupBox5 As PrileTor.AllarexGroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmdReferenceMonter As PrileTor.AllarexBoutonPopup
    Friend WithEvents CmdReferenceDescendre As PrileTor.AllarexBoutonPopup
    Friend WithEvents CmdReferenceAjouter As PrileTor.AllarexBoutonPopup
    Friend WithEvents CmdReferenceSupprimer As PrileTor.AllarexBoutonPopup
    ''' <summary>
    ''' The grid is declared with its full type name even though the C1FlexGrid Classic namespace is
    ''' imported above, so either form compiles.
    ''' </summary>
    Friend WithEvents TabReference As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents txtDEVIS_Num As PrileTor.AllarexTexteBox
    Friend WithEvents AllarexGroupBox6 As PrileTor.AllarexGroupBox
    Friend WithEvents txtDEVIS_Commentaire_Client As PrileTor.AllarexTexteBox
    Friend WithEvents txtDEVIS_Info_Legal As PrileTor.AllarexTexteBox
    Friend WithEvents txtDEVIS_Commentaire_Perso As PrileTor.AllarexTexteBox
    Friend WithEvents ImageList_Small As System.Windows.Forms.ImageList
    Friend WithEvents lblTVA As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDEVIS_Client_Adresse As PrileTor.AllarexTexteBox
    Friend WithEvents txtDEVIS_Client_Nom As PrileTor.AllarexTexteBox
    Friend WithEvents cmdDEVIS_Client_Modifier As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmbDEVIS_Regl As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDEVIS_TVA As System.Windows.Forms.ComboBox
    Friend WithEvents cmdDEVIS_MRegl As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdDEVIS_Tva As PrileTor.AllarexBoutonPopup
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdClient_Selectionner As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdClient_Ajouter As PrileTor.AllarexBoutonPopup
    Friend WithEvents lblCLIENT_ID As System.Windows.Forms.Label
    Friend WithEvents txtDEVIS_Remarque As PrileTor.AllarexTexteBox
    ''' <summary>
    ''' The date comes from a DateTimePicker, so its Value is always a valid DateTime and never an
    ''' empty entry.
    ''' </summary>
    Friend WithEvents cldDEVIS_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCLIENT_Num As System.Windows.Forms.Label
    Friend WithEvents cmdReference_Modifier As PrileTor.AllarexBoutonPopup
    ''' <summary>
    ''' If these two radio buttons share one parent container, WinForms lets only one of them be
    ''' checked at a time.
    ''' </summary>
    Friend WithEvents OptTVAForcer As System.Windows.Forms.RadioButton
    Friend WithEvents OptTVADefaut As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents OptTypeDevis As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A CheckBox exposes Checked as a Boolean, unlike the mutually exclusive radio buttons above.
    ''' </summary>
    Friend WithEvents chkCLIENT_Save As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_Corp As System.Windows.Forms.Panel

    '----- TABLEAU DE CORPS
    Friend Lignes() As sTabCorp_Ligne

    '----- PIED TVA
    Private PIED_cTVA As Collection
    ''' <summary>
    ''' The default VAT rate is held both as text and as a Decimal, so code that sets one must keep
    ''' the other matching. Decimal keeps the rate free of binary floating-point rounding.
    ''' </summary>
    Private TxTVA_Defaut_str As String
    Private TxTVA_Defaut_dec As Decimal

    ''' <summary>
    ''' No code here assigns this field, so it starts as Nothing.
    ''' </summary>
    Private Police_Defaut As Drawing.Font
    ''' <summary>
    ''' A Color field left unassigned holds its default value, which equals Color.Empty.
    ''' </summary>
    Private Police_Defaut_Couleur As Drawing.Color

    '--------------------- Outils
    '-- si on est en vtte en ht on calcule par rapport au HT sinon par rapport au TTC
    '-- indique si on arrondi au centimes à chaque ligne ou si on utilise les chiffres après la virgules calculés par le programme
End Class
