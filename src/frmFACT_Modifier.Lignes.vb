' Edits the body lines of the TabCorp grid and the rows of the TabHT and TabTTC detail grids, and
' saves or loads the body lines as a model in the MODELE and MODELE_DETAIL tables. Each body line
' is held in the Lignes array at the same index as its grid row. Row 0 and the last row, which
' holds the total, are never treated as lines, so body lines run from 1 to Rows - 2. Deleting and
' inserting change the grid row count, shift the Lignes entries and their NumLigne, and redraw the
' touched rows through TabCorp_AfficherLigne. Labels tagged with sTabCorp_Bouton are disposed when
' a deletion or a model load takes their row away. Most handlers that change amounts end with
' Pied_Calculer so the footer follows the new content.
Partial Public Class frmFACT_Modifier
    Inherits System.Windows.Forms.Form

    Private Sub cmdCorp_Ajouter_Ligne_Click(ByVal sender As Object) Handles cmdCorp_Ajouter_Ligne.Click
        TabCorp.Rows = TabCorp.Rows + 1
        TabCorp_AfterAddRow(sender, New C1.Win.C1FlexGrid.RowColEventArgs(TabCorp.Rows - 2, 1))
    End Sub

    Private Sub cmdCorp_Supprimer_Ligne_Click(ByVal sender As Object) Handles cmdCorp_Supprimer_Ligne.Click

        ' Row 0 is never a body line. With Rows at 3 or less, the grid holds only row 0, a single
        ' line at row 1 and the total row, so that last remaining line is kept.
        If TabCorp.Row < 1 Then Exit Sub
        ' Est-ce la dernière ligne ?
        If TabCorp.Row = 1 And TabCorp.Rows <= 3 Then Exit Sub
        ' Si c'est le total alors ne pas le permettre
        If TabCorp.Row = TabCorp.Rows - 1 Then Exit Sub
        If MsgBox("Etes-vous sûr de vouloir supprimer cette ligne ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim C As Integer
        Dim L As Integer
        Dim i As Integer

        C = TabCorp.Col
        L = TabCorp.Row

        i = 0

        ' The shift and the row count change run between BeginInit and EndInit so the grid handles
        ' the redraws as one batch.
        TabCorp.BeginInit()
        TabCorp.Col = 0
        ' Each entry from L onward takes the next one's content and number. At i = Rows - 1 this
        ' reads Lignes(Rows), so the array's upper bound must be at least Rows on entry.
        For i = L To TabCorp.Rows - 1
            Lignes(i) = Lignes(i + 1)
            Lignes(i).NumLigne = i
            TabCorp_AfficherLigne(i, False, False)
        Next

        ' The rows from L on were already redrawn from the shifted array, so lowering the count by
        ' one drops the surplus row at the end.
        TabCorp.Rows -= 1

        ' The upper bound stays one above the new row count, which keeps the Lignes(i + 1) read of
        ' the next deletion in range.
        ReDim Preserve Lignes(TabCorp.Rows + 1)

        ' TabCorp.Rows is now an index past the last row. For example, going from 6 rows to 5
        ' disposes every label tagged with row 5.
        TabCorp_Bouton_Effacer(TabCorp.Rows)

        TabCorp.EndInit()
        TabCorp.AutoSizeRows()
        ' The cursor returns to the same row and column numbers, now showing the line that
        ' followed the deleted one.
        TabCorp.Row = L
        TabCorp.Col = C

        Pied_Calculer()
    End Sub

    ''' <summary>
    ''' Disposes every Label on TabCorp whose Tag is an sTabCorp_Bouton pointing at row Ligne or at
    ''' a column past the last one. GetType comparisons match the exact runtime type only, so
    ''' subclasses of Label are ignored.
    ''' </summary>
    Friend Sub TabCorp_Bouton_Effacer(ByVal Ligne As Integer)
        Dim i As Integer
        Dim Bouton As New Label
        Dim BoutonInfo As New sTabCorp_Bouton

        Dim Rect As New Rectangle

        ' Disposing a control takes it out of TabCorp.Controls and shifts the later indexes, so
        ' after each disposal the scan restarts from index 0. Exit Do is reached only after a full
        ' pass that disposes nothing.
        Do
            For i = 0 To TabCorp.Controls.Count - 1
                If Not IsNothing(TabCorp.Controls(i)) Then
                    If TabCorp.Controls(i).GetType Is Bouton.GetType Then
                        Bouton = TabCorp.Controls(i)
                        If Bouton.Tag.GetType Is BoutonInfo.GetType Then
                            BoutonInfo = Bouton.Tag

                            Rect = TabCorp.GetCellRect(BoutonInfo.Row, BoutonInfo.Col, False)

                            If BoutonInfo.Col > (TabCorp.Cols - 1) Or BoutonInfo.Row = Ligne Then
                                Bouton.Dispose()
                                Continue Do
                            End If

                        End If
                    End If
                End If
            Next
            Exit Do
        Loop

    End Sub

    ''' <summary>
    ''' Builds a blank line numbered Row with the default font and colour and no subtotal flag.
    ''' Every other field keeps its default value.
    ''' </summary>
    Private Function LIGNE_Nouvelle(ByVal Row As Integer) As sTabCorp_Ligne
        Dim LigneNouvelle As New sTabCorp_Ligne

        LigneNouvelle.Police = Police_Defaut
        LigneNouvelle.Police_Couleur = Police_Defaut_Couleur
        LigneNouvelle.NumLigne = Row
        LigneNouvelle.SousTotal = False

        Return LigneNouvelle
    End Function

    ''' <summary>
    ''' Clears the content of the selected line but keeps the row itself. The total row and row 0
    ''' are refused, as in deletion.
    ''' </summary>
    Private Sub cmdCorp_Ligne_Effacer_Click(ByVal sender As Object) Handles cmdCorp_Ligne_Effacer.Click
        If TabCorp.Row < 1 Then Exit Sub
        ' Si c'est le total alors ne pas le permettre
        If TabCorp.Row = TabCorp.Rows - 1 Then Exit Sub
        If MsgBox("Etes-vous sûr de vouloir effacer le contenu de cette ligne ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        TabCorp.Col = 0

        Dim Row As Integer
        Dim Col As Integer

        Row = TabCorp.Row
        Lignes(Row) = LIGNE_Nouvelle(Row)

        ' TabCorp_Structure is read from 1 to Count, matching grid column numbers. The image is
        ' cleared only in columns of type ART_Nom.
        For Col = 1 To TabCorp_Structure.Count
            With CType(TabCorp_Structure.Item(Col), sTabCorp_Colonne)
                If .Type = Declaration.eTabCorp_TypeColonne.ART_Nom Then
                    IMAGE_Effacer(TabCorp.Row, Col)
                End If
            End With
        Next

        TabCorp_AfficherLigne(Row, True, True)
    End Sub

    ''' <summary>
    ''' Inserts a blank line at the selected row. It appends a row through the add handler, then
    ''' moves every line from the selected one down by one.
    ''' </summary>
    Private Sub cmdCorp_Inserer_Ligne_Click(ByVal sender As Object) Handles cmdCorp_Inserer_Ligne.Click
        If TabCorp.Row < 1 Then Exit Sub
        ' Si c'est le total alors ne pas le permettre
        If TabCorp.Row = TabCorp.Rows - 1 Then Exit Sub

        Dim Row As Integer
        Dim i As Integer
        Dim Col As Integer

        Row = TabCorp.Row
        TabCorp.Col = 0

        Call cmdCorp_Ajouter_Ligne_Click(sender)

        For i = TabCorp.Rows - 3 To Row Step -1
            Lignes(i + 1) = Lignes(i)
            Lignes(i + 1).NumLigne = i + 1

            TabCorp_AfficherLigne(i + 1, False, False)
        Next i

        ReDim Preserve Lignes(TabCorp.Rows)

        Lignes(Row) = LIGNE_Nouvelle(Row)

        For Col = 1 To TabCorp_Structure.Count
            With CType(TabCorp_Structure.Item(Col), sTabCorp_Colonne)
                If .Type = Declaration.eTabCorp_TypeColonne.ART_Nom Then
                    IMAGE_Effacer(TabCorp.Row, Col)
                End If
            End With
        Next

        TabCorp_AfficherLigne(Row, False, False)
        TabCorp.AutoSizeRows()
        Pied_Calculer()

    End Sub

    Private Sub cmdCorp_Ligne_Effacer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCorp_Ligne_Effacer.Load

    End Sub

    Private Sub cmdCorp_Enregistrer_Modele_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCorp_Enregistrer_Modele.Load

    End Sub

    ''' <summary>
    ''' Writes the current body lines as a model. The dialog is preloaded with Modele_ID, and the
    ''' model name box's Tag tells whether an existing model is overwritten or a new one is created.
    ''' </summary>
    Private Sub cmdCorp_Enregistrer_Modele_Click(ByVal sender As Object) Handles cmdCorp_Enregistrer_Modele.Click
        Dim Modele_Enregistrer As New frmMODELE_Enregistrer

        Modele_Enregistrer.ChargeModele(Modele_ID)

        If Modele_Enregistrer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Cursor = Cursors.WaitCursor


            Dim DB As ClsDatabase
            Dim i As Integer

            Dim Type As String
            Dim ART_ID As String
            Dim ART_Num As String
            Dim ART_Libelle As String
            Dim QTE As String
            Dim Unite As String
            Dim PUHT As String
            Dim PUTTC As String
            Dim RemiseHT As String
            Dim RemiseTTC As String
            Dim TVAID As String
            Dim MontantTVA As String
            Dim MontantHT As String
            Dim MontantTTC As String
            Dim Label1 As String
            Dim NumLigne As String
            Dim TxRemise As String
            Dim Police_Nom As String
            Dim Police_Taille As String
            Dim Police_Bold As String
            Dim Police_Italic As String
            Dim Police_Color As String
            Dim IsSousTotal As String

            Dim DB_Erreur As String = ""
            DB = New ClsDatabase(DB_Erreur)

            Dim TVA As New clsTVA

            ' A Tag other than "-1" names an existing model. Its detail rows are deleted and its
            ' ID is reused, so the save replaces the model's lines instead of adding to them.
            If Modele_Enregistrer.txtModele_Nom.Tag <> "-1" Then
                DB.SQL = "DELETE * FROM MODELE_DETAIL WHERE MODELE_ID=" & Modele_Enregistrer.txtModele_Nom.Tag
                DB.Execute()

                Modele_ID = Modele_Enregistrer.txtModele_Nom.Tag
            Else
                ' Insert is given the key column and the table, and its result becomes Modele_ID
                ' for the detail rows written below.
                DB.SQL = "INSERT INTO MODELE (MODELE_Libelle) VALUES ('" & Modele_Enregistrer.txtModele_Nom.TextSQL() & "')"
                Modele_ID = DB.Insert("MODELE_ID", "MODELE")
            End If

            ' Only rows 1 to Rows - 2 are saved, leaving out row 0 and the total row.
            For i = 1 To TabCorp.Rows - 2
                Type = Lignes(i).Type
                ART_ID = Lignes(i).ART_ID
                ' Text fields double every single quote because they are placed between quotes in
                ' the SQL text. Numbers go through FormatNombreSQL instead.
                ART_Num = Replace(Lignes(i).ART_Num, "'", "''")
                ART_Libelle = Replace(Lignes(i).ART_Nom, "'", "''")
                QTE = FormatNombreSQL(Lignes(i).Qte)
                Unite = Replace(Lignes(i).Unite, "'", "''")
                PUHT = FormatNombreSQL(Lignes(i).PUHT)
                PUTTC = FormatNombreSQL(Lignes(i).PUTTC)
                RemiseHT = FormatNombreSQL(Lignes(i).RemiseHT)
                RemiseTTC = FormatNombreSQL(Lignes(i).RemiseTTC)
                ' The VAT rate is stored as its ID from clsTVA.GetID, and the load turns it back
                ' into a rate with GetTaux.
                TVAID = TVA.GetID(Lignes(i).TxTVA)
                MontantTVA = FormatNombreSQL(Lignes(i).MontantTVA)
                MontantHT = FormatNombreSQL(Lignes(i).MontantHT)
                MontantTTC = FormatNombreSQL(Lignes(i).MontantTTC)
                Label1 = Replace(Lignes(i).ColPerso, "'", "''")
                NumLigne = Lignes(i).NumLigne
                TxRemise = FormatNombreSQL(Lignes(i).TxRemise)
                Police_Nom = Replace(Lignes(i).Police.Name, "'", "''")
                ' CInt rounds the font size to a whole number, so an 8.25-point font is saved as 8
                ' and reloads at 8 points.
                Police_Taille = CInt(Lignes(i).Police.Size)
                Police_Bold = IIf(Lignes(i).Police.Bold, "1", "0")
                Police_Italic = IIf(Lignes(i).Police.Italic, "1", "0")
                Police_Color = GetDBFromColor(Lignes(i).Police_Couleur)
                IsSousTotal = IIf(Lignes(i).SousTotal, "1", "0")

                DB.SQL = "INSERT INTO MODELE_DETAIL (MODELE_ID, NumLigne, Type, ART_ID, ART_Reference, "
                DB.SQL &= "ART_Libelle, Qte, Unite_Libelle, PuHT, PuTTC, RemiseHT, RemiseTTC, TVA_ID, "
                DB.SQL &= "MontantTVA, MontantHT, MontantTTC, ColPerso, TxRemise, Police_Nom, Police_Taille, "
                DB.SQL &= "Police_Bold, Police_Italic, Police_Color, IsSousTotal) VALUES (" & Modele_ID & "," & NumLigne
                DB.SQL &= "," & Type & "," & ART_ID & ",'" & ART_Num & "','" & ART_Libelle & "',"
                DB.SQL &= QTE & ",'" & Unite & "'," & PUHT & "," & PUTTC & "," & RemiseHT
                DB.SQL &= "," & RemiseTTC & "," & TVAID & "," & MontantTVA & "," & MontantHT
                DB.SQL &= "," & MontantTTC & ",'" & Label1 & "'," & TxRemise & ",'" & Police_Nom
                DB.SQL &= "'," & Police_Taille & "," & Police_Bold & "," & Police_Italic & ",'"
                DB.SQL &= Police_Color & "'," & IsSousTotal & ")"
                DB.Execute()
            Next i

            DB.Dispose()
            DB = Nothing
            TVA = Nothing
            Cursor = Cursors.Default
        End If

        Modele_Enregistrer.Dispose()
        Modele_Enregistrer = Nothing
    End Sub

    Private Sub cmdCorp_Ouvrir_Modele_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCorp_Ouvrir_Modele.Load

    End Sub

    ''' <summary>
    ''' Replaces the grid content with the lines of the model picked in the dialog and makes that
    ''' model the current Modele_ID.
    ''' </summary>
    Private Sub cmdCorp_Ouvrir_Modele_Click(ByVal sender As Object) Handles cmdCorp_Ouvrir_Modele.Click
        Dim Modele_Ouvrir As New frmMODELE_Ouvrir

        Modele_Ouvrir.ChargeModele(-1)

        If Modele_Ouvrir.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Cursor = Cursors.WaitCursor

            Dim DB As ClsDatabase
            Dim i As Integer

            Dim Police_Nom As String
            Dim Police_Tail As Single
            Dim Police_Bold As Integer
            Dim Police_Ital As Integer
            Dim L As Integer
            Dim TVA As New clsTVA

            Dim DB_Erreur As String = ""
            DB = New ClsDatabase(DB_Erreur)

            Modele_ID = CType(Modele_Ouvrir.lstModele.SelectedItem, ClsItem).ID

            ' Ordering by NumLigne lets the grid grow one row per record while the records are
            ' read.
            DB.SQL = "SELECT * FROM MODELE_DETAIL WHERE MODELE_ID=" & Modele_ID & " ORDER BY NumLigne"
            DB.Reader()

            ' This uses the row count from before the reset, removing the labels of each old body
            ' line before the grid shrinks to row 0 alone.
            For i = 1 To TabCorp.Rows - 2
                TabCorp_Bouton_Effacer(i)
            Next i

            TabCorp.Rows = 1
            Do While DB.Reader_Next
                ' Each record sets the row count to NumLigne + 2, so it lands at row NumLigne with
                ' one row after it for the total. For example, NumLigne 1 gives 3 rows and row 1,
                ' and NumLigne 2 gives 4 rows and row 2. The last record fixes the final size.
                TabCorp.Rows = DB.Read("NumLigne") + 2
                L = TabCorp.Rows - 2
                TabCorp_AfterAddRow(sender, New C1.Win.C1FlexGrid.RowColEventArgs(L, 1))

                Lignes(L).ART_ID = DB.Read("ART_ID")
                Lignes(L).ART_Num = DB.Read("ART_Reference")
                Lignes(L).ART_Nom = DB.Read("ART_Libelle")
                Lignes(L).ColPerso = DB.Read("ColPerso")
                Lignes(L).MontantHT = DB.Read("MontantHT")
                Lignes(L).MontantTTC = DB.Read("MontantTTC")
                Lignes(L).MontantTVA = DB.Read("MontantTVA")
                Lignes(L).NumLigne = DB.Read("NumLigne")
                Police_Nom = DB.Read("POLICE_Nom")
                Police_Tail = DB.Read("POLICE_TAILLE")
                Police_Bold = DB.Read("POLICE_BOLD")
                Police_Ital = DB.Read("POLICE_ITALIC")

                ' The font is rebuilt from its name, size and two 0/1 flags. If either flag holds
                ' another value, no branch matches and Police is not reassigned here.
                If Police_Bold = 1 And Police_Ital = 1 Then
                    Lignes(L).Police = New Font(Police_Nom, Police_Tail, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
                ElseIf Police_Bold = 0 And Police_Ital = 1 Then
                    Lignes(L).Police = New Font(Police_Nom, Police_Tail, FontStyle.Italic, GraphicsUnit.Point)
                ElseIf Police_Bold = 0 And Police_Ital = 0 Then
                    Lignes(L).Police = New Font(Police_Nom, Police_Tail, FontStyle.Regular, GraphicsUnit.Point)
                ElseIf Police_Bold = 1 And Police_Ital = 0 Then
                    Lignes(L).Police = New Font(Police_Nom, Police_Tail, FontStyle.Bold, GraphicsUnit.Point)
                End If
                Lignes(L).Police_Couleur = GetColorFromBD(DB.Read("POLICE_COLOR"))
                Lignes(L).PUHT = DB.Read("PUHT")
                Lignes(L).PUTTC = DB.Read("PUTTC")
                Lignes(L).Qte = DB.Read("QTE")
                Lignes(L).RemiseHT = DB.Read("RemiseHT")
                Lignes(L).RemiseTTC = DB.Read("RemiseTTC")
                ' IsSousTotal is stored as 1 or 0, and only 1 sets the subtotal flag.
                Lignes(L).SousTotal = IIf(DB.Read("IsSousTotal") = 1, True, False)
                Lignes(L).TxRemise = DB.Read("TxRemise")
                Lignes(L).TxTVA = TVA.GetTaux(DB.Read("TVA_ID"))
                Lignes(L).Type = DB.Read("Type")
                Lignes(L).Unite = DB.Read("Unite_Libelle")

                TabCorp_AfficherLigne(L, False, False)
            Loop
            DB.Reader_Close()

            DB.Dispose()
            DB = Nothing
            TVA = Nothing

            Pied_Calculer()
            TabCorp.AutoSizeRows()

            Cursor = Cursors.Default
        End If

        Modele_Ouvrir.Dispose()
        Modele_Ouvrir = Nothing

    End Sub

    Private Sub cmdCorp_Ajouter_Ligne_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCorp_Ajouter_Ligne.Load

    End Sub

    Private Sub cmdCorp_Supprimer_Ligne_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCorp_Supprimer_Ligne.Load

    End Sub

    Private Sub CmdReferenceAjouter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdReferenceAjouter.Load

    End Sub

    Private Sub cmdHT_Ajouter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHT_Ajouter.Load

    End Sub

    ''' <summary>
    ''' Appends a row to TabHT, moves the cursor to its first column and opens the editor there at
    ''' once.
    ''' </summary>
    Private Sub cmdHT_Ajouter_Click(ByVal sender As Object) Handles cmdHT_Ajouter.Click
        Dim i As Integer

        i = TabHT.Rows

        TabHT.Rows = TabHT.Rows + 1

        TabHT.Row = TabHT.Rows - 1
        TabHT.Col = 0
        TabHT.AutoSizeCol(TabHT.Cols - 1)
        TabHT.EditCell()
    End Sub

    Private Sub cmdTTC_Ajouter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTTC_Ajouter.Load

    End Sub

    Private Sub CmdReferenceSupprimer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdReferenceSupprimer.Load

    End Sub

    Private Sub cmdHT_Supprimer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHT_Supprimer.Load

    End Sub

    ''' <summary>
    ''' Row 1 of the HT detail can never be removed, only row 2 onward. The whole row is selected
    ''' before RemoveItem, and the totals are recomputed after it.
    ''' </summary>
    Private Sub cmdHT_Supprimer_Click(ByVal sender As Object) Handles cmdHT_Supprimer.Click
        If TabHT.Row < 1 Then Exit Sub
        If TabHT.Row = 1 Then
            MsgBox("Vous ne pouvez pas enlever cette ligne de détail !" & vbNewLine & "Si celle si ne comporte pas de montant alors ne sera pas visible lors des éditions.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If MsgBox("Etes-vous sûr de vouloir supprimer cette ligne du détail HT ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim L As Integer
        TabHT.Col = 0
        TabHT.ColSel = TabHT.Cols - 1
        L = TabHT.Row

        TabHT.RemoveItem(L)
        Pied_Calculer()
    End Sub

    Private Sub cmdTTC_Supprimer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTTC_Supprimer.Load

    End Sub

    ''' <summary>
    ''' Same rule as the HT detail: row 1 is kept, and any later row can be removed after
    ''' confirmation.
    ''' </summary>
    Private Sub cmdTTC_Supprimer_Click(ByVal sender As Object) Handles cmdTTC_Supprimer.Click
        If TabTTC.Row < 1 Then Exit Sub
        If TabTTC.Row = 1 Then
            MsgBox("Vous ne pouvez pas enlever cette ligne de détail !" & vbNewLine & "Si celle si ne comporte pas de montant alors ne sera pas visible lors des éditions.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If MsgBox("Etes-vous sûr de vouloir supprimer cette ligne du détail TTC ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim L As Integer
        TabTTC.Col = 0
        TabTTC.ColSel = TabTTC.Cols - 1
        L = TabTTC.Row

        TabTTC.RemoveItem(L)
        Pied_Calculer()

    End Sub

    ''' <summary>
    ''' Appends a row to TabTTC, moves the cursor to its first column and opens the editor there.
    ''' </summary>
    Private Sub cmdTTC_Ajouter_Click(ByVal sender As Object) Handles cmdTTC_Ajouter.Click
        Dim i As Integer

        i = TabTTC.Rows

        TabTTC.Rows = TabTTC.Rows + 1

        TabTTC.Row = TabTTC.Rows - 1
        TabTTC.Col = 0
        TabTTC.AutoSizeCol(TabTTC.Cols - 1)
        TabTTC.EditCell()
    End Sub

    ''' <summary>
    ''' Shared by TabHT and TabTTC. Column 0 is cut to its first 20 characters. Columns 1 and 2 are
    ''' parsed with FaireNombre, shown empty when the value is 0 and formatted otherwise, and then
    ''' the footer is recomputed.
    ''' </summary>
    Private Sub TabHT_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabHT.AfterEdit, TabTTC.AfterEdit
        Dim Tab As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Dim Valeur As Decimal
        Tab = sender

        If e.Col = 0 Then
            If Len(Tab(e.Row, e.Col)) > 0 Then
                Tab(e.Row, e.Col) = Mid(Tab(e.Row, e.Col), 1, 20)
            End If
        ElseIf e.Col = 1 Then
            Valeur = FaireNombre(Tab(e.Row, e.Col))
            ' Blanking a zero in column 1 is what unlocks column 2 again, since BeforeEdit only
            ' blocks column 2 while column 1 is non-empty.
            If Valeur = 0 Then
                Tab(e.Row, e.Col) = ""
            Else
                Tab(e.Row, e.Col) = FormatNombre(Valeur)
            End If
            Pied_Calculer()
        ElseIf e.Col = 2 Then
            Valeur = FaireNombre(Tab(e.Row, e.Col))
            If Valeur = 0 Then
                Tab(e.Row, e.Col) = ""
            Else
                Tab(e.Row, e.Col) = FormatNombre(Valeur)
            End If
            Pied_Calculer()
        End If
    End Sub

    ''' <summary>
    ''' Column 2 cannot be edited while column 1 holds text, because that amount is derived from
    ''' column 1. Setting e.Cancel stops the editor from opening.
    ''' </summary>
    Private Sub TabHT_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabHT.BeforeEdit, TabTTC.BeforeEdit
        Dim Tab As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Tab = sender

        If e.Col = 2 And Tab.Item(e.Row, 1) <> "" Then
            MsgBox("Vous ne pouvez pas modifier ce montant car il est calculé suivant le pourcentage." & vbNewLine & "Pour modifier ce montant vous devez d'abord effacer le pourcentage de la ligne.")
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Setting DialogResult before Close makes a caller that used ShowDialog receive Cancel.
    ''' </summary>
    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


End Class
