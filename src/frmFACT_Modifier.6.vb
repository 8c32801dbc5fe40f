Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart
Imports System.Web
Partial Public Class frmFACT_Modifier
	Inherits System.Windows.Forms.Form

#Region "Declaration"
	Public Enum eFact_TypeLigne
		Texte = 0
		Article = 1
		Image = 2
	End Enum
	Public Structure sPied_TVA
		Dim Base_HT As Decimal
		Dim Base_TTC As Decimal
		Dim Taux As Decimal
		Dim Montant As Decimal
	End Structure

#End Region

#Region "Reference"


#End Region

#Region "Corp"
	Private Structure sTabCorp_Colonne
		Dim Libelle As String
		Dim Type As eTabCorp_TypeColonne
		Dim Taille As Decimal
		Dim Col As Integer
	End Structure

	Private Structure sTabCorp_Bouton
		Dim Col As Integer
		Dim Row As Integer
		Dim Position As Integer
		Dim Alignement As eAlignement
	End Structure

	Friend Structure sTabCorp_Ligne
		Dim Type As eFact_TypeLigne
		Dim ART_ID As Long
		Dim ART_Num As String
		Dim ART_Nom As String
		Dim Qte As Decimal
		Dim Unite As String
		Dim PUHT As Decimal
		Dim PUTTC As Decimal
		Dim RemiseHT As Decimal
		Dim RemiseTTC As Decimal
		Dim TxTVA As Decimal
		Dim MontantTVA As Decimal
		Dim MontantHT As Decimal
		Dim MontantTTC As Decimal
		Dim ColPerso As String
		Dim NumLigne As Integer
		Dim TxRemise As Decimal
		Dim Police As Font
		Dim Police_Couleur As Color
		Dim SousTotal As Boolean
	End Structure
#End Region
#Region "Event"

	Private Sub CmdModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Click
		Dim _Libelle As String
		' When the number box is read-only the number is fixed, so "0" is kept and the formatting
		' and duplicate checks below are skipped.
		_Libelle = IIf(Me.txtFACT_Num.ReadOnly, "0", Me.txtFACT_Num.TextSQL)
		If Me.txtFACT_Num.ReadOnly Then
		Else
			_Libelle = FormatCompoLibelle(_Libelle, IIf(Me.OptTypeAvoir.Checked, CompoDocument.Avoir, CompoDocument.Facture), Me.cldFACT_Date.Value)
			If _Libelle = "" Then
				MsgBox("Vous devez saisir un numéro de facture !")
				Me.txtFACT_Num.Focus()
				Exit Sub
			End If


			If IsDoublon("FACT_NUM", "FACT", _Libelle, "") Then
				MsgBox("Le numéro de facture " & _Libelle & " existe déja !")
				Me.txtFACT_Num.Focus()
				Exit Sub
			End If

		End If
		If Me.txtFact_Client_Nom.Text = "" Then
			MsgBox("Vous devez saisir le nom du client !")
			Exit Sub
		End If

		Dim i As Integer
		' RemoveItem shifts the rows below it up, so after a removal the scan restarts from row 1
		' instead of going on with a stale index.
		Do
			For i = 1 To Me.TabReference.Rows - 1
				' A reference row with both label and value empty is dropped. A row with a value
				' but no label stops the save.
				If Me.TabReference(i, Col_Reference_Libelle) = "" Then
					If Me.TabReference(i, Col_Reference_Valeur) = "" Then
						Me.TabReference.RemoveItem(i)
						GoTo Suivant
					End If
				End If

				If Me.TabReference(i, Me.Col_Reference_Libelle) = "" Then
					MsgBox("Vous devez saisir tous les libellés des références !")
					Me.TabReference.StartEditing(i, Me.Col_Reference_Libelle)
					Exit Sub
				End If
			Next
			Exit Do
Suivant:
		Loop

		' Column 0 holds the label of each HT detail row. Every row must have one before the form
		' closes with OK.
		For i = 1 To Me.TabHT.Rows - 1
			If Me.TabHT(i, 0) = "" Then
				MsgBox("Vous devez saisir tous les libellés du détail HT !")
				Me.TabHT.StartEditing(i, 0)
				Exit Sub
			End If
		Next
		For i = 1 To Me.TabTTC.Rows - 1
			If Me.TabTTC(i, 0) = "" Then
				MsgBox("Vous devez saisir tous les libellés du détail TTC !")
				Me.TabTTC.StartEditing(i, 0)
				Exit Sub
			End If
		Next

		Me.DialogResult = Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub
	Private Sub CmdModifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Load
	End Sub


	Private Sub cmdFact_Client_Modifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFact_Client_Modifier.Load


	End Sub
	Private Sub cmdAjouter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAjouter.Load
	End Sub
	Private Sub cmdAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAjouter.Click
		Dim _Libelle As String
		' Same checks as CmdModifier_Click: number, uniqueness, client name, references, then HT
		' and TTC labels.
		_Libelle = IIf(Me.txtFACT_Num.ReadOnly, "0", Me.txtFACT_Num.TextSQL)
		If Me.txtFACT_Num.ReadOnly Then
		Else
			_Libelle = FormatCompoLibelle(_Libelle, IIf(Me.OptTypeAvoir.Checked, CompoDocument.Avoir, CompoDocument.Facture), Me.cldFACT_Date.Value)
			If _Libelle = "" Then
				MsgBox("Vous devez saisir un numéro de facture !")
				Me.txtFACT_Num.Focus()
				Exit Sub
			End If

			If IsDoublon("FACT_NUM", "FACT", _Libelle, "") Then
				MsgBox("Le numéro de facture " & _Libelle & " existe déja !")
				Me.txtFACT_Num.Focus()
				Exit Sub
			End If
		End If
		If Me.txtFact_Client_Nom.Text = "" Then
			MsgBox("Vous devez saisir le nom du client !")
			Exit Sub
		End If

		Dim i As Integer
		Do
			For i = 1 To Me.TabReference.Rows - 1
				If Me.TabReference(i, Col_Reference_Libelle) = "" Then
					If Me.TabReference(i, Col_Reference_Valeur) = "" Then
						Me.TabReference.RemoveItem(i)
						GoTo Suivant
					End If
				End If

				If Me.TabReference(i, Me.Col_Reference_Libelle) = "" Then
					MsgBox("Vous devez saisir tous les libellés des références !")
					Me.TabReference.StartEditing(i, Me.Col_Reference_Libelle)
					Exit Sub
				End If
			Next
			Exit Do
Suivant:
		Loop


		For i = 1 To Me.TabHT.Rows - 1
			If Me.TabHT(i, 0) = "" Then
				MsgBox("Vous devez saisir tous les libellés du détail HT !")
				Me.TabHT.StartEditing(i, 0)
				Exit Sub
			End If
		Next
		For i = 1 To Me.TabTTC.Rows - 1
			If Me.TabTTC(i, 0) = "" Then
				MsgBox("Vous devez saisir tous les libellés du détail TTC !")
				Me.TabTTC.StartEditing(i, 0)
				Exit Sub
			End If
		Next

		Me.DialogResult = Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub


	''' <summary>
	''' Lignes is indexed by grid row. Row 1 cannot move up, and the last grid row never takes part
	''' in a swap.
	''' </summary>
	Private Sub cmdCorp_Monter_Click(ByVal sender As System.Object) Handles cmdCorp_Monter.Click
		If Me.TabCorp.Row < 2 Then Exit Sub
		If Me.TabCorp.Row = Me.TabCorp.Rows - 1 Then Exit Sub

		Dim _s1, _s2 As sTabCorp_Ligne
		_s1 = Lignes(Me.TabCorp.Row)
		_s2 = Lignes(Me.TabCorp.Row - 1)

		' The two entries swap places, and their NumLigne values are adjusted by one each so they
		' follow the new order.
		_s1.NumLigne -= 1
		_s2.NumLigne += 1

		Lignes(Me.TabCorp.Row - 1) = _s1
		Lignes(Me.TabCorp.Row) = _s2
		TabCorp_AfficherLigne(Me.TabCorp.Row, False, True)
		TabCorp_AfficherLigne(Me.TabCorp.Row - 1, True, True)

		Me.TabCorp.Row = Me.TabCorp.Row - 1
	End Sub
	Private Sub cmdCorp_Descendre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCorp_Descendre.Load

	End Sub
	Private Sub cmdCorp_Descendre_Click(ByVal sender As System.Object) Handles cmdCorp_Descendre.Click
		If Me.TabCorp.Row < 1 Then Exit Sub
		If Me.TabCorp.Row = Me.TabCorp.Rows - 1 Then Exit Sub
		' Stops the move when the row below is the last grid row. That row never takes part in a
		' swap.
		If Me.TabCorp.Row + 2 >= Me.TabCorp.Rows Then Exit Sub

		Dim _s1, _s2 As sTabCorp_Ligne
		_s1 = Lignes(Me.TabCorp.Row)
		_s2 = Lignes(Me.TabCorp.Row + 1)

		_s1.NumLigne += 1
		_s2.NumLigne -= 1

		Lignes(Me.TabCorp.Row + 1) = _s1
		Lignes(Me.TabCorp.Row) = _s2
		TabCorp_AfficherLigne(Me.TabCorp.Row, False, True)
		TabCorp_AfficherLigne(Me.TabCorp.Row + 1, True, True)

		Me.TabCorp.Row = Me.TabCorp.Row + 1
	End Sub

	''' <summary>
	''' Picks the first column found in this order: PuHT, then PuTTC, then MontantHT, then
	''' MontantTTC. ColPuHT is the 1-based position in TabCorp_Structure and is used directly as the
	''' grid column.
	''' </summary>
	Private Sub cmdCoeff_Click(ByVal sender As System.Object) Handles cmdCoeff.Click
		Dim i, j As Integer
		Dim ColPuHT As Integer = -1
		For i = 1 To Me.TabCorp_Structure.Count
			If CType(Me.TabCorp_Structure(i), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.PuHT Then
				ColPuHT = i
				Exit For
			End If
		Next
		If ColPuHT = -1 Then
			For i = 1 To Me.TabCorp_Structure.Count
				If CType(Me.TabCorp_Structure(i), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.PuTTC Then
					ColPuHT = i
					Exit For
				End If
			Next

		End If
		If ColPuHT = -1 Then
			For i = 1 To Me.TabCorp_Structure.Count
				If CType(Me.TabCorp_Structure(i), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.MontantHT Then
					ColPuHT = i
					Exit For
				End If
			Next

		End If
		If ColPuHT = -1 Then
			For i = 1 To Me.TabCorp_Structure.Count
				If CType(Me.TabCorp_Structure(i), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.MontantTTC Then
					ColPuHT = i
					Exit For
				End If
			Next

		End If
		If ColPuHT = -1 Then
			MsgBox("Vous n'avez pas fait une mise en page vous permettant de coefficenter votre corp !")
			Exit Sub
		End If
		Dim _Coeff As Decimal = 0
		Dim _Coeff_Form As New frmFact_Coeff

		If _Coeff_Form.ShowDialog = Windows.Forms.DialogResult.OK Then
			_Coeff = FaireNombre(_Coeff_Form.txtCoefficient.Text)
		Else
			Exit Sub
		End If
		' A cancelled dialog or a zero coefficient leaves the grid untouched.
		If _Coeff = 0 Then Exit Sub

		_Coeff_Form.Dispose()
		_Coeff_Form = Nothing
		' Moves the selection to the header cell before the data cells are rewritten.
		Me.TabCorp.Row = 0
		Me.TabCorp.Col = 0
		Me.TabCorp.BeginInit()
		Dim _PuHT As Decimal
		Cursor = Cursors.WaitCursor
		For i = 1 To Me.TabCorp.Rows - 1
			_PuHT = FaireNombre(Me.TabCorp(i, ColPuHT))
			' The coefficient is a percentage added to the value. For example, 100 with 10 gives
			' 110, and 100 with -10 gives 90.
			Me.TabCorp(i, ColPuHT) = FormatNombre(_PuHT + (_PuHT * _Coeff) / 100)

			' Each changed cell is refreshed on its own. The footer is recalculated once, after
			' the loop.
			TabCorp_AfterEdit_Raffraichir(i, ColPuHT, False)

		Next
		Me.TabCorp.EndInit()
		Me.TabCorp.AutoSizeRows()
		Pied_Calculer()
		Cursor = Cursors.Default
	End Sub

	Private Sub cmdforcage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdforcage.Load
	End Sub
	Private Sub cmdforcage_Click(ByVal sender As System.Object) Handles cmdforcage.Click
		If Me.TabCorp.Row < 1 Then Exit Sub
		' The row is saved before the selection moves to the header, because Lignes is written
		' back by this index.
		Dim _Row As Integer = Me.TabCorp.Row
		Dim _Forcage As New frmFact_Forcer
		Me.TabCorp.Row = 0
		_Forcage.txtMontantHT.Text = FormatNombre(Lignes(_Row).MontantHT)
		_Forcage.txtMontantTTC.Text = FormatNombre(Lignes(_Row).MontantTTC)
		_Forcage.txtPuHT.Text = FormatNombre(Lignes(_Row).PUHT)
		_Forcage.txtPuTTC.Text = FormatNombre(Lignes(_Row).PUTTC)
		_Forcage.txtRemiseHT.Text = FormatNombre(Lignes(_Row).RemiseHT)
		_Forcage.txtRemiseTTC.Text = FormatNombre(Lignes(_Row).RemiseTTC)

		' The typed amounts are stored as entered, only on OK. Nothing is recalculated from the
		' other fields before the line is redisplayed.
		If _Forcage.ShowDialog() = Windows.Forms.DialogResult.OK Then
			Lignes(_Row).MontantHT = FaireNombre(_Forcage.txtMontantHT.Text)
			Lignes(_Row).MontantTTC = FaireNombre(_Forcage.txtMontantTTC.Text)
			Lignes(_Row).PUHT = FaireNombre(_Forcage.txtPuHT.Text)
			Lignes(_Row).PUTTC = FaireNombre(_Forcage.txtPuTTC.Text)
			Lignes(_Row).RemiseHT = FaireNombre(_Forcage.txtRemiseHT.Text)
			Lignes(_Row).RemiseTTC = FaireNombre(_Forcage.txtRemiseTTC.Text)
			TabCorp_AfficherLigne(_Row, True, True)
		End If
		_Forcage.Dispose()
		_Forcage = Nothing
	End Sub
#End Region


	Private Sub txtFACT_Libelle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFACT_Libelle.TextChanged

	End Sub

	Private Sub cmdPROJET_TYPE_ID_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdPROJET_TYPE_ID.LinkClicked
		Dim _s As sProjet_Type

		' The Tag holds the current type ID. It is passed in as the current choice, and it is
		' replaced only when the selection is confirmed with OK.
		_s = PROJET_TYPE_Selectionner(Me.cmdPROJET_TYPE_ID.Tag, False, True)

		If _s.Result = Windows.Forms.DialogResult.OK Then
			Me.cmdPROJET_TYPE_ID.Tag = _s.PROJET_TYPE_ID
			Me.cmdPROJET_TYPE_ID.Text = _s.PROJET_TYPE_Nom
			Reference_Refresh()
		End If
	End Sub

	Private Sub frmFACT_Modifier_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
		Dim _Pourcentage As Integer = 0
		Dim _Largeur As New Integer
		' Taille is a percentage of the grid width minus the vertical scrollbar. For example, a
		' width of 1000 with a 17-pixel bar leaves 983, and Taille 25 gives Int(245.75) = 245.
		_Largeur = Me.TabCorp.ScrollableRectangle.Width - SystemInformation.VerticalScrollBarWidth
		Dim _TabCorp_Colonne As sTabCorp_Colonne
		For _Pourcentage = 1 To Me.TabCorp_Structure.Count
			_TabCorp_Colonne = Me.TabCorp_Structure.Item(_Pourcentage)

			' Int truncates each width, so the columns can add up to a few pixels less than the
			' available width.
			Me.TabCorp.ColWidth(_TabCorp_Colonne.Col) = Int(_Largeur * _TabCorp_Colonne.Taille / 100)

		Next

	End Sub
End Class
