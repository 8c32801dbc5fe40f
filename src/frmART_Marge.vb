''' <summary>
''' Keeps three price fields consistent: txtPuHT is txtPuHA raised by the percentage in txtMarge,
''' and txtPUTTC is txtPuHT raised by the rate of the CmbTVA item. Leaving a price field recomputes
''' the other two from it, leaving txtMarge recomputes from txtPuHA, and changing CmbTVA recomputes
''' from txtPuHT. Confirming saves the margin as ART_MARGE.
''' </summary>
Public Class frmART_Marge

    Private Sub cmdAnnuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub CmdSelectionne_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelectionne.Load

    End Sub

    Private Sub CmdSelectionne_Click(sender As Object, e As EventArgs) Handles CmdSelectionne.Click
        SetConfigValeur("ART_MARGE", FormatNombreSQL(txtMarge.Text))
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtPuHA_LostFocus(sender As Object, e As EventArgs) Handles txtPuHA.LostFocus
        CalcFromPuHA()
    End Sub

    Private Sub txtMarge_TextChanged(sender As Object, e As EventArgs) Handles txtMarge.TextChanged

    End Sub

    Private Sub txtMarge_LostFocus(sender As Object, e As EventArgs) Handles txtMarge.LostFocus
        CalcFromPuHA()
    End Sub
    Public Sub CalcFromPuHA()
        Dim paha = FaireNombre(txtPuHA.Text)
        Dim marge = FaireNombre(txtMarge.Text)
        ' The rate is looked up on each recompute from the selected item's ID, so CmbTVA needs a
        ' selection before any calculation runs.
        Dim tva = New clsTVA().GetTaux(CType(CmbTVA.SelectedItem, ClsItem).ID)
        ' Example: 100 with margin 25 gives 125, and a rate of 20 then gives 150.
        Dim daHT = paha * (1 + marge / 100)
        txtPuHT.Text = FormatNombre(daHT)
        txtPUTTC.Text = FormatNombre(daHT * (1 + tva / 100))
    End Sub

    Private Sub txtPuHT_LostFocus(sender As Object, e As EventArgs) Handles txtPuHT.LostFocus
        CalcFromPuHT()
    End Sub

    Public Sub CalcFromPuHT()
        Dim paha As Decimal = 0
        Dim marge = FaireNombre(txtMarge.Text)
        Dim tva = New clsTVA().GetTaux(CType(CmbTVA.SelectedItem, ClsItem).ID)
        Dim paht = FaireNombre(txtPuHT.Text)
        ' Reverses the margin step: 125 with margin 25 gives back 100.
        paha = paht / (1 + marge / 100)
        txtPuHA.Text = FormatNombre(paha)
        txtPUTTC.Text = FormatNombre(paht * (1 + tva / 100))
    End Sub

    Private Sub CmbTVA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTVA.SelectedIndexChanged
        ' Holds txtPuHT fixed, so the new rate changes only txtPUTTC.
        CalcFromPuHT()
    End Sub

    Private Sub txtPUTTC_LostFocus(sender As Object, e As EventArgs) Handles txtPUTTC.LostFocus
        CalcFromPuTTC()
    End Sub

    Public Sub CalcFromPuTTC()
        Dim paha As Decimal = 0
        Dim marge = FaireNombre(txtMarge.Text)
        Dim tva = New clsTVA().GetTaux(CType(CmbTVA.SelectedItem, ClsItem).ID)
        Dim paht As Decimal = 0
        Dim puttc = FaireNombre(txtPUTTC.Text)
        ' Undoes both steps in reverse: 150 at rate 20 gives 125, then margin 25 gives 100.
        paht = puttc / (1 + tva / 100)
        txtPuHT.Text = FormatNombre(paht)
        paha = paht / (1 + marge / 100)
        txtPuHA.Text = FormatNombre(paha)

    End Sub

    Private Sub frmART_Marge_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AllarexGroupBox1.SendToBack()
    End Sub
End Class
