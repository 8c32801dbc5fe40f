''' <summary>
''' Dialog for entering a miscellaneous payment: Init sets the date to now and fills the bank combo,
''' the bank button lets the user edit banks and reloads the combo, and add or modify closes with OK
''' only once both labels are filled in. Cancel closes with Cancel, so callers can branch on
''' DialogResult.
''' </summary>
Public Class frmREGL_Divers_Modifier

    Public Sub Init(Optional ByVal Banque_ID As String = "-1")
        Dim mclsBanque As clsBanque
        mclsBanque = New clsBanque
        cldREGL_Date.Value = Now
        ' Banque_ID must be a numeric string, since CInt throws otherwise; the default passes -1.
        mclsBanque.ChargeCombo(CmbREGL_Banque_ID, CInt(Banque_ID), False)
        mclsBanque = Nothing
    End Sub

    Private Sub cmdBanque_Click(ByVal sender As Object) Handles cmdBanque.Click
        Dim mclsBanque As New clsBanque
        ' Reloads only when Afficher returns True, passing the current selection's ID.
        If mclsBanque.Afficher Then
            mclsBanque.ChargeCombo(CmbREGL_Banque_ID, CInt(CType(CmbREGL_Banque_ID.SelectedItem, ClsItem).ID), False)
        End If
        mclsBanque = Nothing

    End Sub

    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both buttons share this check; a label of only spaces counts as filled.
    ''' </summary>
    Private Sub CmdAjouter_Click(sender As Object, e As EventArgs) Handles CmdAjouter.Click, cmdModifier.Click
        If txtREGL_Libelle.Text = "" Then
            MsgBox("Vous devez saisir un libellé pour ce règlement !", MsgBoxStyle.OkOnly)
            txtREGL_Libelle.Focus()
            Exit Sub
        End If

        If txtREGLDetLiibelle.Text = "" Then
            MsgBox("Vous devez saisir un sous-libellé pour ce règlement !", MsgBoxStyle.OkOnly)
            txtREGLDetLiibelle.Focus()
            Exit Sub
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CmdAjouter_Load(sender As Object, e As EventArgs) Handles CmdAjouter.Load

    End Sub

    Private Sub frmREGL_Divers_Modifier_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Puts the group box behind the other controls so it does not cover them.
        AllarexGroupBox1.SendToBack()
    End Sub


End Class
