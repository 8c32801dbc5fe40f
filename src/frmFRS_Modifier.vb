' Edits a supplier record in a dialog with header fields, a contact grid and a payment-method
' combo. The load handler fills in the supplier number for a new record from configuration
' settings. The grid buttons add, edit or delete contact rows. While a contact is typed, it is
' completed from Collection_Fonction, and it is cut to 50 characters after editing. The validate
' handler checks the required fields, every contact name and that the number is unique, then
' closes with OK.
Imports C1.Win.C1FlexGrid.Classic
Public Class frmFRS_Modifier
    Public Sub New()

        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

    End Sub

    Private Sub cmdCaract_Ajouter_Click(ByVal sender As System.Object) Handles cmdCaract_Ajouter.Click
        ' Appends a blank row. Row 0 is never treated as data here: the handlers reject Row < 1
        ' and the checks start at 1. So the new row's index is Rows - 1.
        TabFRS_Contact.Rows += 1

        TabFRS_Contact(TabFRS_Contact.Rows - 1, 0) = ""
        TabFRS_Contact(TabFRS_Contact.Rows - 1, 1) = ""

        ' Opens the editor on column 1 of the new row, which is the contact name that
        ' cmdModifier_Click requires.
        TabFRS_Contact.Row = TabFRS_Contact.Rows - 1
        TabFRS_Contact.Col = 1
        TabFRS_Contact.EditCell()
    End Sub

    Private Sub cmdCaract_Modifier_Click(ByVal sender As System.Object) Handles cmdCaract_Modifier.Click
        ' Row below 1 means no data row is selected.
        If TabFRS_Contact.Row < 1 Then Exit Sub

        TabFRS_Contact.Col = 1
        TabFRS_Contact.EditCell()

    End Sub

    Private Sub cmdCaract_Supprimer_Click(ByVal sender As System.Object) Handles cmdCaract_Supprimer.Click
        Dim r As Integer

        If TabFRS_Contact.Row < 1 Then Exit Sub
        If MsgBox("Etes-vous sûr de vouloir supprimer ce contact ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' The index is read from Row before RemoveItem deletes that row.
        TabFRS_Contact.Col = 0
        TabFRS_Contact.ColSel = TabFRS_Contact.Cols - 1
        r = TabFRS_Contact.Row
        TabFRS_Contact.RemoveItem(r)

    End Sub

    Private Sub TabFRS_Contact_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabFRS_Contact.AfterEdit
        'Si le contenu dépasse 50 caractére
        If Len(TabFRS_Contact(e.Row, e.Col)) > 50 Then
            TabFRS_Contact(e.Row, e.Col) = Mid(CStr(TabFRS_Contact(e.Row, e.Col)), 1, 50)
        End If
    End Sub

    Private Sub TabFRS_Contact_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TabFRS_Contact.Click

    End Sub

    Private Sub TabFRS_Contact_KeyUpEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles TabFRS_Contact.KeyUpEdit
        Dim i As Integer

        ' Navigation, modifier and erase keys leave the text alone. Without these exits, Backspace
        ' would at once re-complete the text the user just erased.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then Exit Sub
        If e.KeyCode = Keys.Shift Then Exit Sub
        If e.KeyCode = Keys.CapsLock Then Exit Sub
        If e.KeyCode = Keys.Left Then Exit Sub
        If e.KeyCode = Keys.Right Then Exit Sub
        If e.KeyCode = Keys.Up Then Exit Sub
        If e.KeyCode = Keys.Down Then Exit Sub
        If e.KeyCode = Keys.ControlKey Then Exit Sub
        If e.KeyCode = Keys.ShiftKey Then Exit Sub
        If e.KeyCode = Keys.Tab Then Exit Sub

        Dim iStart As Integer = 0
        Dim iLen As Integer = 0

        ' The collection is indexed from 1, and the first entry whose upper-cased text starts with
        ' the typed text wins. For example, "dir" against "Directeur" gives iStart 3, appends
        ' "ecteur" and selects those 6 characters, so the next keystroke overwrites them.
        For i = 1 To Collection_Fonction.Count

            If UCase(CStr(Collection_Fonction.Item(i))).StartsWith(UCase(TabFRS_Contact.EditText)) Then

                'On stocke la taille de la chaîne déjà saisie
                iStart = Len(TabFRS_Contact.EditText)

                'Complétion automatique du texte
                TabFRS_Contact.EditText &= CStr(Collection_Fonction.Item(i)).Substring(iStart)

                'Selection des lettres ajoutées
                TabFRS_Contact.EditSelStart = iStart
                TabFRS_Contact.EditSelLength = Len(Collection_Fonction.Item(i)) - iStart

                Exit For
            End If
        Next
    End Sub

    Private Sub cmdFRS_Web_Click(ByVal sender As System.Object) Handles cmdFRS_Web.Click
        ' If Process.Start fails, for example on an empty or invalid address, the error is ignored
        ' silently.
        On Error Resume Next

        System.Diagnostics.Process.Start(txtFRS_Web.Text)

    End Sub

    Private Sub cmdFRS_Mail_Click(ByVal sender As System.Object) Handles cmdFRS_Mail.Click
        On Error Resume Next

        ' The mailto: prefix makes the shell open the default mail client with the typed address.
        Call Process.Start("mailto:" & txtFRS_Mail.Text)

    End Sub

    Private Sub txtFRS_CP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFRS_CP.KeyUp
        ' The postal code and the city both complete from Collection_CP. The code field matches on
        ' Item_ID and the city field on Item_Libelle.
        Call PreSaisie(txtFRS_CP, Collection_CP, eCollectionType.Item_ID, e)
    End Sub

    Private Sub txtFRS_Ville_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFRS_Ville.KeyUp
        Call PreSaisie(txtFRS_Ville, Collection_CP, eCollectionType.Item_Libelle, e)
    End Sub

    Private Sub txtFRS_CP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFRS_CP.LostFocus
        ' Leaving the postal code field looks up the matching city and fills it in.
        Call GetVilleFromCP(txtFRS_CP, txtFRS_Ville)
    End Sub

    Private Sub frmFRS_Modifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AllarexGroupBox1.SendToBack()
        AllarexGroupBox3.SendToBack()

        ' An empty lblID or "0" marks a new supplier. With prefix "F" and auto-numbering set to
        ' "1", the number becomes "F#NUMAUTO#" and the field is locked and removed from the tab
        ' order.
        If lblID.Text = "" Or lblID.Text = "0" Then
            Dim Temp_Num As String = GetConfigValeur("CONFIG_COMPO_PREFIXE_FRS")

            If GetConfigValeur("CONFIG_COMPO_NUMAUTO_FRS") = "1" Then
                Temp_Num &= "#NUMAUTO#"

                txtFRS_Num.ReadOnly = True
                txtFRS_Num.TabStop = False
                txtFRS_Num.Focus()
            End If

            txtFRS_Num.Text = Temp_Num

            Dim Mds_Reglement As New clsmReglement
            ' The payment combo is loaded with -1 only for a new record.
            Call Mds_Reglement.ChargeCombo(CmbmReglement, -1)
            Mds_Reglement = Nothing
        End If

    End Sub

    Private Sub txtFRS_Remise_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFRS_Remise.LostFocus
        ' Values above 100 or below -100 are reset to zero. Any positive value left is then
        ' negated, so 15 becomes -15 and the discount always ends up zero or negative.
        If FaireNombre(txtFRS_Remise.Text) > 100 Then
            txtFRS_Remise.Text = FormatNombre(0D)
        End If
        If FormatNombre(txtFRS_Remise.Text, False, True) < -100 Then
            txtFRS_Remise.Text = FormatNombre(0D)
        End If

        If FormatNombre(txtFRS_Remise.Text, False, True) > 0 Then
            txtFRS_Remise.Text = FormatNombre(FormatNombre(txtFRS_Remise.Text, False, True) * -1, False, True)
        End If

    End Sub

    Private Sub cmdmReglement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdmReglement.Load

    End Sub

    Private Sub cmdmReglement_Click(ByVal sender As System.Object) Handles cmdmReglement.Click

        Dim Modif_mReglement As New clsmReglement

        ' Items.Add returns the new item's index, so the payment method just created is also
        ' selected.
        If Modif_mReglement.Ajouter = True Then
            CmbmReglement.SelectedIndex = CmbmReglement.Items.Add(New ClsItem(Modif_mReglement.mREGLEMENT.mREGLEMENT_ID, Modif_mReglement.mREGLEMENT.mREGLEMENT_Libelle))
        End If

        Modif_mReglement = Nothing

    End Sub


    Private Sub cmdFRS_Type_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both the Modifier and Ajouter buttons share this validation.
    ''' </summary>
    Private Sub cmdModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModifier.Click, CmdAjouter.Click
        If txtFRS_Num.Text = "" Then
            MsgBox("Vous devez saisir le numéro du fournisseur !")
            txtFRS_Num.Focus()
            Exit Sub
        End If

        If txtFRS_Nom.Text = "" Then
            MsgBox("Vous devez saisir le nom du fournisseur !")
            txtFRS_Nom.Focus()
            Exit Sub
        End If

        Dim r As Integer
        ' Stops at the first contact row with an empty name and opens its editor.
        For r = 1 To TabFRS_Contact.Rows - 1
            If TabFRS_Contact(r, 1) = "" Then
                MsgBox("Vous devez saisir le nom de chaque contact !")
                TabFRS_Contact.Row = r
                TabFRS_Contact.Col = 1
                TabFRS_Contact.EditCell()
                Exit Sub
            End If

        Next

        ' The duplicate check runs only when the number can be edited, so an auto-numbered value
        ' is skipped. When lblID is set, the filter excludes this record's own FRS_ID, and it
        ' always adds FRS_ACTIF=0.
        If txtFRS_Num.ReadOnly = False Then
            Dim sReq As String = ""
            If lblID.Text <> "" Then sReq = " AND FRS_ID<>" & CLng(Val(lblID.Text))
            sReq &= " AND FRS_ACTIF=0"

            If IsDoublon("FRS_Num", "FRS", txtFRS_Num.Text, sReq) Then
                MsgBox("Le numéro fournisseur que vous avez saisi existe déja !")
                txtFRS_Num.Focus()
                Exit Sub
            End If
        End If

        ' Closes with OK only after every check has passed.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
