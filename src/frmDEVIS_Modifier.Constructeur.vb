' Declares the form's field state (column indexes, current tab positions, flags and two decimal
' identifiers), plus a constructor that builds the designer controls and a Dispose override that
' releases them.
Imports System.Net.Mail
Imports System.Web


Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports C1.Lib.Excel


Partial Public Class frmDEVIS_Modifier
    Inherits System.Windows.Forms.Form

#Region "USER DATA"

    Private Tab_Current As Integer = -1
    Private Tab_Commentaire_Current As Integer = 0

    ''' <summary>
    ''' Column indexes 0, 1 and 2 are Friend, so other code in the assembly can use them.
    ''' </summary>
    Friend Col_Reference_Type As Integer = 0
    Friend Col_Reference_Libelle As Integer = 1
    Friend Col_Reference_Valeur As Integer = 2
    Private TabCorp_Structure As New Collection()
    Private TabCorp_Editing As Boolean = False
    Private isColTVA As Boolean = False

    Private Bouton_Hauteur As Integer = 15
    Private Modele_ID As Integer = -1

    Private IsDOC_CALC_HT As Boolean = False

    Private Arrondi_Nombre As Boolean = False
    Private DEVIS_ID As Decimal
    Private Client_ID As Decimal
#End Region

    ''' <summary>
    ''' InitializeComponent runs first so the controls exist before any other code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form écrase la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose call, not during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Base form disposal runs in every case.
        MyBase.Dispose(disposing)
    End Sub
End Class
