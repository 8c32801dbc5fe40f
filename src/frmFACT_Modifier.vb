' Declares the controls and the shared state of a Windows form. The form has three grids, text
' boxes, combo boxes, radio buttons and popup buttons, plus fields that hold line data, a grid
' edit value, a collection and default font settings. Each control field is WithEvents, so event
' handlers can attach to it through Handles clauses. Friend access lets other types in the same
' assembly reach these fields.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel
Imports C1.Win.C1Chart

Partial Public Class frmFACT_Modifier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components that are not child controls. The field stays Nothing until it is assigned,
    ''' so any code that disposes it has to check it first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents means Handles clauses can bind to this field. Assigning a new instance
    ''' moves those bindings to the new object.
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
    Friend WithEvents TabReference As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents txtFACT_Num As PrileTor.AllarexTexteBox
    Friend WithEvents AllarexGroupBox6 As PrileTor.AllarexGroupBox
    Friend WithEvents txtFact_Commentaire_Client As PrileTor.AllarexTexteBox
    Friend WithEvents txtFact_Info_Legal As PrileTor.AllarexTexteBox
    Friend WithEvents txtFact_Commentaire_Perso As PrileTor.AllarexTexteBox
    Friend WithEvents ImageList_Small As System.Windows.Forms.ImageList
    Friend WithEvents lblTVA As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFact_Client_Adresse As PrileTor.AllarexTexteBox
    Friend WithEvents txtFact_Client_Nom As PrileTor.AllarexTexteBox
    Friend WithEvents cmdFact_Client_Modifier As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmbFACT_Regl As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFACT_TVA As System.Windows.Forms.ComboBox
    Friend WithEvents cmdFACT_MRegl As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdFACT_Tva As PrileTor.AllarexBoutonPopup
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdClient_Selectionner As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdClient_Ajouter As PrileTor.AllarexBoutonPopup
    Friend WithEvents lblCLIENT_ID As System.Windows.Forms.Label
    Friend WithEvents txtFACT_Remarque As PrileTor.AllarexTexteBox
    Friend WithEvents cldFACT_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCLIENT_Num As System.Windows.Forms.Label
    Friend WithEvents cmdReference_Modifier As PrileTor.AllarexBoutonPopup
    ''' <summary>
    ''' A RadioButton clears its siblings only when they share the same parent container. Whether
    ''' these two exclude each other depends on which panel they are placed in.
    ''' </summary>
    Friend WithEvents OptTVAForcer As System.Windows.Forms.RadioButton
    Friend WithEvents OptTVADefaut As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents OptTypeAvoir As System.Windows.Forms.RadioButton
    Friend WithEvents OptTypeFacture As System.Windows.Forms.RadioButton
    Friend WithEvents chkCLIENT_Save As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_Corp As System.Windows.Forms.Panel
    Friend WithEvents ImageListCorp As System.Windows.Forms.ImageList
    Friend WithEvents GrpPIED_TVA As PrileTor.AllarexGroupBox
    Friend WithEvents TabPIED_TVA As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmdCorp_Ajouter_Ligne As PrileTor.AllarexBoutonPopup
    Friend WithEvents TabCorp As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic

    ''' <summary>
    ''' The array is Nothing until it is dimensioned with ReDim. Friend access lets other code in
    ''' the assembly read or resize it directly.
    ''' </summary>
    Friend Lignes() As sTabCorp_Ligne

    ''' <summary>
    ''' Declared as Object so it can hold a cell value of any type. It stays Nothing until a value
    ''' is stored in it.
    ''' </summary>
    Private TabCorp_BeforeEditValue As Object

    ''' <summary>
    ''' A Visual Basic Collection is indexed from 1, not 0, and the field is Nothing until it is
    ''' created.
    ''' </summary>
    Private PIED_cTVA As Collection
    ''' <summary>
    ''' At class level, Dim declares a Private field. The String starts as Nothing and the Decimal
    ''' starts at 0.
    ''' </summary>
    Dim TxTVA_Defaut_str As String
    Dim TxTVA_Defaut_dec As Decimal

    ''' <summary>
    ''' The Font starts as Nothing and the Color field starts as Color.Empty until they are
    ''' assigned.
    ''' </summary>
    Private Police_Defaut As Font
    Private Police_Defaut_Couleur As Color

End Class
