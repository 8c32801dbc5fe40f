Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic

''' <summary>
''' Dialog for choosing the items of a customer payment. Row 0 of TabRegl is the header, so every
''' loop and reload starts at row 1.
''' </summary>
Public Class frmREGL_Clt_Modifier

    '*******************************************************************************
    '//
    '//     Formulaire spécifique du module de facturation
    '//
    '//     Création                 01/07/2010
    '//     Dernière modification    /
    '//
    '*******************************************************************************

    '########################################################################################
    '
    '   Constantes et Variables Globales
    '
    '########################################################################################

    'Liste des colonnes
    Friend Col_ReglDet_Id As Integer = 0
    ''' <summary>
    ''' Column indexes must stay within the five grid columns set in the designer. The loupes and
    ''' the exports address columns by these numbers.
    ''' </summary>
    Friend Col_Checked As Integer = 1
    Friend Col_Libelle As Integer = 2
    Friend Col_Echeance As Integer = 3
    Friend Col_Montant As Integer = 4

    '########################################################################################
    '
    '   Gestion du formulaire
    '
    '########################################################################################
    Public Sub Init(Optional ByVal Banque_ID As String = "-1")

        ' Banque_ID goes through CInt, so it must hold a whole number. "-1" is the default.
        Dim MyBanque As New clsBanque

        'Argument par defaut
        cldREGL_Date.Value = Now : MyBanque.ChargeCombo(CmbREGL_Banque_ID, CInt(Banque_ID), False) : MyBanque = Nothing

        'Chargement de la liste
        ChargeTab()

    End Sub
    ''' <summary>
    ''' Rebuilds the list of open items: REGLDet rows with REGL_ID=0, the listed Document_Type
    ''' values and Tiers_Type 1, sorted by due date. Reloading drops every tick and every
    ''' miscellaneous line added by hand.
    ''' </summary>
    Public Sub ChargeTab()

        Dim [MyBase] As ClsDatabase
        Dim MyRegl As clsRegl
        Dim i As Integer
        Dim Echeance As Date

        [MyBase] = New ClsDatabase("")
        MyRegl = New clsRegl

        'Remise a zéro la liste
        TabRegl.Rows = 1

        [MyBase].SQL = "SELECT REGLDet_ID, REGLDetLibelle, "
        [MyBase].SQL = [MyBase].SQL & "Echeance_Date, Montant FROM REGLDet "
        [MyBase].SQL = [MyBase].SQL & "WHERE (Document_Type=" & 2 & " "
        [MyBase].SQL = [MyBase].SQL & "OR Document_Type=" & 1 & " "
        [MyBase].SQL = [MyBase].SQL & "OR Document_Type=" & 5 & ") "
        [MyBase].SQL = [MyBase].SQL & "AND REGL_ID=0 "
        [MyBase].SQL = [MyBase].SQL & "AND Tiers_Type=" & 1 & " "
        ' A Tag of "-1" means every client. Val turns the Tag into a number, so a non-numeric Tag
        ' filters on 0.
        If cmdClient.Tag <> "-1" Then [MyBase].SQL = [MyBase].SQL & "AND Tiers_ID=" & Val(CStr(cmdClient.Tag)) & " "
        [MyBase].SQL = [MyBase].SQL & "ORDER BY Echeance_Date ASC"
        [MyBase].Reader()
        ' BeginInit and EndInit wrap the fill so the grid redraws once, not once per row.
        TabRegl.BeginInit()
        While [MyBase].Reader_Next

            'Redimenssionnement du tableau
            i = TabRegl.Rows
            TabRegl.Rows += 1

            TabRegl(i, Col_Checked) = False
            TabRegl(i, Col_ReglDet_Id) = [MyBase].Read("REGLDet_ID")
            TabRegl(i, Col_Libelle) = [MyBase].Read("REGLDetLibelle")

            'Header de l'échéance           
            Echeance = [MyBase].Read("Echeance_Date")
            ' Due dates are compared with today. A past date, such as yesterday's, is shown as "Le
            ' <date>" in red.
            If FaireDate(Echeance) = FaireDate(Now) Then
                TabRegl(i, Col_Echeance) = "Aujourd'hui"
            ElseIf FaireDate(Echeance) < FaireDate(Now) Then
                TabRegl(i, Col_Echeance) = "Le " & FormatDate(Echeance)
                TabRegl.Cell(CellPropertySettings.flexcpForeColor, i, Col_Echeance) = Color.Red
            ElseIf FaireDate(Echeance) > FaireDate(Now) Then
                TabRegl(i, Col_Echeance) = "Le " & FormatDate(Echeance)
            End If
            TabRegl(i, Col_Montant) = [MyBase].Read("Montant")
        End While
        [MyBase].Reader_Close()
        TabRegl.EndInit()
        TabRegl.Refresh()

        'Calcul du total du rglement
        CalcTotal()

        'Fermeture de la connection à la DB
        MyRegl = Nothing
        ' The connection is released only after the reader is closed and the grid is filled.
        [MyBase].Dispose()
        [MyBase] = Nothing
    End Sub
    Private Sub cmdBanque_Click(ByVal sender As System.Object) Handles cmdBanque.Click

        Dim Frm As New clsBanque

        'Affichage du formulaire de gestion de la banque
        If Frm.Afficher Then Frm.ChargeCombo(CmbREGL_Banque_ID, CInt(CType(CmbREGL_Banque_ID.SelectedItem, ClsItem).ID), False)
        Frm = Nothing

    End Sub
    ''' <summary>
    ''' Sends both group boxes behind the other controls. The grid and buttons overlap their area
    ''' and would otherwise be hidden.
    ''' </summary>
    Private Sub frmFRS_Fact_Regl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AllarexGroupBox1.SendToBack()
        AllarexGroupBox3.SendToBack()

    End Sub


    '########################################################################################
    '
    '   Gestion des règlements divers
    '
    '########################################################################################
    Private Sub cmdAjouter_Det_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAjouter_Det.Load


    End Sub
    ''' <summary>
    ''' A miscellaneous line has ID "0", so it does not point to a REGLDet row. It starts ticked
    ''' with no amount, and the total changes only once an amount is typed.
    ''' </summary>
    Private Sub cmdAjouter_Det_Click(ByVal sender As System.Object) Handles cmdAjouter_Det.Click

        'Ajout d'une ligne à la fin du tableau
        TabRegl.Rows += 1
        TabRegl(TabRegl.Rows - 1, Col_Checked) = True
        TabRegl(TabRegl.Rows - 1, Col_ReglDet_Id) = "0"
        TabRegl(TabRegl.Rows - 1, Col_Echeance) = "Le jour du règlement"
        TabRegl.StartEditing(TabRegl.Rows - 1, Col_Libelle)

    End Sub
    Private Sub TabRegl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabRegl.Click


    End Sub
    Private Sub TabRegl_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabRegl.AfterEdit

        Select Case e.Col
            Case Col_Libelle
                ' Labels are cut to 255 characters.
                If Len(TabRegl(e.Row, e.Col)) > 255 Then TabRegl(e.Row, e.Col) = Mid(TabRegl(e.Row, e.Col), 1, 255)
            Case Col_Montant
                'Calcul du total et TTC
                CalcTotal()
            Case Col_Checked
                'Calcul du total et TTC
                CalcTotal()
        End Select

    End Sub
    ''' <summary>
    ''' Adds up the amounts of ticked rows only. Example: ticked 100 and 50.25, unticked 30, gives
    ''' 150.25. Decimal keeps cents exact.
    ''' </summary>
    Friend Sub CalcTotal()

        Dim total As Decimal
        Dim i As Integer

        'Remise a zéro de la variable
        total = 0

        'Addition du montant de toutes les echéances cochées
        For i = 1 To TabRegl.Rows - 1
            If TabRegl(i, Col_Checked) = True Then
                total = total + FaireNombre(TabRegl(i, Col_Montant))
            End If
        Next

        'Mise à jour de l'affichage
        lblTotal.Text = FormatNombre(total)

    End Sub


    '########################################################################################
    '
    '   Gestion des exports
    '
    '########################################################################################
    Private Sub cmdImprimer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImprimer.Load

    End Sub
    ''' <summary>
    ''' The total is recomputed from the ticked rows, not read from lblTotal. The tick column is
    ''' hidden only while the export runs.
    ''' </summary>
    Private Sub cmdImprimer_Click(ByVal sender As Object) Handles cmdImprimer.Click

        Dim Export As New clsFlexExport
        Dim total As Decimal = 0
        Dim i As Integer

        'Vérifie si la liste est VIDE
        If TabRegl.Rows < 2 Then Exit Sub

        'TOTAL du règlement
        For i = 1 To TabRegl.Rows - 1
            If TabRegl(i, Col_Checked) = True Then
                total = total + FaireNombre(TabRegl(i, Col_Montant))
            End If
        Next

        'Masquage de la premiere colonne
        TabRegl.ColHidden(Col_Checked) = True

        'PARAMETRAGE de l'export
        Export.Tableau = TabRegl
        Export.Titre = "Encours client"
        ' += appends the date line to any subtitle clsFlexExport already holds.
        Export.SousTitre += vbCrLf & "Au " & FormatDate(Now)
        Export.Col_Total(Col_Montant) = total
        Export.Imprimer()

        'Démasquage de la premiere colonne
        TabRegl.ColHidden(Col_Checked) = False

        'Libération de la mémoire
        Export = Nothing

    End Sub
    Private Sub cmdExcel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcel.Load


    End Sub
    Private Sub cmdExcel_Click(ByVal sender As Object) Handles cmdExcel.Click

        Dim Export As New clsFlexExport
        Dim total As Decimal = 0
        Dim i As Integer

        'Vérifie si la liste est VIDE
        If TabRegl.Rows < 2 Then Exit Sub

        'TOTAL du règlement
        For i = 1 To TabRegl.Rows - 1
            If TabRegl(i, Col_Checked) = True Then
                total = total + FaireNombre(TabRegl(i, Col_Montant))
            End If
        Next

        'Masquage de la premiere colonne
        TabRegl.ColHidden(Col_Checked) = True

        'PARAMETRAGE de l'export
        Export.Tableau = TabRegl
        Export.Titre = "Encours client"
        Export.SousTitre += vbCrLf & "Au " & FormatDate(Now)
        Export.Col_Total(Col_Montant) = total
        Export.Excel()

        'Démasquage de la premiere colonne
        TabRegl.ColHidden(Col_Checked) = False

        'Libération de la mémoire
        Export = Nothing

    End Sub
    Private Sub cmdPdf_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPdf.Load

    End Sub
    Private Sub cmdPdf_Click(ByVal sender As Object) Handles cmdPdf.Click

        Dim Export As New clsFlexExport
        Dim total As Decimal = 0
        Dim i As Integer

        'Vérifie si la liste est VIDE
        If TabRegl.Rows < 2 Then Exit Sub

        'TOTAL du règlement
        For i = 1 To TabRegl.Rows - 1
            If TabRegl(i, Col_Checked) = True Then
                total = total + FaireNombre(TabRegl(i, Col_Montant))
            End If
        Next

        'Masquage de la premiere colonne
        TabRegl.ColHidden(Col_Checked) = True

        'PARAMETRAGE de l'export
        Export.Tableau = TabRegl
        Export.Titre = "Encours client"
        Export.SousTitre += vbCrLf & "Au " & FormatDate(Now)
        Export.Col_Total(Col_Montant) = total
        Export.Pdf()

        'Démasquage de la premiere colonne
        TabRegl.ColHidden(Col_Checked) = False

        'Libération de la mémoire
        Export = Nothing

    End Sub


    '########################################################################################
    '
    '   Quitter le formulaire
    '
    '########################################################################################
    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click

        'Précise qu'il y a eu un clik sur annuler
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
    ''' <summary>
    ''' Handles both CmdAjouter and cmdModifier. The checks run in order: label, non-empty list,
    ''' then at least one ticked row.
    ''' </summary>
    Private Sub CmdAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAjouter.Click, cmdModifier.Click

        Dim i As Integer
        Dim Coche As Boolean = False

        'Ajout d'une ligne
        If txtREGL_Libelle.Text = "" Then
            MsgBox("Vous devez saisir un libellé pour ce règlement !")
            txtREGL_Libelle.Focus()

        ElseIf TabRegl.Rows = 1 Then
            MsgBox("Vous devez au moins ajouter un règlement !")

        Else

            'Vérifie si au moins un règlement a été selectionné
            For i = 1 To TabRegl.Rows - 1
                If TabRegl(i, Col_Checked) = True Then
                    Coche = True
                    Exit For
                End If
            Next
            If Not Coche Then
                MsgBox("Vous devez cocher au moins un règlement !")
                Exit Sub
            End If

            'Précise qu'il y a eu un clik sur Ok
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Setting cells in code does not raise AfterEdit, so the total is recalculated here.
    ''' </summary>
    Private Sub cmdSelectionner_Aucun_Click(ByVal sender As Object) Handles cmdSelectionner_Aucun.Click

        Dim i As Integer

        For i = 1 To TabRegl.Rows - 1
            TabRegl(i, Col_Checked) = False
        Next

        'Calcul du total du rglement
        CalcTotal()

    End Sub
    ''' <summary>
    ''' Same as above: ticking in code needs an explicit CalcTotal.
    ''' </summary>
    Private Sub cmdSelectionner_Tous_Click(ByVal sender As Object) Handles cmdSelectionner_Tous.Click

        Dim i As Integer

        For i = 1 To TabRegl.Rows - 1
            TabRegl(i, Col_Checked) = True
        Next

        'Calcul du total du rglement
        CalcTotal()

    End Sub

    ''' <summary>
    ''' The current Tag is passed in as the starting selection. Only a confirmed choice updates the
    ''' text and Tag and reloads the list.
    ''' </summary>
    Private Sub cmdClient_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles cmdClient.LinkClicked

        Dim Cont As New ClsClient

        If Cont.SelectionnerClient(True, cmdClient.Tag) Then

            'Choisir le client a sélectionner
            If Cont.ClientEnCours.Client_ID = "-1" Then
                cmdClient.Text = "De tous les clients"
            Else
                cmdClient.Text = "Du client " & Cont.ClientEnCours.Client_Nom & " (" & Cont.ClientEnCours.Client_Num & ")"
            End If
            cmdClient.Tag = Cont.ClientEnCours.Client_ID

            'Chargement de la liste
            ChargeTab()

        End If

        Cont = Nothing

    End Sub
End Class
