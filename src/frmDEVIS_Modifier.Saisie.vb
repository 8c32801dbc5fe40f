' Runs the quote-editing form. It builds an empty quote from configuration and the database, keeps
' the body grid TabCorp in step with the Lignes array, maintains the reference grid, and checks
' the header before closing with OK. TabCorp_Structure lists the body columns from defENTETE, and
' its element i describes grid column i. Lignes(i) holds the data of grid row i, with row 0 as the
' header row. After a cell edit TabCorp_AfterEdit_Raffraichir is called for the row, and values go
' back to the grid through TabCorp_AfficherLigne, which can also call Pied_Calculer. Init must run
' before the body and VAT handlers do any work, because it loads the columns, the default rate and
' Lignes.
Imports PrileTor.Declaration
Imports PrileTor.ModParametre
Imports Allarex_Module


Partial Public Class frmDEVIS_Modifier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kind of body line. For an Image line, ART_Nom holds a file name looked up under
    ''' SharedPath\Images by TabCorp_AfficherLigne.
    ''' </summary>
    Enum eDEVIS_TypeLigne
        Texte = 0
        Article = 1
        Image = 2
    End Enum

    ''' <summary>
    ''' One footer entry per VAT rate: the base before tax, the base with tax, the rate and the tax
    ''' amount.
    ''' </summary>
    Structure sPied_TVA
        Dim Base_HT As Decimal
        Dim Base_TTC As Decimal
        Dim Taux As Decimal
        Dim Montant As Decimal
    End Structure

 
    ''' <summary>
    ''' Where the article-choice label sits in the body grid. Row is what TabCorp_Bouton_Click reads
    ''' to know which line receives the chosen article.
    ''' </summary>
    Private Structure sTabCorp_Bouton
        Dim Col As Integer 'Placement du bouton
        Dim Row As Integer 'Placement du bouton

        ''' <summary>
        ''' TabCorp_Bouton_Ajouter sets Position to 0 and Alignement to Droite.
        ''' </summary>
        Dim Position As Integer 'Gauche/centre/droite
        Dim Alignement As eAlignement
    End Structure

    ''' <summary>
    ''' One body column read from defENTETE. Taille is a percentage of the grid width, so a Taille
    ''' of 25 on an 800-pixel grid gives 200 pixels. Col equals the element's 1-based index in
    ''' TabCorp_Structure, which is also its grid column.
    ''' </summary>
    Private Structure sTabCorp_Colonne
        Dim Libelle As String
        Dim Type As eTabCorp_TypeColonne
        Dim Taille As Decimal
        Dim Col As Integer
    End Structure

#Disable Warning BC42105 ' La fonction ne retourne pas une valeur sur tous les chemins de code
#Disable Warning BC42105 ' La fonction ne retourne pas une valeur sur tous les chemins de code

    ''' <summary>
    ''' Data of one body line; Lignes(i) mirrors grid row i. Fields ending in HT are before tax and
    ''' those ending in TTC include tax. Rates are percentages, so 20 means 20 %.
    ''' TabCorp_AfficherLigne shows zero amounts as empty cells and remises without their sign.
    ''' </summary>
    Friend Structure sTabCorp_Ligne
        Dim Type As eDEVIS_TypeLigne 'Type/Article/Image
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
        Dim ColPerso As String 'Contenu colonne perso
        Dim NumLigne As Integer
        Dim TxRemise As Decimal 'Taux de remise de la qté de la grille pour la bbd
        ''' <summary>
        ''' When Police is Nothing the cell keeps the grid's font. Police_Couleur is always applied,
        ''' and is Color.Empty when never set.
        ''' </summary>
        Dim Police As Font 'POLICE PAR LIGNE
        Dim Police_Couleur As Color
        Dim SousTotal As Boolean
    End Structure

#Enable Warning BC42105 ' La fonction ne retourne pas une valeur sur tous les chemins de code
#Enable Warning BC42105 ' La fonction ne retourne pas une valeur sur tous les chemins de code


    ''' <summary>
    ''' Checks the header before closing with OK, in this order: document number, client name,
    ''' references, then the HT and TTC detail labels. The first failing check shows a message, puts
    ''' focus or editing on the field at fault, and leaves the form open. cmdAjouter_Click repeats
    ''' these checks step for step, so a rule change here must be made there too.
    ''' </summary>
    Private Sub CmdModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Click
        Dim Num As String

        'Num
        Num = IIf(txtDEVIS_Num.ReadOnly, "0", txtDEVIS_Num.TextSQL)

        If txtDEVIS_Num.ReadOnly = False Then
            'Si champs pas bloquées

            Num = ModComposition.FormatCompoLibelle(Num, IIf(OptTypeCommande.Checked, ModComposition.CompoDocument.Commande, ModComposition.CompoDocument.Devis), cldDEVIS_Date.Value)
            If Num = "" Then
                MsgBox("Vous devez saisir un numéro de devis !")
                txtDEVIS_Num.Focus()
                Exit Sub
            End If


            ' The duplicate check on DEVIS.DEVIS_NUM uses the composed number, not the raw text.
            If ModDatabase.IsDoublon("DEVIS_NUM", "DEVIS", Num, "") = True Then
                MsgBox("Le numéro de devis " & Num & " existe déja !")
                txtDEVIS_Num.Focus()
                Exit Sub
            End If

        End If

        'Client
        If txtDEVIS_Client_Nom.Text = "" Then MsgBox("Vous devez saisir le nom du client !") : Exit Sub

        Dim i As Integer

' Rows whose label and value are both empty are dropped. After each RemoveItem the scan restarts
' from row 1 through this label, because a For bound is computed only once and the rows below have
' shifted up.
REFERENCE_RECOMMENCER:
        With Me.TabReference
            For i = 1 To .Rows - 1
                If .Item(i, Col_Reference_Libelle) = "" Then
                    If .Item(i, Col_Reference_Valeur) = "" Then
                        .RemoveItem(i)
                        GoTo REFERENCE_RECOMMENCER
                    End If
                End If
                ' A value without a label reaches this point and blocks validation; editing then
                ' starts on the missing label.
                If .Item(i, Col_Reference_Libelle) = "" Then
                    MsgBox("Vous devez saisir tous les libellés des références !")
                    .StartEditing(i, Col_Reference_Libelle)
                    Exit Sub
                End If
            Next i
        End With


        ' Column 0 of each detail row is its label and must be filled. Row 1 of TabHT is the
        ' remise row that Init labels.
        With Me.TabHT
            For i = 1 To .Rows - 1
                If .Item(i, 0) = "" Then
                    MsgBox("Vous devez saisir tous les libellés du détail HT !")
                    .StartEditing(i, 0)
                    Exit Sub
                End If
            Next i
        End With

        With Me.TabTTC
            For i = 1 To .Rows - 1
                If .Item(i, 0) = "" Then
                    MsgBox("Vous devez saisir tous les libellés du détail TTC !")
                    .StartEditing(i, 0)
                    Exit Sub
                End If
            Next i
        End With

        ' Only the result is set here; whoever opened the form reads it.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub CmdModifier_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdModifier.Load

    End Sub

    Private Sub cmdDEVIS_Client_Modifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDEVIS_Client_Modifier.Load

    End Sub

    Private Sub cmdAjouter_Load(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAjouter.Load

    End Sub

    ''' <summary>
    ''' Same validation as CmdModifier_Click, and it also ends with DialogResult.OK.
    ''' </summary>
    Private Sub cmdAjouter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAjouter.Click
        Dim Num As String

        'Num
        Num = IIf(txtDEVIS_Num.ReadOnly, "0", txtDEVIS_Num.TextSQL)

        If txtDEVIS_Num.ReadOnly = False Then
            'Si champs pas bloquées

            Num = ModComposition.FormatCompoLibelle(Num, IIf(OptTypeCommande.Checked, ModComposition.CompoDocument.Commande, ModComposition.CompoDocument.Devis), cldDEVIS_Date.Value)
            If Num = "" Then
                MsgBox("Vous devez saisir un numéro de devis !")
                txtDEVIS_Num.Focus()
                Exit Sub
            End If


            If ModDatabase.IsDoublon("DEVIS_NUM", "DEVIS", Num, "") = True Then
                MsgBox("Le numéro de devis " & Num & " existe déja !")
                txtDEVIS_Num.Focus()
                Exit Sub
            End If

        End If

        'Client
        If txtDEVIS_Client_Nom.Text = "" Then MsgBox("Vous devez saisir le nom du client !") : Exit Sub

        Dim i As Integer

' Same restart-after-removal scan as in CmdModifier_Click, needed for the same shifting rows.
REFERENCE_RECOMMENCER:
        With Me.TabReference
            For i = 1 To .Rows - 1
                If .Item(i, Col_Reference_Libelle) = "" Then
                    If .Item(i, Col_Reference_Valeur) = "" Then
                        .RemoveItem(i)
                        GoTo REFERENCE_RECOMMENCER
                    End If
                End If
                If .Item(i, Col_Reference_Libelle) = "" Then
                    MsgBox("Vous devez saisir tous les libellés des références !")
                    .StartEditing(i, Col_Reference_Libelle)
                    Exit Sub
                End If
            Next i
        End With


        With Me.TabHT
            For i = 1 To .Rows - 1
                If .Item(i, 0) = "" Then
                    MsgBox("Vous devez saisir tous les libellés du détail HT !")
                    .StartEditing(i, 0)
                    Exit Sub
                End If
            Next i
        End With

        With Me.TabTTC
            For i = 1 To .Rows - 1
                If .Item(i, 0) = "" Then
                    MsgBox("Vous devez saisir tous les libellés du détail TTC !")
                    .StartEditing(i, 0)
                    Exit Sub
                End If
            Next i
        End With

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Moves the selected body line up one row by swapping the two Lignes entries, redrawing both
    ''' rows, then moving the selection. Row 1 cannot go up because row 0 is the header, and the
    ''' last row, the empty end line, cannot move at all.
    ''' </summary>
    Private Sub cmdCorp_Monter_Click(ByVal sender As System.Object) Handles cmdCorp_Monter.Click

        If TabCorp.Row < 2 Then Exit Sub
        If TabCorp.Row = TabCorp.Rows - 1 Then Exit Sub

        Dim Ligne_Actuelle As sTabCorp_Ligne
        Dim Ligne_Nouvelle As sTabCorp_Ligne

#Disable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
#Disable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
        Ligne_Actuelle = Lignes(TabCorp.Row)
        Ligne_Nouvelle = Lignes(TabCorp.Row - 1)
#Enable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
#Enable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'

        ' Example: selected row 4 has NumLigne 4 and row 3 has NumLigne 3. After the swap, index 3
        ' holds the moved line with NumLigne 3 and index 4 holds the other with NumLigne 4, so the
        ' numbering follows position.
        Ligne_Actuelle.NumLigne -= 1
        Ligne_Nouvelle.NumLigne += 1

#Disable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
        Lignes(TabCorp.Row - 1) = Ligne_Actuelle
#Enable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
        Lignes(TabCorp.Row) = Ligne_Nouvelle

        'On modifie l'affichage pour rafraichir la ligne_actuelle
        TabCorp_AfficherLigne(TabCorp.Row, False, True)
        'On modifie l'affichage pour rafraichir la Ligne_Nouvelle
        TabCorp_AfficherLigne(TabCorp.Row - 1, True, True)

        'On déplace la selection d'une ligne
        TabCorp.Row -= 1

    End Sub

    Private Sub cmdCorp_Descendre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCorp_Descendre.Load

    End Sub

    ''' <summary>
    ''' Moves the selected body line down one row. The Row + 2 &gt;= Rows test stops a swap into the
    ''' empty end line: with Rows = 5, row 3 cannot move because row 4 is the end line, while row 2
    ''' swaps with row 3.
    ''' </summary>
    Private Sub cmdCorp_Descendre_Click(ByVal sender As System.Object) Handles cmdCorp_Descendre.Click

        If TabCorp.Row < 1 Then Exit Sub
        If TabCorp.Row = TabCorp.Rows - 1 Then Exit Sub
        If TabCorp.Row + 2 >= TabCorp.Rows Then Exit Sub


        Dim Ligne_Actuelle As sTabCorp_Ligne
        Dim Ligne_Nouvelle As sTabCorp_Ligne

#Disable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
#Disable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
        Ligne_Actuelle = Lignes(TabCorp.Row)
        Ligne_Nouvelle = Lignes(TabCorp.Row + 1)
#Enable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
#Enable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'

        ' NumLigne is adjusted in the opposite direction to the move up, so the numbering again
        ' follows position.
        Ligne_Actuelle.NumLigne += 1
        Ligne_Nouvelle.NumLigne -= 1

#Disable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
        Lignes(TabCorp.Row + 1) = Ligne_Actuelle
#Enable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
        Lignes(TabCorp.Row) = Ligne_Nouvelle

        'On modifie l'affichage pour rafraichir la ligne_actuelle
        TabCorp_AfficherLigne(TabCorp.Row, False, True)
        'On modifie l'affichage pour rafraichir la Ligne_Nouvelle
        TabCorp_AfficherLigne(TabCorp.Row + 1, True, True)

        'On déplace la sélection d'une ligne
        TabCorp.Row += 1
    End Sub

    Private Sub txtDEVIS_Client_Nom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDEVIS_Client_Nom.TextChanged
    End Sub

    ''' <summary>
    ''' One handler serves the three radio buttons. The agreement date can be entered only when the
    ''' quote is accepted or refused, not while it is waiting.
    ''' </summary>
    Private Sub optACCORD_Attente_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optACCORD_Attente.CheckedChanged, optAccord_Refuse.CheckedChanged, optACCORD_Accepte.CheckedChanged
        If optACCORD_Accepte.Checked = True Then
            cldACCORD_Date.Enabled = True
        ElseIf optAccord_Refuse.Checked = True Then
            cldACCORD_Date.Enabled = True
        Else
            cldACCORD_Date.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Applies a percentage change to one price column of every body line. The column is the first
    ''' found in this order: PU HT, PU TTC, montant HT, montant TTC. When the layout has none of
    ''' them, the user is told and nothing changes.
    ''' </summary>
    Private Sub cmdCoeff_Click(ByVal sender As System.Object) Handles cmdCoeff.Click

        Dim i As Integer, j As Integer


        Dim Col As Integer = -1

    Si_PU_Existe:

        Dim Item As sTabCorp_Colonne

        ' TabCorp_Structure is read from index 1 up, matching Init, which fills it with Add and
        ' sets Col = Count + 1.
        For i = 1 To TabCorp_Structure.Count
            Item = TabCorp_Structure.Item(i)
            If Item.Type = eTabCorp_TypeColonne.PuHT Then
                Col = Item.Col
                Exit For

            End If
        Next i
        If Col = -1 Then
        Si_Pu_TTC_Existe:
            For i = 1 To TabCorp_Structure.Count
                Item = TabCorp_Structure.Item(i)
                If Item.Type = eTabCorp_TypeColonne.PuTTC Then
                    Col = Item.Col
                    Exit For
                End If
            Next i
        End If

        If Col = -1 Then
            For i = 1 To TabCorp_Structure.Count
                Item = TabCorp_Structure.Item(i)
                If Item.Type = eTabCorp_TypeColonne.MontantHT Then
                    Col = Item.Col
                    Exit For
                End If
            Next i
        End If


        If Col = -1 Then
            For i = 1 To TabCorp_Structure.Count
                Item = TabCorp_Structure.Item(i)
                If Item.Type = eTabCorp_TypeColonne.MontantTTC Then
                    Col = Item.Col
                    Exit For
                End If
            Next i
        End If

        If Col = -1 Then
            MsgBox("Vous n'avez pas fait une mise en page vous permettant de coefficenter votre corp !")
            Exit Sub
        End If

        ' Coeff is a percentage typed in frmFact_Coeff and read through FaireNombre.
        Dim Coeff As Decimal, Old_PU As Decimal
        Coeff = 0
        Dim Frm As frmFact_Coeff
        Frm = New frmFact_Coeff


        If Frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Coeff = ModNombre.FaireNombre(Frm.txtCoefficient.Text)
        Else
            Frm.Dispose()
            Exit Sub
        End If

        Frm.Dispose()
        Frm = Nothing

        ' A coefficient of 0, like a cancelled dialog, changes nothing.
        If Coeff = 0 Then Exit Sub

        ' The selection moves to cell (0,0), the header, before the cells are rewritten.
        TabCorp.Row = 0
        TabCorp.Col = 0

        ' The cell writes are bracketed by BeginInit and EndInit. Row heights and the footer are
        ' recomputed once after the loop, not per row.
        TabCorp.BeginInit()
        Me.Cursor = Cursors.WaitCursor

        ' Example: a value of 100 with Coeff 10 becomes 100 + 100 * 10 / 100 = 110, and Coeff -10
        ' gives 90. Each row is then passed to TabCorp_AfterEdit_Raffraichir for the changed
        ' column, with False as the third argument.
        For i = 1 To TabCorp.Rows - 1

            Old_PU = ModNombre.FaireNombre(TabCorp.Item(i, Col))
            TabCorp.Item(i, Col) = ModNombre.FormatNombre(Old_PU + ((Old_PU * Coeff) / 100))
            TabCorp_AfterEdit_Raffraichir(i, Col, False)
        Next i

        TabCorp.EndInit()
        TabCorp.AutoSizeRows()

        Pied_Calculer()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Lets the user overwrite the six amounts of the selected line in frmFact_Forcer. The entered
    ''' values are stored as typed, with no recalculation between them, and the line is redrawn with
    ''' the footer recomputed.
    ''' </summary>
    Private Sub cmdforcage_Click(ByVal sender As System.Object) Handles cmdforcage.Click
        If TabCorp.Row < 1 Then Exit Sub

        Dim Ligne As Integer
        ' Ligne keeps the selected line number, because the selection is moved to header row 0
        ' before the dialog is filled.
        Ligne = TabCorp.Row

        Dim Frm As frmFact_Forcer
        Frm = New frmFact_Forcer

        'Chargement
        TabCorp.Row = 0
        Frm.txtMontantHT.Text = ModNombre.FormatNombre(Lignes(Ligne).MontantHT)
        Frm.txtMontantTTC.Text = ModNombre.FormatNombre(Lignes(Ligne).MontantTTC)
        Frm.txtPuHT.Text = ModNombre.FormatNombre(Lignes(Ligne).PUHT)
        Frm.txtPuTTC.Text = ModNombre.FormatNombre(Lignes(Ligne).PUTTC)
        Frm.txtRemiseHT.Text = ModNombre.FormatNombre(Lignes(Ligne).RemiseHT)
        Frm.txtRemiseTTC.Text = ModNombre.FormatNombre(Lignes(Ligne).RemiseTTC)

        ' On Cancel, Lignes is left untouched and nothing is redrawn.
        If Frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Lignes(Ligne).MontantHT = ModNombre.FaireNombre(Frm.txtMontantHT.Text)
            Lignes(Ligne).MontantTTC = ModNombre.FaireNombre(Frm.txtMontantTTC.Text)
            Lignes(Ligne).PUHT = ModNombre.FaireNombre(Frm.txtPuHT.Text)
            Lignes(Ligne).PUTTC = ModNombre.FaireNombre(Frm.txtPuTTC.Text)
            Lignes(Ligne).RemiseHT = ModNombre.FaireNombre(Frm.txtRemiseHT.Text)
            Lignes(Ligne).RemiseTTC = ModNombre.FaireNombre(Frm.txtRemiseTTC.Text)

            TabCorp_AfficherLigne(Ligne, True, True)

        End If

        Frm.Dispose()
        Frm = Nothing

    End Sub

    Private Sub TabReference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabReference.Click

    End Sub

    Private Sub cmdCorp_Inserer_Ligne_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCorp_Inserer_Ligne.Load


    End Sub


    ''' <summary>
    ''' Tag holds the project type ID, and Reference_Refresh treats -1 as no type. The selector
    ''' opens on the current ID, and on OK both Tag and the link text are updated before the
    ''' references are recomputed.
    ''' </summary>
    Private Sub cmdPROJET_TYPE_ID_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdPROJET_TYPE_ID.LinkClicked
        Dim Projet_Type As ModProjet_Type.sProjet_Type
        Projet_Type = ModProjet_Type.PROJET_TYPE_Selectionner(CInt(cmdPROJET_TYPE_ID.Tag), False, True)

        If Projet_Type.Result = DialogResult.OK Then
            cmdPROJET_TYPE_ID.Tag = Projet_Type.PROJET_TYPE_ID
            cmdPROJET_TYPE_ID.Text = Projet_Type.PROJET_TYPE_Nom

            'Rafraichir les références
            Reference_Refresh()

        End If

    End Sub

    ''' <summary>
    ''' Spreads the grid width over the body columns according to their Taille percentages. Example:
    ''' a scrollable width of 817 minus a 17-pixel scrollbar leaves 800, so a Taille of 25 gives 200
    ''' pixels. Grid column 0 is not resized here.
    ''' </summary>
    Private Sub frmDEVIS_Modifier_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        Dim Col As Integer = 0

        Dim _Col As sTabCorp_Colonne

        Dim Width As Integer

        Width = Me.TabCorp.ScrollableRectangle.Width - SystemInformation.VerticalScrollBarWidth

        For Col = 1 To TabCorp_Structure.Count
            _Col = TabCorp_Structure.Item(Col)

            Me.TabCorp.ColWidth(_Col.Col) = Width * _Col.Taille / 100
        Next

    End Sub

#Region "INITIALISATION"

    ''' <summary>
    ''' Prépare un devis vierge : options de calcul, police des lignes, numérotation, textes par
    ''' défaut, listes, colonnes du corps (defENTETE) et références (defREFERENCE). Modifier
    ''' recharge ensuite les données d'un devis existant par-dessus.
    ''' </summary>
    Friend Sub Init()
        Dim DB As New ClsDatabase
        Dim Colonne As sTabCorp_Colonne
        Dim mReglement As New clsmReglement
        Dim Num As String
        Dim Style As FontStyle = FontStyle.Regular
        Dim i As Integer

        ' Each flag is True only when its configuration value is exactly "1".
        IsDOC_CALC_HT = (GetConfigValeur("DOC_CALC_HT") = "1")
        Arrondi_Nombre = (GetConfigValeur("ARRONDI_NOMBRE") = "1")

        ' The styles combine: with both settings at "1", the default font is Bold Or Italic.
        If GetConfigValeur("CONFIG_MP_DEFAUT_FONTBOLD") = "1" Then Style = Style Or FontStyle.Bold
        If GetConfigValeur("CONFIG_MP_DEFAUT_FONTITALIC") = "1" Then Style = Style Or FontStyle.Italic
        ' The font size text goes through FaireNombre and then CSng, and is taken in points.
        Police_Defaut = New Font(GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME"), CSng(FaireNombre(GetConfigValeur("CONFIG_MP_DEFAUT_FONTSIZE"))), Style, GraphicsUnit.Point)
        Police_Defaut_Couleur = GetColorFromBD(GetConfigValeur("CONFIG_MP_DEFAUT_FONTCOLOR"))

        ' Numérotation : en automatique le numéro est posé à l'enregistrement à la place de #NUMAUTO#
        Num = GetConfigValeur("CONFIG_COMPO_PREFIXE_DEVIS")
        ' Making the field read-only here is what makes both validation buttons skip the number
        ' checks.
        If GetConfigValeur("CONFIG_COMPO_NUMAUTO_DEVIS") = "1" Then
            Num &= "#NUMAUTO#"
            txtDEVIS_Num.ReadOnly = True
            txtDEVIS_Num.TabStop = False
        End If
        txtDEVIS_Num.Text = Num
        cldDEVIS_Date.Value = Now
        cldACCORD_Date.Value = Now

        txtDEVIS_Libelle.Text = GetConfigValeur("DEVIS_LIBELLE_DEFAUT")
        txtDEVIS_Remarque.Text = GetConfigValeur("CONF_DEFAUT_DEVIS_REMARQUE")
        txtDEVIS_Commentaire_Client.Text = GetConfigValeur("CONF_DEFAUT_DEVIS_COMMENTAIRE")
        txtDEVIS_Info_Legal.Text = GetConfigValeur("CONF_DEFAUT_DEVIS_LEGAL")
        chkCLIENT_Save.Checked = (GetConfigValeur("AUTO_SAVE_NEW_CLT") = "1")
        lblTVA.Text = GetConfigValeur("CONF_TAXE_TVA") & " :"

        mReglement.ChargeCombo(cmbDEVIS_Regl)
        mReglement = Nothing

        ' Colonnes du corps : la colonne i de la grille est l'élément i de TabCorp_Structure
        DB.SQL = "SELECT LIBELLE, TYPE, TAILLE FROM defENTETE ORDER BY ORDRE"
        DB.Reader()
        Do While DB.Reader_Next
            Colonne = New sTabCorp_Colonne
            Colonne.Libelle = DB.Read("LIBELLE")
            Colonne.Type = CInt(DB.Read("TYPE"))
            Colonne.Taille = DB.Read("TAILLE")
            Colonne.Col = TabCorp_Structure.Count + 1
            TabCorp_Structure.Add(Colonne)
        Loop
        DB.Reader_Close()

        ' The grid gets one column more than there are described columns: column 0 has no entry,
        ' and row 0 receives the labels.
        TabCorp.Cols = TabCorp_Structure.Count + 1
        For i = 1 To TabCorp_Structure.Count
            Colonne = TabCorp_Structure(i)
            TabCorp(0, i) = Colonne.Libelle
            If Colonne.Type = eTabCorp_TypeColonne.TxTVA Then isColTVA = True
            ' The unit column gets a dropdown list of units. A column flagged as the VAT column
            ' sets isColTVA.
            If Colonne.Type = eTabCorp_TypeColonne.Unite Then TabCorp.ColComboList(i) = New clsUnite().ChargeComboFlex
        Next

        ' TVA_Init must come after the column load, because it looks for the VAT column in
        ' TabCorp_Structure. It must also come before the Lignes fill, which uses
        ' TxTVA_Defaut_dec.
        TVA_Init()

        ' Une entrée de Lignes par ligne de la grille, ligne vide de fin comprise
        ReDim Lignes(TabCorp.Rows)
        For i = 0 To TabCorp.Rows
            Lignes(i) = LIGNE_Nouvelle(i)
            Lignes(i).TxTVA = TxTVA_Defaut_dec
        Next

        ' Références par défaut
        TabReference.Rows = 1
        DB.SQL = "SELECT LIBELLE, TYPE FROM defREFERENCE ORDER BY ORDRE"
        DB.Reader()
        Do While DB.Reader_Next
            TabReference.Rows += 1
            TabReference(TabReference.Rows - 1, Col_Reference_Type) = DB.Read("TYPE")
            TabReference(TabReference.Rows - 1, Col_Reference_Libelle) = DB.Read("LIBELLE")
        Loop
        DB.Reader_Close()
        DB.Dispose()
        DB = Nothing
        Reference_Refresh()

        ' La première ligne du détail HT est la remise, jamais supprimée
        TabHT(1, 0) = "Remise"

        ' The footer is computed once, after the body, the references and the remise row are in
        ' place.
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

        ' The rate for ID "-1" is taken as the default. Its text form is the formatted rate
        ' followed by " %".
        TxTVA_Defaut_dec = TVA.GetTaux("-1")
        TxTVA_Defaut_str = FormatNombre(TxTVA_Defaut_dec) & " %"
        PIED_cTVA = TVA.ChargeCollection

        ' The combo's current choice is kept across reloads through its ID, with -1 passed when
        ' nothing is selected.
        If Not IsNothing(cmbDEVIS_TVA.SelectedItem) Then TVA_ID = CType(cmbDEVIS_TVA.SelectedItem, ClsItem).ID
        TVA.ChargeCombo(cmbDEVIS_TVA, TVA_ID)

        ' Every VAT column of the grid gets the refreshed dropdown list.
        For i = 1 To TabCorp_Structure.Count
            If CType(TabCorp_Structure(i), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.TxTVA Then
                TabCorp.ColComboList(i) = TVA.ChargeComboFlex
            End If
        Next
        TVA = Nothing
    End Sub

    Private Sub frmDEVIS_Modifier_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form opens on the header tab and the client comment, and the columns are sized once
        ' before any resize happens.
        Tab_Afficher(0)
        Tab_Commentaire_Afficher(0)
        frmDEVIS_Modifier_SizeChanged(sender, e)
    End Sub

#End Region

#Region "ONGLETS"

    ''' <summary>
    ''' 0 : en-tête, 1 : corps. Les deux panneaux sont superposés.
    ''' </summary>
    Private Sub Tab_Afficher(ByVal Index As Integer)
        ' Tab_Current records which tab is shown. BringToFront matters because the panels overlap.
        ' In ImageList, image 0 marks the active button and image 1 the inactive ones; with fewer
        ' than two images the backgrounds are left alone.
        Tab_Current = Index
        Panel_Entete.Visible = (Index = 0)
        Panel_Corp.Visible = (Index = 1)
        If Index = 1 Then Panel_Corp.BringToFront() Else Panel_Entete.BringToFront()
        cmdTab_EnTete.ForeColor = IIf(Index = 0, Color.White, Color.Black)
        cmdTab_corp.ForeColor = IIf(Index = 1, Color.White, Color.Black)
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
        ' Same scheme as Tab_Afficher, applied to the three comment zones with ImageList_Small.
        Tab_Commentaire_Current = Index
        txtDEVIS_Commentaire_Client.Visible = (Index = 0)
        txtDEVIS_Commentaire_Perso.Visible = (Index = 1)
        txtDEVIS_Info_Legal.Visible = (Index = 2)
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
            txtDEVIS_Client_Nom.Text = .Client_Nom
            ' The address is shown on two lines: the street, then the postcode and city.
            txtDEVIS_Client_Adresse.Text = .Client_Adresse & vbCrLf & .Client_CP & " " & .Client_Ville

            ' Selects the payment mode whose ID matches the client's. If none matches, the current
            ' selection stays, and with several matches the last one wins.
            For i = 0 To cmbDEVIS_Regl.Items.Count - 1
                If CType(cmbDEVIS_Regl.Items(i), ClsItem).ID = .mREGLEMENT_ID Then cmbDEVIS_Regl.SelectedIndex = i
            Next

            ' A client remise of 0 leaves any remise already in TabHT row 1 unchanged. Otherwise
            ' column 1 of that row takes the value and the footer is recomputed.
            If .Client_Remise <> 0 Then
                TabHT(1, 1) = FormatNombre(.Client_Remise)
                Pied_Calculer()
            End If

            If .Client_Commentaire_Afficher Then
                Dim Frm As New frmClient_Commentaire_Afficher
                Frm.Init(Clt.ClientEnCours)
                Frm.ShowDialog()
                Frm.Dispose()
            End If
        End With
        Clt = Nothing

        ' The references are refreshed so the client number and VAT number reach the reference
        ' grid.
        Reference_Refresh()
    End Sub

    Private Sub cmdClient_Selectionner_Click(ByVal sender As Object) Handles cmdClient_Selectionner.Click
        Dim Clt As New ClsClient
        ' The current client ID is passed to the selector, and the header is reloaded only when a
        ' client is actually chosen.
        If Clt.SelectionnerClient(False, lblCLIENT_ID.Text) Then Client_Afficher(Clt.ClientEnCours.Client_ID)
        Clt = Nothing
    End Sub

    Private Sub cmdClient_Ajouter_Click(ByVal sender As Object) Handles cmdClient_Ajouter.Click
        Dim Clt As New ClsClient
        If Clt.Ajouter() Then Client_Afficher(Clt.ClientEnCours.Client_ID)
        Clt = Nothing
    End Sub

    Private Sub cmdDEVIS_Client_Modifier_Click(ByVal sender As Object) Handles cmdDEVIS_Client_Modifier.Click
        Dim Clt As New ClsClient
        ' A label of "0" or empty means no client has been chosen yet.
        If lblCLIENT_ID.Text = "0" Or lblCLIENT_ID.Text = "" Then
            MsgBox("Vous devez d'abord sélectionner un client !")
            Exit Sub
        End If
        If Clt.Modifier(lblCLIENT_ID.Text) Then Client_Afficher(lblCLIENT_ID.Text)
        Clt = Nothing
    End Sub

    Private Sub cmdDEVIS_MRegl_Click(ByVal sender As Object) Handles cmdDEVIS_MRegl.Click
        Dim mReglement As New clsmReglement
        mReglement.Ajouter(cmbDEVIS_Regl)
        mReglement = Nothing
    End Sub

    Private Sub cmdDEVIS_Tva_Click(ByVal sender As Object) Handles cmdDEVIS_Tva.Click
        Dim TVA As New clsTVA
        ' The rates are reloaded only when the VAT dialog returns True.
        If TVA.Afficher() Then TVA_Init()
        TVA = Nothing
    End Sub

    ''' <summary>
    ''' Forcé : le taux choisi s'applique à toutes les lignes. Par défaut : les nouvelles lignes
    ''' reprennent le taux par défaut. Rien n'est fait avant Init.
    ''' </summary>
    Private Sub OptTVADefaut_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptTVADefaut.CheckedChanged, OptTVAForcer.CheckedChanged
        ' Both radio buttons share this handler, so one switch can call it twice; each call acts
        ' on the current state. Lignes is Nothing until Init's ReDim.
        If IsNothing(Lignes) Then Exit Sub
        If OptTVAForcer.Checked Then
            TVA_Forcer()
        Else
            ' Going back to the default rate reloads only the default for new lines; existing
            ' lines keep their rate.
            TxTVA_Defaut_dec = New clsTVA().GetTaux("-1")
            TxTVA_Defaut_str = FormatNombre(TxTVA_Defaut_dec) & " %"
        End If
    End Sub

    Private Sub cldDEVIS_Date_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cldDEVIS_Date.ValueChanged
        ' References that depend on the date are recomputed.
        Reference_Refresh()
    End Sub

    Private Sub txtDEVIS_Num_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDEVIS_Num.TextChanged
        ' Runs on every keystroke so the document-number reference follows the field.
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
            ' Val turns an empty or non-numeric type cell into 0 without raising an error before
            ' CInt.
            Select Case CInt(Val(TabReference(i, Col_Reference_Type)))
                Case eCompoReference.Doc_Num
                    Valeur = txtDEVIS_Num.Text
                Case eCompoReference.Doc_Date
                    Valeur = FormatDate(cldDEVIS_Date.Value)
                Case eCompoReference.Clt_Num
                    Valeur = lblCLIENT_Num.Text
                Case eCompoReference.TVAIntra
                    Valeur = lblCLIENT_TVAIntra.Text
                Case eCompoReference.Doc_Mois
                    Valeur = FormatMois(cldDEVIS_Date.Value)
                Case eCompoReference.Doc_Trimestre
                    Valeur = FormatTrimestre(cldDEVIS_Date.Value)
                Case eCompoReference.Doc_Annee
                    Valeur = FormatAnnee(cldDEVIS_Date.Value)
                Case eCompoReference.Doc_Semestre
                    Valeur = FormatSemestreLong(cldDEVIS_Date.Value)
                ' A label-only reference always has its value cleared.
                Case eCompoReference.Uniquement_Libelle
                    Valeur = ""
                Case eCompoReference.Projet_Type
                    ' A Tag of -1 means no project type, which gives an empty value.
                    Valeur = IIf(CInt(cmdPROJET_TYPE_ID.Tag) = -1, "", cmdPROJET_TYPE_ID.Text)
                ' Types not listed above skip the write, so the value the user typed is kept.
                Case Else
                    Continue For
            End Select
            TabReference(i, Col_Reference_Valeur) = Valeur
        Next
    End Sub

    ''' <summary>
    ''' Le type ne se saisit pas, et la valeur seulement pour une référence texte.
    ''' </summary>
    Private Sub TabReference_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabReference.BeforeEdit
        ' And evaluates both sides; Val keeps the type test from failing on an empty cell.
        If e.Col = Col_Reference_Type Then e.Cancel = True
        If e.Col = Col_Reference_Valeur And CInt(Val(TabReference(e.Row, Col_Reference_Type))) <> eCompoReference.Texte Then e.Cancel = True
    End Sub

    Private Sub CmdReferenceAjouter_Click(ByVal sender As Object) Handles CmdReferenceAjouter.Click
        ' New references are of type Texte, whose value can be typed, and editing starts on the
        ' label.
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
        ' Row 1 is the first data row under header row 0, so it cannot go higher.
        If TabReference.Row < 2 Then Exit Sub
        Reference_Echanger(TabReference.Row, TabReference.Row - 1)
        TabReference.Row -= 1
    End Sub

    Private Sub CmdReferenceDescendre_Click(ByVal sender As Object) Handles CmdReferenceDescendre.Click
        ' The last row cannot go down, and neither can the header.
        If TabReference.Row < 1 Or TabReference.Row >= TabReference.Rows - 1 Then Exit Sub
        Reference_Echanger(TabReference.Row, TabReference.Row + 1)
        TabReference.Row += 1
    End Sub

    ''' <summary>
    ''' Every column is swapped, type included, so each reference keeps its kind and what it is
    ''' allowed to edit.
    ''' </summary>
    Private Sub Reference_Echanger(ByVal Ligne1 As Integer, ByVal Ligne2 As Integer)
        Dim Col As Integer
        Dim Tmp As Object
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
        ' Example: the grid grows to 6 rows while Lignes ends at index 5, so Lignes is extended to
        ' index 6 and the existing entries are kept. Then each entry from Row to the end is
        ' replaced by a blank line at the default rate.
        If UBound(Lignes) < TabCorp.Rows Then ReDim Preserve Lignes(TabCorp.Rows)
        For i = Row To UBound(Lignes)
            Lignes(i) = LIGNE_Nouvelle(i)
            Lignes(i).TxTVA = TxTVA_Defaut_dec
        Next
        ' The article-choice label is added only after Lignes covers the new row.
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
        ' TabCorp_Editing is cleared first, then the row is recalculated from the edited cell.
        TabCorp_Editing = False
        TabCorp_AfterEdit_Raffraichir(e.Row, e.Col)

        ' Only an edit of the article-number column goes further, and only on a line with no
        ' article yet and a non-blank number.
        If CType(TabCorp_Structure(e.Col), sTabCorp_Colonne).Type <> eTabCorp_TypeColonne.ART_Num Then Exit Sub
        If Lignes(e.Row).ART_ID <> 0 Or Trim(Lignes(e.Row).ART_Num) = "" Then Exit Sub
        DB = New ClsDatabase
        ' The typed number is matched against ART_Reference through a parameter, and the first row
        ' found is used.
        DB.SQL = "SELECT ART_ID FROM ART WHERE ART_Reference=?"
        DB.Parametre(Lignes(e.Row).ART_Num)
        DB.Reader()
        If DB.Reader_Next Then
            Dim ART_ID As String = DB.Read("ART_ID")
            ' The reader is closed in both branches, and in the match case it is closed before the
            ' article is inserted.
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
        ' Price of the article for a quantity of 1.
        Dim PuHT As Decimal = Art.GetPuHT(CLng(ART_ID), 1)

        ' When the rate is forced, the form's default rate replaces the article's own rate.
        If OptTVAForcer.Checked Then TxTVA = TxTVA_Defaut_dec Else TxTVA = New clsTVA().GetTaux(Art.Art.TVA_ID)

        With Lignes(Row)
            .Type = eDEVIS_TypeLigne.Article
            .ART_ID = CLng(ART_ID)
            .ART_Num = Art.Art.Art_Reference
            .ART_Nom = Art.Art.Art_Libelle
            .Unite = New clsUnite().GetLibelle(Art.Art.Unite_ID)
            .Qte = 1
            .TxTVA = TxTVA
            .TxRemise = 0
            .RemiseHT = 0
            .RemiseTTC = 0
            ' HT mode example: PuHT 100 at 20 % gives PUHT 100, MontantHT 100, and PUTTC and
            ' MontantTTC of 120.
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
            ' Tax is the difference of the two stored amounts, so MontantHT + MontantTVA always
            ' equals MontantTTC. For the example, 120 - 100 = 20.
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

        ' Finding ART_Num ends the search; an ART_Nom column is kept as the fallback. Example:
        ' ART_Nom in column 2 and ART_Num in column 4 gives column 4. With only ART_Nom it is
        ' column 2, and with neither there is no button.
        For i = 1 To TabCorp_Structure.Count
            If CType(TabCorp_Structure(i), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Num Then Bouton.Col = i : Exit For
            If CType(TabCorp_Structure(i), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Nom Then Bouton.Col = i
        Next
        If Bouton.Col = 0 Then Exit Sub

        ' TabCorp_Bouton_Effacer is called for Row before the new label is built.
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
        ' Tag holds a copy of the structure, and its Row is what the click handler reads.
        lbl.Tag = Bouton
        AddHandler lbl.Click, AddressOf TabCorp_Bouton_Click
        ' The label becomes a child of the grid and stays hidden until it is placed.
        TabCorp.Controls.Add(lbl)
    End Sub

    Private Sub TabCorp_Bouton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The target row comes from the Tag set when the label was created. An article is inserted
        ' only if the selector returns True.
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

        ' Each grid column is filled by its type from Lignes(Row); unknown types give an empty
        ' cell.
        For Col = 1 To TabCorp_Structure.Count
            With Lignes(Row)
                Select Case CType(TabCorp_Structure(Col), sTabCorp_Colonne).Type
                    Case eTabCorp_TypeColonne.NumLigne
                        Valeur = .NumLigne
                    Case eTabCorp_TypeColonne.ART_Num
                        Valeur = .ART_Num
                    Case eTabCorp_TypeColonne.ART_Nom
                        Valeur = .ART_Nom
                        ' The picture is removed on every redraw, so a line that is no longer an
                        ' Image line loses it.
                        IMAGE_Effacer(Row, Col)
                        If .Type = eDEVIS_TypeLigne.Image Then
                            Valeur = ""
                            ' For an Image line the text stays empty. The picture is set only when
                            ' the file exists, otherwise the cell is left blank.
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
                        ' Remises are shown without their sign.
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
                        ' A rate of 0 gives an empty cell; any other rate is shown without its
                        ' sign and followed by " %".
                        Valeur = IIf(.TxRemise = 0, "", FormatNombre(Math.Abs(.TxRemise)) & " %")
                    Case Else
                        Valeur = ""
                End Select

                ' Decimal values of 0 become empty cells. NumLigne is an Integer and the VAT rate
                ' is already text, so both are shown even at 0.
                If TypeOf Valeur Is Decimal Then Valeur = IIf(Valeur = 0, "", FormatNombre(CDec(Valeur)))
                TabCorp(Row, Col) = Valeur
                ' The font is set only when the line has one, while the colour is always written.
                If Not IsNothing(.Police) Then TabCorp.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpFont, Row, Col) = .Police
                TabCorp.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, Row, Col) = .Police_Couleur
            End With
        Next

        ' The footer is recomputed only when asked, and row heights are adjusted only when asked.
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
