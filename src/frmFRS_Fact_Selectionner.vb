' A dialog for picking one supplier invoice. The current supplier's ID is kept in
' cmdFournisseur.Tag, and the link text shows its name and number. Init and the supplier link set
' that Tag, then ChargeTab fills TabFRS_Fact with the supplier's invoices in date order. A Tag of
' "0" means no supplier, and it blocks both loading and selection. Selectionner closes with OK
' only when a supplier is set and an invoice row is current; Annuler closes with Cancel.
Option Strict Off
Option Explicit On
Public Class frmFRS_Fact_Selectionner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 0 holds the invoice ID. Columns 1 to 4 match the a_Col values of the four
    ''' AllarexLoupe controls in the designer.
    ''' </summary>
    Friend Col_FRS_FACT_ID, _
           Col_FRS_FACT_Date, Col_FRS_FACT_Num, Col_FRS_FACT_Libelle, Col_FRS_FACT_Montant As Integer
    Sub New()
        MyBase.New()

        Col_FRS_FACT_ID = 0
        Col_FRS_FACT_Date = 1
        Col_FRS_FACT_Num = 2
        Col_FRS_FACT_Libelle = 3
        Col_FRS_FACT_Montant = 4

        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

    End Sub

#Region "Chargement"

    ''' <summary>
    ''' With the default "0", nothing is loaded, and the link keeps the text and Tag it already had.
    ''' </summary>
    Public Sub Init(Optional ByVal frs_ID As String = "0")
        If frs_ID <> "0" Then
            Dim _Frs As New clsFrs(frs_ID)

            cmdFournisseur.Text = "Du fournisseur " & _Frs.FrsEnCours.Frs_Nom & " (" & _Frs.FrsEnCours.Frs_Num & ")"
            cmdFournisseur.Tag = _Frs.FrsEnCours.Frs_ID

            ChargeTab()

            _Frs = Nothing
        End If

    End Sub

    Private Sub cmdChoisirFournisseur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Sélection d'un nouveau fournisseur
        Dim _Frs As New clsFrs
        ' Only a True result replaces the label, the Tag and the grid. On False, the previous
        ' supplier and its list stay as they were.
        If _Frs.SelectionnerFRS(False, cmdFournisseur.Tag) Then
            cmdFournisseur.Text = "Du fournisseur " & _Frs.FrsEnCours.Frs_Nom & " (" & _Frs.FrsEnCours.Frs_Num & ")"
            cmdFournisseur.Tag = _Frs.FrsEnCours.Frs_ID

            ChargeTab()
        End If

        _Frs = Nothing
    End Sub

    Public Sub ChargeTab()
        ' Cutting back to the header row clears earlier invoices before the "0" check, so a stale
        ' list never outlives its supplier.
        TabFRS_Fact.Rows = 1

        If cmdFournisseur.Tag = "0" Then
            Exit Sub
        End If

        Dim _Bdd As ClsDatabase
        Dim _Index As Integer
        Dim _szMe As String = ""

        _Bdd = New ClsDatabase(_szMe)
        Cursor = Cursors.WaitCursor

        ' Chargement
        _Bdd.Sql = "SELECT FRS_Fact.FRS_FACT_Date, FRS_Fact.FRS_FACT_Libelle, "
        _Bdd.Sql &= "FRS_Fact.FRS_FACT_Montant, FRS_Fact.FRS_FACT_Num, FRS_Fact.FRS_FACT_ID "
        _Bdd.Sql &= "FROM FRS_Fact "
        ' Val then CLng turn the Tag into a whole number for the SQL. For example, Tag "12" gives
        ' "WHERE FRS_Fact.FRS_ID=12", and a non-numeric Tag gives 0.
        _Bdd.Sql &= "WHERE FRS_Fact.FRS_ID=" & CLng(Val(CStr(cmdFournisseur.Tag))) & " "
        _Bdd.Sql &= "ORDER BY FRS_Fact.FRS_Fact_Date"


        ' BeginInit and EndInit bracket the whole fill, and Reader_Close comes before EndInit.
        TabFRS_Fact.BeginInit()

        _Bdd.Reader()

        While _Bdd.Reader_Next()
            ' The row count taken before growing the grid is the new row's index. With only the
            ' header, Rows is 1, so the first invoice goes into row 1 and Rows becomes 2.
            _Index = TabFRS_Fact.Rows

            TabFRS_Fact.Rows += 1

            TabFRS_Fact.Item(_Index, Col_FRS_FACT_ID) = _Bdd.Read("FRS_FACT_ID")
            TabFRS_Fact.Item(_Index, Col_FRS_FACT_Date) = ModDate.FormatDate(_Bdd.Read("FRS_FACT_Date"))
            TabFRS_Fact.Item(_Index, Col_FRS_FACT_Num) = _Bdd.Read("FRS_FACT_Num")
            TabFRS_Fact.Item(_Index, Col_FRS_FACT_Libelle) = _Bdd.Read("FRS_FACT_Libelle")
            TabFRS_Fact.Item(_Index, Col_FRS_FACT_Montant) = ModNombre.FormatNombre(_Bdd.Read("FRS_FACT_Montant"), False, True)
        End While

        _Bdd.Reader_Close()

        TabFRS_Fact.EndInit()
        Cursor = Cursors.Default
        _Bdd.Dispose()
        _Bdd = Nothing
    End Sub

#End Region


    Private Sub cmdSelectionner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectionner.Click
        Selectionner()
    End Sub

    Private Sub Selectionner()
        If cmdFournisseur.Tag = "0" Then
            MsgBox("Vous devez sélectionner un fournisseur !")
        Else
            ' Row 0 is the header, so any value below 1 means no invoice is selected.
            If TabFRS_Fact.Row < 1 Then
                MsgBox("Vous devez sélectionner une facture")
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A double-click runs the same supplier and row checks as the Sélectionner button.
    ''' </summary>
    Private Sub TabFact_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabFRS_Fact.DoubleClick
        Selectionner()

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdSelectionner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Clicking the supplier link runs the same steps as Init, and the grid reloads only when a
    ''' supplier is actually chosen.
    ''' </summary>
    Private Sub cmdFournisseur_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdFournisseur.LinkClicked
        ' Sélection d'un nouveau fournisseur
        Dim _Frs As New clsFrs
        If _Frs.SelectionnerFRS(False, cmdFournisseur.Tag) Then
            cmdFournisseur.Text = "Du fournisseur " & _Frs.FrsEnCours.Frs_Nom & " (" & _Frs.FrsEnCours.Frs_Num & ")"
            cmdFournisseur.Tag = _Frs.FrsEnCours.Frs_ID

            ChargeTab()
        End If

        _Frs = Nothing
    End Sub


End Class
