''' <summary>
''' Edits one client record: header fields, a grid of contacts, and combos for client type and
''' payment method. The contact grid is driven by add, modify and delete buttons; typed text is
''' autocompleted from Collection_Fonction, and cells are capped at 50 characters. On load, a new
''' client (ID label empty or "0") gets its number prefix from config, optionally locked for
''' auto-numbering, and its two combos filled. The shared save handler checks the number, the name
''' and every contact name, checks for a duplicate number when the field is editable, then closes
''' with DialogResult OK; Cancel closes with DialogResult Cancel.
''' </summary>
Public Class frmClient_Modifier
#Region "-> GRID"
    ' -> AJOUTER UNE LIGNE DANS LA TABLE DES CONTACT
    Private Sub cmdCaract_Ajouter_Click(ByVal sender As System.Object) Handles cmdCaract_Ajouter.Click
        ' Data rows start at 1, so after growing Rows the new row's index is Rows - 1. Both cells
        ' are cleared and column 1 opened for editing so the contact name can be typed at once.
        TabClient_Contact.Rows = TabClient_Contact.Rows + 1
        TabClient_Contact.Item(TabClient_Contact.Rows - 1, 0) = ""
        TabClient_Contact.Item(TabClient_Contact.Rows - 1, 1) = ""
        TabClient_Contact.Row = TabClient_Contact.Rows - 1
        TabClient_Contact.Col = 1
        TabClient_Contact.EditCell()
    End Sub
    ' -> MODIFIER LE CARACTERISTIQUE SELECTIONNEE DANS LA TABLE
    Private Sub cmdCaract_Modifier_Click(ByVal sender As System.Object) Handles cmdCaract_Modifier.Click
        ' Row 0 is never treated as a contact row (the save check also starts at 1), so nothing is
        ' edited while Row is 0 or -1.
        If TabClient_Contact.Row < 1 Then
            Exit Sub
        End If
        TabClient_Contact.Col = 1
        TabClient_Contact.EditCell()
    End Sub
    ' -> SUPPRIMER LA CARACTERISTIQUE SELECTIONNEE DANS LA TABLE
    Private Sub cmdCaract_Supprimer_Click(ByVal sender As System.Object) Handles cmdCaract_Supprimer.Click
        ' Same guard as for editing; the user must then answer Yes, because No aborts before
        ' anything is removed.
        If TabClient_Contact.Row < 1 Then
            Exit Sub
        End If
        If (MsgBox("Etes-vous sûr de vouloir supprimer ce contact ?", MsgBoxStyle.YesNo)) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Selects the whole row, from column 0 to the last column, before RemoveItem deletes the
        ' row at the captured Row index.
        TabClient_Contact.Col = 0
        TabClient_Contact.ColSel = TabClient_Contact.Cols - 1
        Dim mIntRow As Integer
        mIntRow = TabClient_Contact.Row
        TabClient_Contact.RemoveItem(mIntRow)
    End Sub
    Private Sub TabClient_Contact_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabClient_Contact.AfterEdit
        ' Keeps only the first 50 characters. For example, a 60-character entry is cut back to
        ' characters 1 to 50, since Mid is 1-based.
        If Len(TabClient_Contact.Item(e.Row, e.Col)) > 50 Then
            TabClient_Contact.Item(e.Row, e.Col) = Mid(TabClient_Contact.Item(e.Row, e.Col), 1, 50)
        End If
    End Sub
    Private Sub TabClient_Contact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabClient_Contact.Click

    End Sub
    Private Sub TabClient_Contact_KeyUpEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles TabClient_Contact.KeyUpEdit
        ' Navigation, editing and modifier keys return early, so autocomplete only runs after a
        ' character key. Otherwise Backspace would re-append the suggestion it had just removed.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then
            Exit Sub
        End If
        If e.KeyCode = Keys.Shift Then
            Exit Sub
        End If
        If e.KeyCode = Keys.Capital Then
            Exit Sub
        End If
        If e.KeyCode = Keys.Left Then
            Exit Sub
        End If
        If e.KeyCode = Keys.Right Then
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Then
            Exit Sub
        End If
        If e.KeyCode = Keys.Down Then
            Exit Sub
        End If
        If e.KeyCode = Keys.ControlKey Then
            Exit Sub
        End If
        If e.KeyCode = Keys.ShiftKey Then
            Exit Sub
        End If
        If e.KeyCode = Keys.Tab Then
            Exit Sub
        End If
        Dim mIntResultat As Integer
        Dim mIntDebut As Integer = 0
        Dim mLng As Integer = 0
        ' The collection is 1-based and the first item matching the typed text, ignoring case,
        ' wins. Typing "dir" against "Directeur" gives mIntDebut 3 and EditText "directeur", with
        ' 6 characters selected from position 3, so the next keystroke overwrites the suggestion.
        ' Empty text matches the first item.
        For mIntResultat = 1 To Collection_Fonction.Count
            If UCase(Collection_Fonction.Item(mIntResultat)).StartsWith(UCase(TabClient_Contact.EditText)) Then
                mIntDebut = Len(TabClient_Contact.EditText)
                TabClient_Contact.EditText += CStr(Collection_Fonction.Item(mIntResultat)).Substring(mIntDebut)
                TabClient_Contact.EditSelStart = mIntDebut
                TabClient_Contact.EditSelLength = Len(Collection_Fonction.Item(mIntResultat)) - mIntDebut
                Exit For
            End If
        Next
    End Sub
#End Region
#Region "-> CONTROL"
    Private Sub cmdClient_Web_Click(ByVal sender As System.Object) Handles cmdClient_Web.Click
        ' Any error from Process.Start, such as an empty or invalid address, is silently ignored.
        On Error Resume Next
        Process.Start(txtClient_Web.Text)
    End Sub
    Private Sub cmdClient_Mail_Click(ByVal sender As System.Object) Handles cmdClient_Mail.Click
        On Error Resume Next
        ' The "mailto:" prefix makes the shell open the default mail handler with the typed
        ' address.
        Process.Start("mailto:" & txtClient_Mail.Text)
    End Sub
    Private Sub txtCLIENT_CP_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCLIENT_CP.KeyUp
        ' Postal code and city both complete from Collection_CP, matched on Item_ID here and on
        ' Item_Libelle for the city.
        PreSaisie(Me.txtCLIENT_CP, Collection_CP, eCollectionType.Item_ID, e)
    End Sub
    Private Sub txtCLIENT_Ville_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCLIENT_Ville.KeyUp
        PreSaisie(Me.txtCLIENT_Ville, Collection_CP, eCollectionType.Item_Libelle, e)
    End Sub
    Private Sub txtCLIENT_CP_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCLIENT_CP.LostFocus
        ' When the postal code field loses focus, GetVilleFromCP fills the city from it.
        GetVilleFromCP(txtCLIENT_CP, txtCLIENT_Ville)
    End Sub
#End Region
#Region "->FORM"
    Private Sub frmClient_Modifier_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AllarexGroupBox1.SendToBack()
        Me.AllarexGroupBox3.SendToBack()
        ' Prefix setup and combo loading happen only in this branch, for a new client.
        If (Me.lblID.Text = "0") Or (Me.lblID.Text = "") Then
            'Numérotation automatique des clients 
            '------------------------------------
            Dim mStrPrefixe As String = GetConfigValeur("CONFIG_COMPO_PREFIXE_CLT")
            ' With auto-numbering set to "1", "#NUMAUTO#" is appended to the prefix (for example
            ' "C" becomes "C#NUMAUTO#"). The field is also locked, and that lock later skips the
            ' duplicate check on save.
            If GetConfigValeur("CONFIG_COMPO_NUMAUTO_CLIENT") = "1" Then
                mStrPrefixe &= "#NUMAUTO#"
                txtCLIENT_Num.ReadOnly = True
                txtCLIENT_Num.TabStop = False
                txtCLIENT_Num.Focus()
            End If
            txtCLIENT_Num.Text = mStrPrefixe
            '--------------------------------
            Dim mClient_Type As New clsClient_Type()
            ' The filled combo keeps its items after the helper instance is released.
            mClient_Type.ChargeCombo(Me.CmbClient_Type, -1, False, False)
            mClient_Type = Nothing
            Dim mmReglement As New clsmReglement
            mmReglement.ChargeCombo(Me.CmbmReglement, -1)
            mmReglement = Nothing
        End If
    End Sub
    Private Sub txtCLIENT_Remise_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCLIENT_Remise.LostFocus
        ' Keeps the discount between -100 and 0. For example, "150" and "-120" reset to 0, and
        ' "15" becomes "-15".
        If FaireNombre(txtCLIENT_Remise.Text) > 100 Then
            txtCLIENT_Remise.Text = FormatNombre(0D)
        End If
        If FormatNombre(txtCLIENT_Remise.Text, False, True) < -100 Then
            txtCLIENT_Remise.Text = FormatNombre(0D)
        End If
        If FormatNombre(txtCLIENT_Remise.Text, False, True) > 0 Then
            txtCLIENT_Remise.Text = FormatNombre(FormatNombre(txtCLIENT_Remise.Text, False, True) * -1, False, True)
        End If
    End Sub
    Private Sub cmdmReglement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdmReglement.Load
    End Sub
    Private Sub cmdmReglement_Click(ByVal sender As System.Object) Handles cmdmReglement.Click
        Dim mmReglement As New clsmReglement
        If mmReglement.Ajouter = True Then
            ' Items.Add returns the new item's index, so the payment method just created becomes
            ' the selection.
            Me.CmbmReglement.SelectedIndex = Me.CmbmReglement.Items.Add(New ClsItem(mmReglement.mREGLEMENT.mREGLEMENT_ID, mmReglement.mREGLEMENT.mREGLEMENT_Libelle))
        End If
        mmReglement = Nothing
    End Sub
    Private Sub cmdClient_Type_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClient_Type.Load
    End Sub
    Private Sub cmdClient_Type_Click(ByVal sender As System.Object) Handles cmdClient_Type.Click
        Dim mClient_Type As New clsClient_Type
        ' The combo is reloaded only when Afficher returns True.
        If mClient_Type.Afficher = True Then
            mClient_Type.ChargeCombo(Me.CmbClient_Type, -1, False, False)
        End If
        mClient_Type = Nothing
    End Sub
    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Handles both the modify and add buttons; each failed check focuses the faulty field and
    ''' keeps the form open.
    ''' </summary>
    Private Sub cmdModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModifier.Click, CmdAjouter.Click
        If Me.txtCLIENT_Num.Text = "" Then
            MsgBox("Vous devez saisir le numéro du client !")
            Me.txtCLIENT_Num.Focus()
        ElseIf Me.txtCLIENT_Nom.Text = "" Then
            MsgBox("Vous devez saisir le nom du client !")
            Me.txtCLIENT_Nom.Focus()
        Else
            Dim mIntRow As Integer
            ' Every contact row from 1 upward needs a non-empty column 1. The first empty one is
            ' opened for editing and the save stops there.
            For mIntRow = 1 To Me.TabClient_Contact.Rows - 1
                If Me.TabClient_Contact.Item(mIntRow, 1) = "" Then
                    MsgBox("Vous devez saisir le nom de chaque contact !")
                    Me.TabClient_Contact.Row = mIntRow
                    Me.TabClient_Contact.Col = 1
                    TabClient_Contact.EditCell()
                    Exit Sub
                End If
            Next
            'On GENERE le num client
            '-----------------------
            If txtCLIENT_Num.ReadOnly = False Then
                Dim mStrQuery As String = ""
                If (Me.lblID.Text <> "") Then
                    mStrQuery = " AND CLIENT_ID<>" & Me.lblID.Text
                End If
                mStrQuery &= " AND CLIENT_Actif=0"
                If IsDoublon("CLIENT_Num", "CLIENT", Me.txtCLIENT_Num.Text, mStrQuery) Then
                    MsgBox("Le numéro client que vous avez saisi existe déja !")
                    Me.txtCLIENT_Num.Focus()
                    Exit Sub
                End If
            End If
            ' OK is only reached after every check has passed.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
#End Region

End Class
