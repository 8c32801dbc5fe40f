Imports PrileTor.Declaration
Imports PrileTor.ModParametre
Imports Allarex_Module


Partial Public Class frmDEVIS_Modifier
    Inherits System.Windows.Forms.Form

    Enum eDEVIS_TypeLigne
        Texte = 0
        Article = 1
        Image = 2
    End Enum

    Structure sPied_TVA
        Dim Base_HT As Decimal
        Dim Base_TTC As Decimal
        Dim Taux As Decimal
        Dim Montant As Decimal
    End Structure

 
    Private Structure sTabCorp_Bouton
        Dim Col As Integer 'Placement du bouton
        Dim Row As Integer 'Placement du bouton

        Dim Position As Integer 'Gauche/centre/droite
        Dim Alignement As eAlignement
    End Structure

    ''' <summary>
    ''' Taille is a percentage of the usable TabCorp width, and Col is the grid column it sizes.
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
    ''' One entry per body row of TabCorp. Lignes is indexed by the grid row number.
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
        Dim Police As Font 'POLICE PAR LIGNE
        Dim Police_Couleur As Color
        Dim SousTotal As Boolean
    End Structure

#Enable Warning BC42105 ' La fonction ne retourne pas une valeur sur tous les chemins de code
#Enable Warning BC42105 ' La fonction ne retourne pas une valeur sur tous les chemins de code


    Private Sub CmdModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Click
        Dim Num As String

        'Num
        Num = IIf(txtDEVIS_Num.ReadOnly, "0", txtDEVIS_Num.TextSQL)

        ' When the number field is read-only, Num stays "0" and neither the format check nor the
        ' duplicate check runs.
        If txtDEVIS_Num.ReadOnly = False Then
            'Si champs pas bloquées

            Num = ModComposition.FormatCompoLibelle(Num, IIf(OptTypeCommande.Checked, ModComposition.CompoDocument.Commande, ModComposition.CompoDocument.Devis), cldDEVIS_Date.Value)
            ' An empty result from FormatCompoLibelle is treated as a missing number.
            If Num = "" Then
                MsgBox("Vous devez saisir un numéro de devis !")
                txtDEVIS_Num.Focus()
                Exit Sub
            End If


            ' The number must not already exist in DEVIS_NUM of the DEVIS table.
            If ModDatabase.IsDoublon("DEVIS_NUM", "DEVIS", Num, "") = True Then
                MsgBox("Le numéro de devis " & Num & " existe déja !")
                txtDEVIS_Num.Focus()
                Exit Sub
            End If

        End If

        'Client
        If txtDEVIS_Client_Nom.Text = "" Then MsgBox("Vous devez saisir le nom du client !") : Exit Sub

        Dim i As Integer

REFERENCE_RECOMMENCER:
        ' RemoveItem shifts every later row up and the For bound was fixed when the loop began, so
        ' after a removal the scan restarts from row 1. Rows with both label and value empty are
        ' dropped silently; a row with a value but no label blocks closing.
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


        ' Unlike the references, empty HT detail rows are not removed. Any empty label in column 0
        ' blocks closing.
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

        ' OK is only set once every check above has passed.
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
    ''' These checks are the same as in CmdModifier_Click, and both must be kept in step.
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

    Private Sub cmdCorp_Monter_Click(ByVal sender As System.Object) Handles cmdCorp_Monter.Click

        ' Row 1 cannot go up because row 0 is the header, and the last row is never moved.
        If TabCorp.Row < 2 Then Exit Sub
        If TabCorp.Row = TabCorp.Rows - 1 Then Exit Sub

        Dim Ligne_Actuelle As sTabCorp_Ligne
        Dim Ligne_Nouvelle As sTabCorp_Ligne

#Disable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
#Disable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
        ' The structures are copied by value, so both copies must be written back to Lignes after
        ' the change.
        Ligne_Actuelle = Lignes(TabCorp.Row)
        Ligne_Nouvelle = Lignes(TabCorp.Row - 1)
#Enable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
#Enable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'

        ' NumLigne is swapped by plus and minus one so it stays equal to the line's position. This
        ' only holds while neighbouring lines differ by exactly one.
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

    Private Sub cmdCorp_Descendre_Click(ByVal sender As System.Object) Handles cmdCorp_Descendre.Click

        If TabCorp.Row < 1 Then Exit Sub
        If TabCorp.Row = TabCorp.Rows - 1 Then Exit Sub
        ' Row 0 is the header and the last row is never part of a swap, so only rows 1 to Rows - 3
        ' can go down. With Rows = 5, rows 1 and 2 move; row 3 would swap with the last row and is
        ' refused.
        If TabCorp.Row + 2 >= TabCorp.Rows Then Exit Sub


        Dim Ligne_Actuelle As sTabCorp_Ligne
        Dim Ligne_Nouvelle As sTabCorp_Ligne

#Disable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
#Disable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
        Ligne_Actuelle = Lignes(TabCorp.Row)
        Ligne_Nouvelle = Lignes(TabCorp.Row + 1)
#Enable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'
#Enable Warning BC42016 ' Conversion de type 'sTabCorp_Ligne' implicite à 'sTabCorp_Ligne'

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
    ''' The agreement date can be edited only when the quote is accepted or refused, and not while
    ''' it is still waiting.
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

    Private Sub cmdCoeff_Click(ByVal sender As System.Object) Handles cmdCoeff.Click

        Dim i As Integer, j As Integer


        Dim Col As Integer = -1

    Si_PU_Existe:

        Dim Item As sTabCorp_Colonne

        ' The first column found in this order is adjusted: unit price HT, then unit price TTC,
        ' then amount HT, then amount TTC.
        For i = 1 To TabCorp_Structure.Count
            Item = TabCorp_Structure.Item(i)
            If Item.Type = eTabCorp_TypeColonne.PuHT Then
                Col = i
                Exit For

            End If
        Next i
        If Col = -1 Then
        Si_Pu_TTC_Existe:
            For i = 1 To TabCorp_Structure.Count
                Item = TabCorp_Structure.Item(i)
                If Item.Type = eTabCorp_TypeColonne.PuTTC Then
                    Col = i
                    Exit For
                End If
            Next i
        End If

        If Col = -1 Then
            For i = 1 To TabCorp_Structure.Count
                Item = TabCorp_Structure.Item(i)
                If Item.Type = eTabCorp_TypeColonne.MontantHT Then
                    Col = i
                    Exit For
                End If
            Next i
        End If


        If Col = -1 Then
            For i = 1 To TabCorp_Structure.Count
                Item = TabCorp_Structure.Item(i)
                If Item.Type = eTabCorp_TypeColonne.MontantTTC Then
                    Col = i
                    Exit For
                End If
            Next i
        End If

        If Col = -1 Then
            MsgBox("Vous n'avez pas fait une mise en page vous permettant de coefficenter votre corp !")
            Exit Sub
        End If

        Dim Coeff As Decimal, Old_PU As Decimal
        Coeff = 0
        Dim Frm As frmFact_Coeff
        Frm = New frmFact_Coeff


        If Frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Coeff = ModNombre.FaireNombre(Frm.txtCoefficient.Text)
        Else
            Exit Sub
        End If

        ' A coefficient of zero would leave every value unchanged, so nothing is done.
        If Coeff = 0 Then Exit Sub

        Frm.Dispose()
        Frm = Nothing

        TabCorp.Row = 0
        TabCorp.Col = 0

        ' The bulk update runs between BeginInit and EndInit. Row heights are recomputed
        ' afterwards because the text in the cells changes.
        TabCorp.BeginInit()
        Me.Cursor = Cursors.WaitCursor

        For i = 1 To TabCorp.Rows - 1

            Old_PU = ModNombre.FaireNombre(TabCorp.Item(i, Col))
            ' Coeff is a percentage added to the current value. With 100 and Coeff 10 the cell
            ' becomes 110; with Coeff -10 it becomes 90.
            TabCorp.Item(i, Col) = ModNombre.FormatNombre(Old_PU + ((Old_PU * Coeff) / 100))
            TabCorp_AfterEdit_Raffraichir(i, Col, False)
        Next i

        TabCorp.EndInit()
        TabCorp.AutoSizeRows()

        ' The footer is recalculated once, after every line has been updated.
        Pied_Calculer()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdforcage_Click(ByVal sender As System.Object) Handles cmdforcage.Click
        If TabCorp.Row < 1 Then Exit Sub

        Dim Ligne As Integer
        ' The line is saved before Row is set to 0, because Lignes is indexed by that line
        ' afterwards.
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

        If Frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' The six values are stored as entered. None of them is recomputed from the others.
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


    Private Sub cmdPROJET_TYPE_ID_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdPROJET_TYPE_ID.LinkClicked
        Dim Projet_Type As ModProjet_Type.sProjet_Type
        ' CInt of an empty Tag gives 0. When the selection is cancelled, Tag and Text keep their
        ' previous values.
        Projet_Type = ModProjet_Type.PROJET_TYPE_Selectionner(CInt(cmdPROJET_TYPE_ID.Tag), False, True)

        If Projet_Type.Result = DialogResult.OK Then
            cmdPROJET_TYPE_ID.Tag = Projet_Type.PROJET_TYPE_ID
            cmdPROJET_TYPE_ID.Text = Projet_Type.PROJET_TYPE_Nom

            'Rafraichir les références
            Reference_Refresh()

        End If

    End Sub

    Private Sub frmDEVIS_Modifier_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        Dim Col As Integer = 0

        Dim _Col As sTabCorp_Colonne

        Dim Width As Integer

        ' The scrollbar width is removed so the columns fit without horizontal scrolling. Taille
        ' is a percentage of this width. For example, 1017 - 17 = 1000, so Taille 25 gives 250.
        Width = Me.TabCorp.ScrollableRectangle.Width - SystemInformation.VerticalScrollBarWidth

        For Col = 1 To TabCorp_Structure.Count
            _Col = TabCorp_Structure.Item(Col)

            ' The Decimal result is rounded when stored in ColWidth. Columns only fit when the
            ' Taille values add up to 100 or less.
            Me.TabCorp.ColWidth(_Col.Col) = Width * _Col.Taille / 100
        Next

    End Sub

End Class
