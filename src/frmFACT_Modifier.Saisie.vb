' Edits one invoice or credit note (Avoir) in a form split into a header panel and a body panel,
' and checks it before the form closes with OK. The body grid TabCorp takes its columns from
' TabCorp_Structure, and each grid row i is backed by the Lignes(i) entry, which holds the
' amounts. Actions that change a line write to Lignes first, then call TabCorp_AfficherLigne to
' redraw the row and, when asked, Pied_Calculer to redo the totals. Init must run before the grid
' is used: Lignes stays Nothing until it does, and the VAT option handler checks for that.
' References in TabReference are recalculated from the number, date, client and project type each
' time one of these changes.
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart
Imports System.Web
Partial Public Class frmFACT_Modifier
	Inherits System.Windows.Forms.Form

#Region "Declaration"
	''' <summary>
	''' Kind of a body line. An Image line keeps the picture's file name in ART_Nom, and
	''' TabCorp_AfficherLigne shows the picture in place of the text.
	''' </summary>
	Public Enum eFact_TypeLigne
		Texte = 0
		Article = 1
		Image = 2
	End Enum
	''' <summary>
	''' Totals for a single VAT rate: the base before tax, the base after tax, the rate and the tax
	''' amount.
	''' </summary>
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
	''' <summary>
	''' Describes one body column as read from defENTETE, in ORDRE order.
	''' </summary>
	Private Structure sTabCorp_Colonne
		Dim Libelle As String
		Dim Type As eTabCorp_TypeColonne
		''' <summary>
		''' Width as a percentage of the grid's usable width; frmFACT_Modifier_SizeChanged turns it
		''' into pixels.
		''' </summary>
		Dim Taille As Decimal
		''' <summary>
		''' Grid column index, starting at 1, equal to the item's position in TabCorp_Structure.
		''' </summary>
		Dim Col As Integer
	End Structure

	''' <summary>
	''' Stored in the Tag of the article button label, so the click handler knows which grid row the
	''' button belongs to.
	''' </summary>
	Private Structure sTabCorp_Bouton
		Dim Col As Integer
		Dim Row As Integer
		Dim Position As Integer
		Dim Alignement As eAlignement
	End Structure

	''' <summary>
	''' Data behind one body row, kept in Lignes at the same index as the TabCorp row.
	''' </summary>
	Friend Structure sTabCorp_Ligne
		Dim Type As eFact_TypeLigne
		Dim ART_ID As Long
		''' <summary>
		''' ART_Num is the article reference. When it is typed on a line with no ART_ID,
		''' TabCorp_AfterEdit searches ART for it.
		''' </summary>
		Dim ART_Num As String
		Dim ART_Nom As String
		Dim Qte As Decimal
		Dim Unite As String
		Dim PUHT As Decimal
		Dim PUTTC As Decimal
		''' <summary>
		''' The discounts can be stored with a sign, but TabCorp_AfficherLigne shows their absolute
		''' value.
		''' </summary>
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

	''' <summary>
	''' Checks the form and closes it with OK only if every check passes. On the first failure it
	''' shows a message, moves the focus or starts editing the faulty cell, and stops.
	''' </summary>
	Private Sub CmdModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Click
		Dim _Libelle As String
		' With automatic numbering the box is read-only and holds a placeholder, so "0" is used
		' and neither the emptiness check nor the duplicate check runs.
		_Libelle = IIf(Me.txtFACT_Num.ReadOnly, "0", Me.txtFACT_Num.TextSQL)
		If Me.txtFACT_Num.ReadOnly Then
		Else
			' Builds the full number from the typed text, using the credit-note or invoice layout
			' chosen by OptTypeAvoir and the document date.
			_Libelle = FormatCompoLibelle(_Libelle, IIf(Me.OptTypeAvoir.Checked, CompoDocument.Avoir, CompoDocument.Facture), Me.cldFACT_Date.Value)
			If _Libelle = "" Then
				MsgBox("Vous devez saisir un numéro de facture !")
				Me.txtFACT_Num.Focus()
				Exit Sub
			End If


			' Looks for the composed number in FACT_NUM of table FACT. A number that already
			' exists is refused.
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
		' RemoveItem shifts the rows below it and lowers Rows, so after each removal the scan
		' starts again from row 1. Example: rows 1 to 3 where row 2 is empty in both cells; row 2
		' is removed and the scan restarts over rows 1 to 2.
		Do
			For i = 1 To Me.TabReference.Rows - 1
				If Me.TabReference(i, Col_Reference_Libelle) = "" Then
					If Me.TabReference(i, Col_Reference_Valeur) = "" Then
						' A reference with neither a label nor a value is dropped without a
						' message.
						Me.TabReference.RemoveItem(i)
						GoTo Suivant
					End If
				End If

				' At this point a row with no label must have a value, and that is refused.
				If Me.TabReference(i, Me.Col_Reference_Libelle) = "" Then
					MsgBox("Vous devez saisir tous les libellés des références !")
					Me.TabReference.StartEditing(i, Me.Col_Reference_Libelle)
					Exit Sub
				End If
			Next
			Exit Do
Suivant:
		Loop

		' Column 0 holds the label of each HT detail row. Row 1 is "Remise", set by Init.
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

		' The caller reads the data from the form after the OK result.
		Me.DialogResult = Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub
	Private Sub CmdModifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Load
	End Sub


	Private Sub cmdFact_Client_Modifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFact_Client_Modifier.Load


	End Sub
	Private Sub cmdAjouter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAjouter.Load
	End Sub
	''' <summary>
	''' Runs the same checks as CmdModifier_Click, in the same order, and closes with OK when they
	''' all pass.
	''' </summary>
	Private Sub cmdAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAjouter.Click
		Dim _Libelle As String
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
						' Restarts the reference scan after a removal, as in CmdModifier_Click.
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
	''' Swaps the selected line with the one above it, in Lignes and in the grid, and keeps the
	''' selection on the moved line.
	''' </summary>
	Private Sub cmdCorp_Monter_Click(ByVal sender As System.Object) Handles cmdCorp_Monter.Click
		' Row 0 is the header and row 1 has nothing above it, so both are left in place.
		If Me.TabCorp.Row < 2 Then Exit Sub
		' The last grid row is the empty entry line and never moves.
		If Me.TabCorp.Row = Me.TabCorp.Rows - 1 Then Exit Sub

		Dim _s1, _s2 As sTabCorp_Ligne
		_s1 = Lignes(Me.TabCorp.Row)
		_s2 = Lignes(Me.TabCorp.Row - 1)

		' Line numbers follow the positions, so the two lines trade their NumLigne values.
		_s1.NumLigne -= 1
		_s2.NumLigne += 1

		Lignes(Me.TabCorp.Row - 1) = _s1
		Lignes(Me.TabCorp.Row) = _s2
		' The first redraw skips the totals and the second one does them, so the footer is
		' calculated once.
		TabCorp_AfficherLigne(Me.TabCorp.Row, False, True)
		TabCorp_AfficherLigne(Me.TabCorp.Row - 1, True, True)

		Me.TabCorp.Row = Me.TabCorp.Row - 1
	End Sub
	Private Sub cmdCorp_Descendre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCorp_Descendre.Load

	End Sub
	''' <summary>
	''' Swaps the selected line with the one below it, keeping the empty last row at the bottom.
	''' </summary>
	Private Sub cmdCorp_Descendre_Click(ByVal sender As System.Object) Handles cmdCorp_Descendre.Click
		If Me.TabCorp.Row < 1 Then Exit Sub
		If Me.TabCorp.Row = Me.TabCorp.Rows - 1 Then Exit Sub
		' The line just above the empty row cannot go down. Example: Rows = 5 (header, three
		' lines, empty row 4); Row 3 gives 3 + 2 = 5, so it stops; Row 2 swaps with row 3.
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
	''' Raises or lowers every body line by a percentage asked in frmFact_Coeff.
	''' </summary>
	Private Sub cmdCoeff_Click(ByVal sender As System.Object) Handles cmdCoeff.Click
		Dim i, j As Integer
		Dim ColPuHT As Integer = -1
		' The target column is the first PuHT column. If there is none, the first PuTTC column is
		' used, then MontantHT, then MontantTTC.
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
		' Cancelling the dialog disposes it and changes nothing.
		Dim _Coeff As Decimal = 0
		Dim _Coeff_Form As New frmFact_Coeff

		If _Coeff_Form.ShowDialog = Windows.Forms.DialogResult.OK Then
			_Coeff = FaireNombre(_Coeff_Form.txtCoefficient.Text)
		Else
			_Coeff_Form.Dispose()
			Exit Sub
		End If

		_Coeff_Form.Dispose()
		_Coeff_Form = Nothing
		' A zero coefficient changes nothing, so the update is skipped.
		If _Coeff = 0 Then Exit Sub
		' Moves the cursor to the header cell before the body cells are rewritten.
		Me.TabCorp.Row = 0
		Me.TabCorp.Col = 0
		Me.TabCorp.BeginInit()
		Dim _PuHT As Decimal
		Cursor = Cursors.WaitCursor
		For i = 1 To Me.TabCorp.Rows - 1
			_PuHT = FaireNombre(Me.TabCorp(i, ColPuHT))
			' The coefficient is a percentage of the current value. Example: 100 with 10 gives
			' 110; 100 with -20 gives 80.
			Me.TabCorp(i, ColPuHT) = FormatNombre(_PuHT + (_PuHT * _Coeff) / 100)

			' Recalculates the rest of the line from the changed cell. The totals are held back
			' with False and done once after the loop by Pied_Calculer.
			TabCorp_AfterEdit_Raffraichir(i, ColPuHT, False)

		Next
		Me.TabCorp.EndInit()
		Me.TabCorp.AutoSizeRows()
		Pied_Calculer()
		Cursor = Cursors.Default
	End Sub

	Private Sub cmdforcage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdforcage.Load
	End Sub
	''' <summary>
	''' Lets the user type the amounts, unit prices and discounts of the selected line directly. The
	''' values go into Lignes as entered, without being derived from one another.
	''' </summary>
	Private Sub cmdforcage_Click(ByVal sender As System.Object) Handles cmdforcage.Click
		If Me.TabCorp.Row < 1 Then Exit Sub
		Dim _Row As Integer = Me.TabCorp.Row
		Dim _Forcage As New frmFact_Forcer
		' Moves the cursor to the header row while the dialog is open.
		Me.TabCorp.Row = 0
		_Forcage.txtMontantHT.Text = FormatNombre(Lignes(_Row).MontantHT)
		_Forcage.txtMontantTTC.Text = FormatNombre(Lignes(_Row).MontantTTC)
		_Forcage.txtPuHT.Text = FormatNombre(Lignes(_Row).PUHT)
		_Forcage.txtPuTTC.Text = FormatNombre(Lignes(_Row).PUTTC)
		_Forcage.txtRemiseHT.Text = FormatNombre(Lignes(_Row).RemiseHT)
		_Forcage.txtRemiseTTC.Text = FormatNombre(Lignes(_Row).RemiseTTC)

		If _Forcage.ShowDialog() = Windows.Forms.DialogResult.OK Then
			' Only the OK path writes back. The line is then redrawn and the totals are
			' recalculated.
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

		_s = PROJET_TYPE_Selectionner(Me.cmdPROJET_TYPE_ID.Tag, False, True)

		If _s.Result = Windows.Forms.DialogResult.OK Then
			Me.cmdPROJET_TYPE_ID.Tag = _s.PROJET_TYPE_ID
			Me.cmdPROJET_TYPE_ID.Text = _s.PROJET_TYPE_Nom
			Reference_Refresh()
		End If
	End Sub

	''' <summary>
	''' Resizes each body column to its Taille percentage of the grid width, not counting a vertical
	''' scroll bar.
	''' </summary>
	Private Sub frmFACT_Modifier_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
		Dim _Pourcentage As Integer = 0
		Dim _Largeur As New Integer
		' Example: a scrollable width of 820 with a 17-pixel scroll bar gives 803; a column with
		' Taille 25 gets Int(200.75) = 200.
		_Largeur = Me.TabCorp.ScrollableRectangle.Width - SystemInformation.VerticalScrollBarWidth
		Dim _TabCorp_Colonne As sTabCorp_Colonne
		For _Pourcentage = 1 To Me.TabCorp_Structure.Count
			_TabCorp_Colonne = Me.TabCorp_Structure.Item(_Pourcentage)

			' _Pourcentage serves only as the index into TabCorp_Structure.
			Me.TabCorp.ColWidth(_TabCorp_Colonne.Col) = Int(_Largeur * _TabCorp_Colonne.Taille / 100)

		Next

	End Sub

#Region "INITIALISATION"

	''' <summary>
	''' Prépare une facture vierge : options de calcul, police des lignes, numérotation, textes par
	''' défaut, listes, colonnes du corps (defENTETE) et références (defREFERENCE). Modifier
	''' recharge ensuite les données d'une facture existante par-dessus.
	''' </summary>
	Friend Sub Init()
		Dim DB As New ClsDatabase
		Dim Colonne As sTabCorp_Colonne
		Dim mReglement As New clsmReglement
		Dim Num As String
		Dim Style As FontStyle = FontStyle.Regular
		Dim i As Integer

		' These two flags are read by later calculations. IsDOC_CALC_HT chooses whether an
		' article's HT or TTC price is taken as the base.
		IsDOC_CALC_HT = (GetConfigValeur("DOC_CALC_HT") = "1")
		Arrondi_Nombre = (GetConfigValeur("ARRONDI_NOMBRE") = "1")

		If GetConfigValeur("CONFIG_MP_DEFAUT_FONTBOLD") = "1" Then Style = Style Or FontStyle.Bold
		If GetConfigValeur("CONFIG_MP_DEFAUT_FONTITALIC") = "1" Then Style = Style Or FontStyle.Italic
		Police_Defaut = New Font(GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME"), CSng(FaireNombre(GetConfigValeur("CONFIG_MP_DEFAUT_FONTSIZE"))), Style, GraphicsUnit.Point)
		Police_Defaut_Couleur = GetColorFromBD(GetConfigValeur("CONFIG_MP_DEFAUT_FONTCOLOR"))

		' Numérotation : en automatique le numéro est posé à l'enregistrement à la place de #NUMAUTO#
		Num = GetConfigValeur("CONFIG_COMPO_PREFIXE_FACT")
		' The read-only state set here is what makes the Modifier and Ajouter checks skip the
		' number tests.
		If GetConfigValeur("CONFIG_COMPO_NUMAUTO_FACT") = "1" Then
			Num &= "#NUMAUTO#"
			txtFACT_Num.ReadOnly = True
			txtFACT_Num.TabStop = False
		End If
		txtFACT_Num.Text = Num
		cldFACT_Date.Value = Now

		txtFACT_Libelle.Text = GetConfigValeur("FACT_LIBELLE_DEFAUT")
		txtFACT_Remarque.Text = GetConfigValeur("CONF_DEFAUT_FACTURE_REMARQUE")
		txtFact_Commentaire_Client.Text = GetConfigValeur("CONF_DEFAUT_FACTURE_COMMENTAIRE")
		txtFact_Info_Legal.Text = GetConfigValeur("CONF_DEFAUT_FACTURE_LEGAL")
		chkCLIENT_Save.Checked = (GetConfigValeur("AUTO_SAVE_NEW_CLT") = "1")
		lblTVA.Text = GetConfigValeur("CONF_TAXE_TVA") & " :"

		mReglement.ChargeCombo(cmbFACT_Regl)
		mReglement = Nothing

		' Colonnes du corps : la colonne i de la grille est l'élément i de TabCorp_Structure
		DB.SQL = "SELECT LIBELLE, TYPE, TAILLE FROM defENTETE ORDER BY ORDRE"
		DB.Reader()
		Do While DB.Reader_Next
			Colonne = New sTabCorp_Colonne
			Colonne.Libelle = DB.Read("LIBELLE")
			Colonne.Type = CInt(DB.Read("TYPE"))
			Colonne.Taille = DB.Read("TAILLE")
			' Col is set before Add, so it equals the item's 1-based position and the grid column
			' that shows it.
			Colonne.Col = TabCorp_Structure.Count + 1
			TabCorp_Structure.Add(Colonne)
		Loop
		DB.Reader_Close()

		' Column 0 is outside the structure, so the grid has one more column than there are
		' structure items.
		TabCorp.Cols = TabCorp_Structure.Count + 1
		For i = 1 To TabCorp_Structure.Count
			Colonne = TabCorp_Structure(i)
			TabCorp(0, i) = Colonne.Libelle
			' isColTVA records whether the layout has a VAT-rate column.
			If Colonne.Type = eTabCorp_TypeColonne.TxTVA Then isColTVA = True
			If Colonne.Type = eTabCorp_TypeColonne.Unite Then TabCorp.ColComboList(i) = New clsUnite().ChargeComboFlex
		Next

		' Runs after the columns are built, so any VAT-rate column gets its drop-down list.
		TVA_Init()

		' Une entrée de Lignes par ligne de la grille, ligne vide de fin comprise
		ReDim Lignes(TabCorp.Rows)
		' The indices run from 0 to TabCorp.Rows, one more than the number of grid rows, and every
		' entry starts empty at the default rate set just above by TVA_Init.
		For i = 0 To TabCorp.Rows
			Lignes(i) = LIGNE_Nouvelle(i)
			Lignes(i).TxTVA = TxTVA_Defaut_dec
		Next

		' Références par défaut
		TabReference.Rows = 1
		DB.SQL = "SELECT LIBELLE, TYPE FROM defREFERENCE ORDER BY ORDRE"
		DB.Reader()
		Do While DB.Reader_Next
			' Each defREFERENCE row adds a grid row with its type and label. Reference_Refresh
			' then fills the values that come from the document.
			TabReference.Rows += 1
			TabReference(TabReference.Rows - 1, Col_Reference_Type) = DB.Read("TYPE")
			TabReference(TabReference.Rows - 1, Col_Reference_Libelle) = DB.Read("LIBELLE")
		Loop
		DB.Reader_Close()
		DB.Dispose()
		DB = Nothing
		Reference_Refresh()

		' La première ligne du détail HT est la remise, celle du détail TTC l'acompte, jamais supprimées
		TabHT(1, 0) = "Remise"
		TabTTC(1, 0) = "Acompte"

		Pied_Calculer()

	End Sub

	''' <summary>
	''' Recharge les taux de TVA : liste forcée, liste de la colonne TVA, taux connus du pied et
	''' taux par défaut donné aux nouvelles lignes.
	''' </summary>
	Private Sub TVA_Init()
		Dim TVA As New clsTVA
		Dim i As Integer
		Dim TVA_ID As Integer = -1

		' The rate for ID "-1" becomes the default for new lines and is also kept as display text,
		' for example "20 %".
		TxTVA_Defaut_dec = TVA.GetTaux("-1")
		TxTVA_Defaut_str = FormatNombre(TxTVA_Defaut_dec) & " %"
		PIED_cTVA = TVA.ChargeCollection

		' Keeps the ID of the current selection so that ChargeCombo can select it again after the
		' reload. It is -1 when nothing is selected.
		If Not IsNothing(cmbFACT_TVA.SelectedItem) Then TVA_ID = CType(cmbFACT_TVA.SelectedItem, ClsItem).ID
		TVA.ChargeCombo(cmbFACT_TVA, TVA_ID)

		For i = 1 To TabCorp_Structure.Count
			If CType(TabCorp_Structure(i), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.TxTVA Then
				TabCorp.ColComboList(i) = TVA.ChargeComboFlex
			End If
		Next
		TVA = Nothing
	End Sub

	Private Sub frmFACT_Modifier_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		' Sous Mono une fenêtre AutoSize se mesure sur ses contrôles ancrés et grandit avec la grille :
		' elle garde ici sa taille dessinée.
		Me.AutoSize = False
		' The header panel is shown first, then the handlers are attached.
		Tab_Afficher(0)
		' Les gestionnaires de la grille du corps écrits sans Handles (frmFACT_Modifier.Grille) y sont branchés.
		AddHandler TabCorp.BeforeEdit, AddressOf TabCorp_BeforeEdit
		AddHandler TabCorp.Paint, AddressOf TabCorp_Paint
		AddHandler TabCorp.KeyUpEdit, AddressOf TabCorp_KeyUpEdit
		AddHandler TabCorp.Click, AddressOf TabCorp_Click
		AddHandler TabCorp.DoubleClick, AddressOf TabCorp_DoubleClick
		Tab_Commentaire_Afficher(0)
		' Called once here so the columns get their widths before the first resize.
		frmFACT_Modifier_SizeChanged(sender, e)
	End Sub

#End Region

#Region "ONGLETS"

	''' <summary>
	''' 0 : en-tête, 1 : corps. Les deux panneaux sont superposés.
	''' </summary>
	Private Sub Tab_Afficher(ByVal Index As Integer)
		' Tab_Current records the tab now shown.
		Tab_Current = Index
		Panel_Entete.Visible = (Index = 0)
		Panel_Corp.Visible = (Index = 1)
		If Index = 1 Then Panel_Corp.BringToFront() Else Panel_Entete.BringToFront()
		cmdTab_EnTete.ForeColor = IIf(Index = 0, Color.White, Color.Black)
		cmdTab_corp.ForeColor = IIf(Index = 1, Color.White, Color.Black)
		' Image 0 marks the active tab and image 1 the others. This is done only when both images
		' exist.
		If ImageList.Images.Count > 1 Then
			cmdTab_EnTete.BackgroundImage = ImageList.Images(IIf(Index = 0, 0, 1))
			cmdTab_corp.BackgroundImage = ImageList.Images(IIf(Index = 1, 0, 1))
		End If
	End Sub

	''' <summary>
	''' 0 : commentaire client, 1 : commentaire perso, 2 : infos légales. Les trois zones sont
	''' superposées.
	''' </summary>
	Private Sub Tab_Commentaire_Afficher(ByVal Index As Integer)
		Tab_Commentaire_Current = Index
		txtFact_Commentaire_Client.Visible = (Index = 0)
		txtFact_Commentaire_Perso.Visible = (Index = 1)
		txtFact_Info_Legal.Visible = (Index = 2)
		cmdTab_Commentaire_Client.ForeColor = IIf(Index = 0, Color.White, Color.Black)
		cmdTab_Commentaire_Perso.ForeColor = IIf(Index = 1, Color.White, Color.Black)
		cmdTab_Info_Legal.ForeColor = IIf(Index = 2, Color.White, Color.Black)
		If ImageList_Small.Images.Count > 1 Then
			cmdTab_Commentaire_Client.BackgroundImage = ImageList_Small.Images(IIf(Index = 0, 0, 1))
			cmdTab_Commentaire_Perso.BackgroundImage = ImageList_Small.Images(IIf(Index = 1, 0, 1))
			cmdTab_Info_Legal.BackgroundImage = ImageList_Small.Images(IIf(Index = 2, 0, 1))
		End If
	End Sub

	Private Sub cmdTab_EnTete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTab_EnTete.Click
		Tab_Afficher(0)
	End Sub

	Private Sub cmdTab_corp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTab_corp.Click
		Tab_Afficher(1)
	End Sub

	Private Sub cmdTab_Commentaire_Client_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTab_Commentaire_Client.Click
		Tab_Commentaire_Afficher(0)
	End Sub

	Private Sub cmdTab_Commentaire_Perso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTab_Commentaire_Perso.Click
		Tab_Commentaire_Afficher(1)
	End Sub

	Private Sub cmdTab_Info_Legal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTab_Info_Legal.Click
		Tab_Commentaire_Afficher(2)
	End Sub

#End Region

#Region "CLIENT ET EN-TETE"

	''' <summary>
	''' Recopie le client CLIENT_ID dans l'en-tête : nom, adresse, numéro, TVA intra, mode de
	''' règlement et remise (première ligne du détail HT), puis affiche son commentaire s'il le faut.
	''' </summary>
	Private Sub Client_Afficher(ByVal CLIENT_ID As String)
		Dim Clt As New ClsClient(CLIENT_ID)
		Dim i As Integer

		With Clt.ClientEnCours
			lblCLIENT_ID.Text = .Client_ID
			lblCLIENT_Num.Text = .Client_Num
			lblCLIENT_TVAIntra.Text = .Client_TVAIntra
			txtFact_Client_Nom.Text = .Client_Nom
			txtFact_Client_Adresse.Text = .Client_Adresse & vbCrLf & .Client_CP & " " & .Client_Ville

			' The loop does not stop at a match, so if several items share the ID, the last one
			' stays selected.
			For i = 0 To cmbFACT_Regl.Items.Count - 1
				If CType(cmbFACT_Regl.Items(i), ClsItem).ID = .mREGLEMENT_ID Then cmbFACT_Regl.SelectedIndex = i
			Next

			' Only a non-zero discount is copied into the Remise row. With a zero discount, the
			' value already there stays.
			If .Client_Remise <> 0 Then
				TabHT(1, 1) = FormatNombre(.Client_Remise)
				Pied_Calculer()
			End If

			' The client's comment opens in a modal window before the references are refreshed.
			If .Client_Commentaire_Afficher Then
				Dim Frm As New frmClient_Commentaire_Afficher
				Frm.Init(Clt.ClientEnCours)
				Frm.ShowDialog()
				Frm.Dispose()
			End If
		End With
		Clt = Nothing

		Reference_Refresh()
	End Sub

	Private Sub cmdClient_Selectionner_Click(ByVal sender As Object) Handles cmdClient_Selectionner.Click
		Dim Clt As New ClsClient
		' The current client ID is passed so that the selection can start from it. Nothing changes
		' if the selection is cancelled.
		If Clt.SelectionnerClient(False, lblCLIENT_ID.Text) Then Client_Afficher(Clt.ClientEnCours.Client_ID)
		Clt = Nothing
	End Sub

	Private Sub cmdClient_Ajouter_Click(ByVal sender As Object) Handles cmdClient_Ajouter.Click
		Dim Clt As New ClsClient
		If Clt.Ajouter() Then Client_Afficher(Clt.ClientEnCours.Client_ID)
		Clt = Nothing
	End Sub

	Private Sub cmdFact_Client_Modifier_Click(ByVal sender As Object) Handles cmdFact_Client_Modifier.Click
		Dim Clt As New ClsClient
		' An ID of "0" or an empty ID means no client has been chosen yet.
		If lblCLIENT_ID.Text = "0" Or lblCLIENT_ID.Text = "" Then
			MsgBox("Vous devez d'abord sélectionner un client !")
			Exit Sub
		End If
		If Clt.Modifier(lblCLIENT_ID.Text) Then Client_Afficher(lblCLIENT_ID.Text)
		Clt = Nothing
	End Sub

	Private Sub cmdFACT_MRegl_Click(ByVal sender As Object) Handles cmdFACT_MRegl.Click
		Dim mReglement As New clsmReglement
		mReglement.Ajouter(cmbFACT_Regl)
		mReglement = Nothing
	End Sub

	Private Sub cmdFACT_Tva_Click(ByVal sender As Object) Handles cmdFACT_Tva.Click
		Dim TVA As New clsTVA
		' The rates are reloaded only when the VAT window reports a change.
		If TVA.Afficher() Then TVA_Init()
		TVA = Nothing
	End Sub

	''' <summary>
	''' Forcé : le taux choisi s'applique à toutes les lignes. Par défaut : les nouvelles lignes
	''' reprennent le taux par défaut. Rien n'est fait avant Init.
	''' </summary>
	Private Sub OptTVADefaut_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptTVADefaut.CheckedChanged, OptTVAForcer.CheckedChanged
		' The handler serves both option buttons, so it runs for the one being unchecked and for
		' the one being checked. It reads OptTVAForcer each time, so both runs do the same thing.
		If IsNothing(Lignes) Then Exit Sub
		' Forced: TVA_Forcer applies the chosen rate to the lines. Default: only the default rate
		' for new lines is reloaded, and existing lines keep their rate.
		If OptTVAForcer.Checked Then
			TVA_Forcer()
		Else
			TxTVA_Defaut_dec = New clsTVA().GetTaux("-1")
			TxTVA_Defaut_str = FormatNombre(TxTVA_Defaut_dec) & " %"
		End If
	End Sub

	Private Sub cldFACT_Date_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cldFACT_Date.ValueChanged
		Reference_Refresh()
	End Sub

	Private Sub txtFACT_Num_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFACT_Num.TextChanged
		Reference_Refresh()
	End Sub

#End Region

#Region "REFERENCES"

	''' <summary>
	''' Recalcule la valeur des références tirées du document (numéro, date, client, type de
	''' projet...). Les références texte gardent la valeur saisie.
	''' </summary>
	Private Sub Reference_Refresh()
		Dim i As Integer
		Dim Valeur As String

		For i = 1 To TabReference.Rows - 1
			' Val gives 0 for an empty or non-numeric type cell, so CInt never fails here.
			Select Case CInt(Val(TabReference(i, Col_Reference_Type)))
				Case eCompoReference.Doc_Num
					Valeur = txtFACT_Num.Text
				Case eCompoReference.Doc_Date
					Valeur = FormatDate(cldFACT_Date.Value)
				Case eCompoReference.Clt_Num
					Valeur = lblCLIENT_Num.Text
				Case eCompoReference.TVAIntra
					Valeur = lblCLIENT_TVAIntra.Text
				Case eCompoReference.Doc_Mois
					Valeur = FormatMois(cldFACT_Date.Value)
				Case eCompoReference.Doc_Trimestre
					Valeur = FormatTrimestre(cldFACT_Date.Value)
				Case eCompoReference.Doc_Annee
					Valeur = FormatAnnee(cldFACT_Date.Value)
				Case eCompoReference.Doc_Semestre
					Valeur = FormatSemestreLong(cldFACT_Date.Value)
				Case eCompoReference.Uniquement_Libelle
					Valeur = ""
				Case eCompoReference.Projet_Type
					' A Tag of -1 means no project type has been chosen, which gives an empty
					' value.
					Valeur = IIf(CInt(cmdPROJET_TYPE_ID.Tag) = -1, "", cmdPROJET_TYPE_ID.Text)
				Case Else
					' Any other type, such as a text reference, keeps the value the user typed.
					Continue For
			End Select
			TabReference(i, Col_Reference_Valeur) = Valeur
		Next
	End Sub

	''' <summary>
	''' Le type ne se saisit pas, et la valeur seulement pour une référence texte.
	''' </summary>
	Private Sub TabReference_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabReference.BeforeEdit
		' The type column can never be edited, and the value can be edited only when the reference
		' is of type Texte.
		If e.Col = Col_Reference_Type Then e.Cancel = True
		If e.Col = Col_Reference_Valeur And CInt(Val(TabReference(e.Row, Col_Reference_Type))) <> eCompoReference.Texte Then e.Cancel = True
	End Sub

	Private Sub CmdReferenceAjouter_Click(ByVal sender As Object) Handles CmdReferenceAjouter.Click
		' A reference added by hand is of type Texte, so its value can be typed, and editing
		' starts on its label.
		TabReference.Rows += 1
		TabReference(TabReference.Rows - 1, Col_Reference_Type) = eCompoReference.Texte
		TabReference.Row = TabReference.Rows - 1
		TabReference.StartEditing(TabReference.Rows - 1, Col_Reference_Libelle)
	End Sub

	Private Sub CmdReferenceSupprimer_Click(ByVal sender As Object) Handles CmdReferenceSupprimer.Click
		If TabReference.Row < 1 Then Exit Sub
		If MsgBox("Etes-vous sûr de vouloir supprimer cette référence ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
		TabReference.RemoveItem(TabReference.Row)
	End Sub

	Private Sub cmdReference_Modifier_Click(ByVal sender As Object) Handles cmdReference_Modifier.Click
		If TabReference.Row < 1 Then Exit Sub
		TabReference.StartEditing(TabReference.Row, Col_Reference_Libelle)
	End Sub

	Private Sub CmdReferenceMonter_Click(ByVal sender As Object) Handles CmdReferenceMonter.Click
		' Row 1 is the first reference and cannot move up. Below, the last row cannot move down.
		If TabReference.Row < 2 Then Exit Sub
		Reference_Echanger(TabReference.Row, TabReference.Row - 1)
		TabReference.Row -= 1
	End Sub

	Private Sub CmdReferenceDescendre_Click(ByVal sender As Object) Handles CmdReferenceDescendre.Click
		If TabReference.Row < 1 Or TabReference.Row >= TabReference.Rows - 1 Then Exit Sub
		Reference_Echanger(TabReference.Row, TabReference.Row + 1)
		TabReference.Row += 1
	End Sub

	Private Sub Reference_Echanger(ByVal Ligne1 As Integer, ByVal Ligne2 As Integer)
		Dim Col As Integer
		Dim Tmp As Object
		' Every column is swapped, the hidden type included, so a reference moves as a whole.
		For Col = 0 To TabReference.Cols - 1
			Tmp = TabReference(Ligne1, Col)
			TabReference(Ligne1, Col) = TabReference(Ligne2, Col)
			TabReference(Ligne2, Col) = Tmp
		Next
	End Sub

#End Region

#Region "CORPS"

	''' <summary>
	''' Prépare la ligne Row qui vient d'être ajoutée à la grille : Lignes couvre toute la grille,
	''' la ligne et celles qui suivent (la ligne vide de fin) repartent vierges au taux par défaut,
	''' et la ligne reçoit son bouton de choix d'article.
	''' </summary>
	Friend Sub TABCorp_ApresAjouterLigne(ByVal Row As Integer)
		Dim i As Integer
		' Lignes grows to TabCorp.Rows, with existing entries kept, so it still has one more entry
		' than there are grid rows.
		If UBound(Lignes) < TabCorp.Rows Then ReDim Preserve Lignes(TabCorp.Rows)
		' Every entry from Row to the end starts empty, the trailing spare one included.
		For i = Row To UBound(Lignes)
			Lignes(i) = LIGNE_Nouvelle(i)
			Lignes(i).TxTVA = TxTVA_Defaut_dec
		Next
		TabCorp_Bouton_Ajouter(Row)
	End Sub

	Private Sub TabCorp_AfterAddRow(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabCorp.AfterAddRow
		TABCorp_ApresAjouterLigne(e.Row)
	End Sub

	''' <summary>
	''' Fin de saisie d'une cellule : la ligne est recalculée ; un numéro d'article saisi qui
	''' correspond à un article en fait une ligne article.
	''' </summary>
	Private Sub TabCorp_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabCorp.AfterEdit
		Dim DB As ClsDatabase
		TabCorp_Editing = False
		TabCorp_AfterEdit_Raffraichir(e.Row, e.Col)

		' The article lookup runs only for the article-number column, after the line has been
		' recalculated.
		If CType(TabCorp_Structure(e.Col), sTabCorp_Colonne).Type <> eTabCorp_TypeColonne.ART_Num Then Exit Sub
		' A line already linked to an article, or one with a blank number, is not looked up.
		If Lignes(e.Row).ART_ID <> 0 Or Trim(Lignes(e.Row).ART_Num) = "" Then Exit Sub
		DB = New ClsDatabase
		' The number is passed as a parameter, and only the first matching article is used.
		DB.SQL = "SELECT ART_ID FROM ART WHERE ART_Reference=?"
		DB.Parametre(Lignes(e.Row).ART_Num)
		DB.Reader()
		If DB.Reader_Next Then
			Dim ART_ID As String = DB.Read("ART_ID")
			' The reader is closed before ARTICLE_Inserer runs, and on the no-match path as well,
			' before DB is disposed.
			DB.Reader_Close()
			ARTICLE_Inserer(e.Row, ART_ID)
		Else
			DB.Reader_Close()
		End If
		DB.Dispose()
	End Sub

	''' <summary>
	''' Fait de la ligne Row une ligne de l'article ART_ID, pour une quantité de 1 au prix de
	''' l'article, au taux de l'article (ou au taux forcé).
	''' </summary>
	Private Sub ARTICLE_Inserer(ByVal Row As Integer, ByVal ART_ID As String)
		Dim Art As New clsArt(ART_ID)
		Dim TxTVA As Decimal
		' The article's unit HT price for a quantity of 1.
		Dim PuHT As Decimal = Art.GetPuHT(CLng(ART_ID), 1)

		' With the forced option the default rate is used and the article's own rate is ignored.
		If OptTVAForcer.Checked Then TxTVA = TxTVA_Defaut_dec Else TxTVA = New clsTVA().GetTaux(Art.Art.TVA_ID)

		With Lignes(Row)
			.Type = eFact_TypeLigne.Article
			.ART_ID = CLng(ART_ID)
			.ART_Num = Art.Art.Art_Reference
			.ART_Nom = Art.Art.Art_Libelle
			.Unite = New clsUnite().GetLibelle(Art.Art.Unite_ID)
			.Qte = 1
			.TxTVA = TxTVA
			.TxRemise = 0
			.RemiseHT = 0
			.RemiseTTC = 0
			' HT mode: the TTC price is derived from the HT price. Example: PuHT 100 at 20 % gives
			' MontantHT 100, PUTTC 120 and MontantTTC 120.
			If IsDOC_CALC_HT Then
				.PUHT = PuHT
				.MontantHT = FaireNombre(PuHT)
				.PUTTC = FaireNombre(PuHT * (1 + TxTVA / 100))
				.MontantTTC = FaireNombre(.MontantHT * (1 + TxTVA / 100))
			Else
				.PUTTC = FaireNombre(PuHT * (1 + TxTVA / 100))
				.MontantTTC = .PUTTC
				.MontantHT = FaireNombre(.MontantTTC / (1 + TxTVA / 100))
				.PUHT = .MontantHT
			End If
			' The tax is the difference, so HT plus VAT always equals TTC on the line.
			.MontantTVA = .MontantTTC - .MontantHT
		End With
		Art = Nothing

		TabCorp_AfficherLigne(Row, True, True)
	End Sub

	''' <summary>
	''' Bouton dans la cellule du numéro d'article (à défaut de la désignation) de la ligne Row, qui
	''' ouvre le choix d'un article. TabCorp_Bouton_Raffraichir le place et l'affiche.
	''' </summary>
	Private Sub TabCorp_Bouton_Ajouter(ByVal Row As Integer)
		Dim Bouton As New sTabCorp_Bouton
		Dim lbl As Label
		Dim i As Integer

		For i = 1 To TabCorp_Structure.Count
			' An article-number column is taken at once. Otherwise the last designation column
			' found is used.
			If CType(TabCorp_Structure(i), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Num Then Bouton.Col = i : Exit For
			If CType(TabCorp_Structure(i), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Nom Then Bouton.Col = i
		Next
		' Without either column the row gets no button.
		If Bouton.Col = 0 Then Exit Sub

		' Removes any button the row already has, so each row keeps only one.
		TabCorp_Bouton_Effacer(Row)
		Bouton.Row = Row
		Bouton.Position = 0
		Bouton.Alignement = eAlignement.Droite

		lbl = New Label
		lbl.Size = New Size(17, 17)
		lbl.ImageList = ImageListCorp
		lbl.ImageIndex = 0
		lbl.BorderStyle = BorderStyle.FixedSingle
		lbl.BackColor = Color.White
		lbl.Cursor = Cursors.Hand
		lbl.Visible = False
		' The Tag holds the row the button was made for, and TabCorp_Bouton_Click reads it back
		' from there.
		lbl.Tag = Bouton
		AddHandler lbl.Click, AddressOf TabCorp_Bouton_Click
		TabCorp.Controls.Add(lbl)
	End Sub

	Private Sub TabCorp_Bouton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		' Uses the row recorded when the button was made, and fills that row if an article is
		' chosen.
		Dim Bouton As sTabCorp_Bouton = CType(sender, Label).Tag
		Dim Art As New clsArt
		If Art.Selectionner() Then ARTICLE_Inserer(Bouton.Row, Art.Art.Art_ID)
		Art = Nothing
	End Sub

	''' <summary>
	''' Affiche Lignes(Row) dans la grille, avec la police de la ligne ; les montants nuls restent
	''' vides. Raffraichir_Montants recalcule le pied, Raffraichir_Total réajuste la hauteur des
	''' lignes.
	''' </summary>
	Friend Sub TabCorp_AfficherLigne(ByVal Row As Integer, ByVal Raffraichir_Montants As Boolean, ByVal Raffraichir_Total As Boolean)
		Dim Col As Integer
		Dim Valeur As Object
		Dim Fichier As String

		' Each column gets its value from the Lignes(Row) field that matches its type. Decimal
		' zeros are shown as empty.
		For Col = 1 To TabCorp_Structure.Count
			With Lignes(Row)
				Select Case CType(TabCorp_Structure(Col), sTabCorp_Colonne).Type
					Case eTabCorp_TypeColonne.NumLigne
						Valeur = .NumLigne
					Case eTabCorp_TypeColonne.ART_Num
						Valeur = .ART_Num
					Case eTabCorp_TypeColonne.ART_Nom
						Valeur = .ART_Nom
						IMAGE_Effacer(Row, Col)
						' Any old picture is removed first, so a line that is no longer an image
						' loses it. For an image line the cell text is cleared, and the file is
						' loaded from SharedPath\Images only if it exists.
						If .Type = eFact_TypeLigne.Image Then
							Valeur = ""
							Fichier = SharedPath & "\Images\" & .ART_Nom
							If IO.File.Exists(Fichier) Then TabCorp.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpPicture, Row, Col) = Image.FromFile(Fichier)
						End If
					Case eTabCorp_TypeColonne.Qte
						Valeur = .Qte
					Case eTabCorp_TypeColonne.Unite
						Valeur = .Unite
					Case eTabCorp_TypeColonne.PuHT
						Valeur = .PUHT
					Case eTabCorp_TypeColonne.PuTTC
						Valeur = .PUTTC
					Case eTabCorp_TypeColonne.RemiseHT
						' Discounts can be stored negative but are always shown as positive.
						Valeur = Math.Abs(.RemiseHT)
					Case eTabCorp_TypeColonne.RemiseTTC
						Valeur = Math.Abs(.RemiseTTC)
					Case eTabCorp_TypeColonne.TxTVA
						Valeur = FormatNombre(.TxTVA) & " %"
					Case eTabCorp_TypeColonne.MontantTVA
						Valeur = .MontantTVA
					Case eTabCorp_TypeColonne.MontantHT
						Valeur = .MontantHT
					Case eTabCorp_TypeColonne.MontantTTC
						Valeur = .MontantTTC
					Case eTabCorp_TypeColonne.ColPerso
						Valeur = .ColPerso
					Case eTabCorp_TypeColonne.TxRemise
						' A zero discount rate shows nothing. Any other rate is shown positive
						' with " %".
						Valeur = IIf(.TxRemise = 0, "", FormatNombre(Math.Abs(.TxRemise)) & " %")
					Case Else
						Valeur = ""
				End Select

				' Only Decimal values are formatted, so NumLigne (an Integer) appears as it is,
				' zero included.
				If TypeOf Valeur Is Decimal Then Valeur = IIf(Valeur = 0, "", FormatNombre(CDec(Valeur)))
				TabCorp(Row, Col) = Valeur
				' The font is set only if the line has one, but the colour is always applied.
				If Not IsNothing(.Police) Then TabCorp.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpFont, Row, Col) = .Police
				TabCorp.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, Row, Col) = .Police_Couleur
			End With
		Next

		If Raffraichir_Montants Then Pied_Calculer()
		If Raffraichir_Total Then TabCorp.AutoSizeRows()
	End Sub

	''' <summary>
	''' Retire l'image de la cellule (Row, Col).
	''' </summary>
	Friend Sub IMAGE_Effacer(ByVal Row As Integer, ByVal Col As Integer)
		TabCorp.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpPicture, Row, Col) = Nothing
	End Sub

#End Region

End Class
