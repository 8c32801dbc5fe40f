Imports Word = Microsoft.Office.Interop.Word
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports System.Math

Partial Public Class frmFACT_Modifier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This starts at -1, which no zero-based index can equal, while the comment counterpart starts
    ''' at 0.
    ''' </summary>
    Public Tab_Current As Integer = -1
    Public Tab_Commentaire_Current As Integer = 0


    ' def colonnes
    Public Col_Reference_Type As Integer = 0
    ''' <summary>
    ''' The three reference column indices must stay distinct, or two fields would read and write
    ''' the same cell.
    ''' </summary>
    Public Col_Reference_Libelle As Integer = 1
    Public Col_Reference_Valeur As Integer = 2

    ''' <summary>
    ''' The form creates this with itself, so it is never Nothing. A VB Collection is indexed from
    ''' 1, not 0.
    ''' </summary>
    Public TabCorp_Structure As New Collection
    Public TabCorp_Editing As Boolean = False

    ' pour bloquer les modif du prix unitaire quand on sort du modif de la TVA
    Public isColTVA As Boolean = False

    Public Bouton_Hauteur As Integer = 15

    Public Modele_ID As Integer = -1

    Public IsDOC_CALC_HT As Boolean = False

    ' pour arrondir au 1/20 eme ou pas (pour les factures pays USA)
    Public Arrondi_Nombre As Boolean = False

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent has run, so nothing
    ''' may touch a control before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Both checks guard only the managed cleanup. The designer container is Nothing when no
    ''' component was added, so the check avoids a NullReferenceException.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' This runs outside the If so the base form releases its own resources whether disposing
        ' is True or False.
        MyBase.Dispose(disposing)
    End Sub

End Class
