' Handles the line-editing commands of a quote form. These cover adding, inserting, deleting and
' clearing rows of the body grid TabCorp, saving its rows as a reusable template and loading one
' back, and editing the HT and TTC detail grids. TabCorp and the Lignes array are kept in step,
' since grid row i is drawn from Lignes(i). Every operation that shifts rows therefore copies
' array entries, renumbers NumLigne and redraws each moved row through TabCorp_AfficherLigne. Row
' 0 is the header and the last grid row is excluded from editing and saving. Pied_Calculer is
' called after changes so the footer totals follow the grid.
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports C1.C1Excel
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Management

Partial Public Class frmDEVIS_Modifier
    Inherits System.Windows.Forms.Form

#Region "DECLARATIONS"

#End Region

#Region "EVENEMENTS"

    ''' <summary>
    ''' Appends a row, then raises TabCorp_AfterAddRow for index Rows - 2, so the new row sits just
    ''' before the last row. For example, Rows goes from 5 to 6 and the event fires for row 4,
    ''' leaving row 5 still last.
    ''' </summary>
    Private Sub cmdCorp_Ajouter_Ligne_Click(ByVal sender As Object) Handles cmdCorp_Ajouter_Ligne.Click
        Dim A As RowColEventArgs
        TabCorp.Rows += 1
        A = New RowColEventArgs(TabCorp.Rows - 2, 1)
        TabCorp_AfterAddRow(sender, A)
    End Sub

    ''' <summary>
    ''' Deletes the selected body row by moving every later Lignes entry up by one, then dropping
    ''' the grid's final row.
    ''' </summary>
    Private Sub cmdCorp_Supprimer_Ligne_Click(ByVal sender As Object) Handles cmdCorp_Supprimer_Ligne.Click
        Dim iCol As Integer
        Dim iRow As Integer
        Dim i As Integer

        ' Row 0 is the header and row 1 is never deleted.
        If TabCorp.Row < 2 Then Exit Sub
        If TabCorp.Row = 1 And TabCorp.Rows <= 3 Then Exit Sub
        ' The last grid row is not a deletable line.
        If TabCorp.Row = TabCorp.Rows - 1 Then Exit Sub
        If MsgBox("Etes-vous sûr de vouloir supprimer cette ligne ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        iCol = TabCorp.Col
        iRow = TabCorp.Row
        i = 0
        ' Redrawing is suspended while several rows are rewritten one after another.
        TabCorp.BeginInit()
        TabCorp.Col = 0
        For i = iRow To TabCorp.Rows - 1
            Lignes(i) = Lignes(i + 1)
            Lignes(i).NumLigne = i
            TabCorp_AfficherLigne(i, False, False)
        Next
        TabCorp.Rows -= 1

        ' After the shrink, the array keeps its upper bound at Rows + 1, which gives the next
        ' delete or insert one spare slot beyond the grid.
        ReDim Preserve Lignes(TabCorp.Rows + 1)
        ' Removes the button labels still attached to the row index that no longer exists after
        ' the shrink.
        TabCorp_Bouton_Effacer(TabCorp.Rows)
        TabCorp.EndInit()
        TabCorp.AutoSizeRows()
        ' The cursor is restored to the same cell position, which now holds the line that followed
        ' the deleted one.
        TabCorp.Row = iRow
        TabCorp.Col = iCol
        Pied_Calculer()
    End Sub

    ''' <summary>
    ''' Removes the Label controls placed on TabCorp whose Tag holds a button descriptor for row
    ''' Ligne, or for a column beyond the grid's last column. Disposing a control removes it from
    ''' the Controls collection and shifts the remaining indexes. For that reason each removal
    ''' restarts the scan from index 0. The loop ends only after a full pass disposes nothing.
    ''' </summary>
    Friend Sub TabCorp_Bouton_Effacer(ByVal Ligne As Integer)
        Dim i As Integer
        ' This fresh Label only provides the Label type for the comparison until a matching
        ' control replaces it.
        Dim tmplabel As New Label
        Dim tmpbouton As sTabCorp_Bouton
        Dim rDummy As Rectangle
        Do
            For i = 0 To TabCorp.Controls.Count - 1
                If Not IsNothing(TabCorp.Controls.Item(i)) Then
                    ' si la variable contient déjà un objet
                    If TabCorp.Controls.Item(i).GetType Is tmplabel.GetType Then
                        ' si cet objet est aussi de type label
                        tmplabel = TabCorp.Controls.Item(i)
                        If tmplabel.Tag.GetType Is tmpbouton.GetType Then
                            tmpbouton = tmplabel.Tag
                            rDummy = TabCorp.GetCellRect(tmpbouton.Row, tmpbouton.Col, False)
                            ' A column past Cols - 1 means the button's column no longer exists,
                            ' so its label is removed whatever its row.
                            If tmpbouton.Col > TabCorp.Cols - 1 Or tmpbouton.Row = Ligne Then
                                tmplabel.Dispose()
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
    ''' Builds a blank line numbered Row with the default font and color and no subtotal flag. All
    ''' other fields keep their default values.
    ''' </summary>
    Private Function LIGNE_Nouvelle(ByVal Row As Integer) As sTabCorp_Ligne
    Dim tmp As New sTabCorp_Ligne
        tmp.Police = Police_Defaut
        tmp.Police_Couleur = Police_Defaut_Couleur
        tmp.NumLigne = Row
        tmp.SousTotal = False
        Return tmp
    End Function

    ''' <summary>
    ''' Clears the selected body line without removing it, so the rows below keep their positions.
    ''' </summary>
    Private Sub cmdCorp_Ligne_Effacer_Click(ByVal sender As Object) Handles cmdCorp_Ligne_Effacer.Click
        If TabCorp.Row < 1 Then Exit Sub
        If TabCorp.Row = TabCorp.Rows - 1 Then Exit Sub
        If MsgBox("Etes-vous sûr de vouloir effacer le contenu de cette ligne ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim Ligne As Integer
        Dim Colonne As Integer
        TabCorp.Col = 0
        Ligne = TabCorp.Row
        ' The entry is replaced with a blank line that keeps the same number.
        Lignes(Ligne) = LIGNE_Nouvelle(Ligne)
        ' TabCorp_Structure is walked from 1 to Count. Only columns of type ART_Nom have an image
        ' to clear.
        For Colonne = 1 To TabCorp_Structure.Count
            Dim tmp As sTabCorp_Colonne = TabCorp_Structure.Item(Colonne)
            If tmp.Type = Declaration.eTabCorp_TypeColonne.ART_Nom Then
                IMAGE_Effacer(TabCorp.Row, Colonne)
            End If
        Next
        TabCorp_AfficherLigne(Ligne, True, True)
    End Sub

    ''' <summary>
    ''' Inserts a blank line at the selected row by first appending a row at the end, then shifting
    ''' every entry from the selection downward by one.
    ''' </summary>
    Private Sub cmdCorp_Inserer_Ligne_Click(ByVal sender As Object) Handles cmdCorp_Inserer_Ligne.Click
    Dim i As Integer
    Dim NewRow As Integer
    Dim iCol As Integer
        If TabCorp.Row < 1 Then Exit Sub
        If TabCorp.Row = TabCorp.Rows - 1 Then Exit Sub
        NewRow = TabCorp.Row
        TabCorp.Col = 0
        Call cmdCorp_Ajouter_Ligne_Click(sender)
        ' The loop runs backward so that each entry is copied before it is overwritten. Example:
        ' the selection is row 2 and Rows grows from 6 to 7. The loop starts at 4, the old
        ' next-to-last row, and copies 4 to 5, 3 to 4 and 2 to 3.
        For i = TabCorp.Rows - 3 To NewRow Step -1
            Lignes(i + 1) = Lignes(i)
            Lignes(i + 1).NumLigne = i + 1
            TabCorp_AfficherLigne(i + 1, False, False)
        Next

        ' Resizes the array so its upper bound equals the new row count before the freed slot is
        ' refilled.
        ReDim Preserve Lignes(TabCorp.Rows)
        ' The selected row gets a fresh blank line, while its old content now sits one row lower.
        Lignes(NewRow) = LIGNE_Nouvelle(NewRow)
        For iCol = 1 To TabCorp_Structure.Count
            Dim tmp As sTabCorp_Colonne = TabCorp_Structure.Item(iCol)
            If tmp.Type = Declaration.eTabCorp_TypeColonne.ART_Nom Then
                IMAGE_Effacer(TabCorp.Row, iCol)
            End If
        Next
        TabCorp_AfficherLigne(NewRow, False, False)

        TabCorp.AutoSizeRows()
        Pied_Calculer()
    End Sub

    Private Sub cmdCorp_Ligne_Effacer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCorp_Ligne_Effacer.Load
    End Sub

    Private Sub cmdCorp_Enregistrer_Modele_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCorp_Enregistrer_Modele.Load
    End Sub

    ''' <summary>
    ''' Saves the body lines as a template. An existing template chosen in the dialog has its detail
    ''' rows replaced, and a new name creates a MODELE record first. Modele_ID is updated either
    ''' way, so a later save offers the same template.
    ''' </summary>
    Private Sub cmdCorp_Enregistrer_Modele_Click(ByVal sender As Object) Handles cmdCorp_Enregistrer_Modele.Click
    Dim Form As frmMODELE_Enregistrer
        Form = New frmMODELE_Enregistrer
        Form.ChargeModele(Modele_ID)
        If Form.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim i As Integer
            Dim type As String
            Dim ID As String
            Dim Art_Num As String
            Dim Art_Lib As String
            Dim Qte As String
            Dim Unite As String
            Dim PUHT As String
            Dim PUTTC As String
            Dim RemiseHT As String
            Dim RemiseTTC As String
            Dim TVA_ID As String
            Dim MontantTVA As String
            Dim MontantHT As String
            Dim MontantTTC As String
            Dim ColPerso As String
            Dim NumLigne As String
            Dim TxRemise As String
            Dim Police_Nom As String
            Dim Police_Size As String
            Dim Police_Bold As String
            Dim Police_Italic As String
            Dim Police_Color As String
            Dim IsSousTotal As String
            Dim DB As ClsDatabase
            Dim TVA As clsTVA

            Cursor = Cursors.WaitCursor

            DB = New ClsDatabase("")
            TVA = New clsTVA

            ' A Tag of "-1" marks a new template, and any other Tag is the ID of an existing one.
            If Form.txtModele_Nom.Tag <> "-1" Then
                DB.SQL = "DELETE * FROM MODELE_DETAIL WHERE MODELE_ID=" & Form.txtModele_Nom.Tag
                DB.Execute()
                Modele_ID = Form.txtModele_Nom.Tag
            Else
                'EST UN NOUVEAU MODELE
                DB.SQL = "INSERT INTO MODELE (MODELE_Libelle) VALUES ('" & Form.txtModele_Nom.TextSQL & "')"
                ' DB.Insert returns the ID of the MODELE row just created, and each detail row
                ' below is tied to that ID.
                Modele_ID = DB.Insert("MODELE_ID", "MODELE")
            End If

            ' Rows 1 to Rows - 2 are saved, which skips the header and the last grid row.
            For i = 1 To TabCorp.Rows - 2
                ''''''''------------------''''''''''
                '''''''' ENREGISTRE LA LIGNE ''''''''
                ''''''''------------------''''''''
                type = Lignes(i).Type
                ID = Lignes(i).ART_ID
                ' Single quotes are doubled because these texts are placed inside quoted SQL
                ' literals.
                Art_Num = Replace(Lignes(i).ART_Num, "'", "''")
                Art_Lib = Replace(Lignes(i).ART_Nom, "'", "''")
                ' Numeric fields go through FormatNombreSQL so they can be written unquoted into
                ' the statement.
                Qte = FormatNombreSQL(Lignes(i).Qte)
                Unite = Replace(Lignes(i).Unite, "'", "''")
                PUHT = FormatNombreSQL(Lignes(i).PUHT)
                PUTTC = FormatNombreSQL(Lignes(i).PUTTC)
                RemiseHT = FormatNombreSQL(Lignes(i).RemiseHT)
                RemiseTTC = FormatNombreSQL(Lignes(i).RemiseTTC)
                ' The VAT rate is stored by its ID, and loading turns it back into a rate with
                ' clsTVA.GetTaux.
                TVA_ID = TVA.GetID(Lignes(i).TxTVA)
                MontantTVA = FormatNombreSQL(Lignes(i).MontantTVA)
                MontantHT = FormatNombreSQL(Lignes(i).MontantHT)
                MontantTTC = FormatNombreSQL(Lignes(i).MontantTTC)
                ColPerso = Replace(Lignes(i).ColPerso, "'", "''")
                NumLigne = Lignes(i).NumLigne
                TxRemise = FormatNombreSQL(Lignes(i).TxRemise)
                'POLICE
                Police_Nom = Replace(Lignes(i).Police.Name, "'", "''")
                ' CInt rounds the font size to a whole number, so 10.5 is stored as 10 and 11.5 as
                ' 12.
                Police_Size = CInt(Lignes(i).Police.Size)
                ' Boolean flags are stored as 1 or 0, and loading compares them against these
                ' values.
                Police_Bold = IIf(Lignes(i).Police.Bold, "1", "0")
                Police_Italic = IIf(Lignes(i).Police.Italic, "1", "0")
                Police_Color = GetDBFromColor(Lignes(i).Police_Couleur)
                IsSousTotal = IIf(Lignes(i).SousTotal, "1", "0")

                ''''''''------------------''''''''''
                '''''''' ENREGISTRE LA LIGNE ''''''''
                ''''''''------------------''''''''

                DB.SQL = "INSERT INTO MODELE_DETAIL (MODELE_ID, NumLigne, Type, ART_ID, ART_Reference, "
                DB.SQL &= "ART_Libelle, Qte, Unite_Libelle, PuHT, PuTTC, RemiseHT, RemiseTTC, TVA_ID, "
                DB.SQL &= "MontantTVA, MontantHT, MontantTTC, ColPerso, TxRemise, Police_Nom, Police_Taille, "
                DB.SQL &= "Police_Bold, Police_Italic, Police_Color, IsSousTotal) VALUES (" & Modele_ID & "," & NumLigne
                DB.SQL &= "," & type & "," & ID & ",'" & Art_Num & "','" & Art_Lib & "',"
                DB.SQL &= Qte & ",'" & Unite & "'," & PUHT & "," & PUTTC & "," & RemiseHT
                DB.SQL &= "," & RemiseTTC & "," & TVA_ID & "," & MontantTVA & "," & MontantHT
                DB.SQL &= "," & MontantTTC & ",'" & ColPerso & "'," & TxRemise & ",'" & Police_Nom
                DB.SQL &= "'," & Police_Size & "," & Police_Bold & "," & Police_Italic & ",'"
                DB.SQL &= Police_Color & "'," & IsSousTotal & ")"
                DB.Execute()
            Next

            DB.Dispose()
            DB = Nothing
            TVA = Nothing
            Cursor = Cursors.Default
        End If
        ' The dialog is disposed whether the save was confirmed or cancelled.
        Form.Dispose() : Form = Nothing
    End Sub

    Private Sub cmdCorp_Ouvrir_Modele_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCorp_Ouvrir_Modele.Load
    End Sub

    ''' <summary>
    ''' Replaces the body grid with the lines of a template chosen in the dialog, read in NumLigne
    ''' order.
    ''' </summary>
    Private Sub cmdCorp_Ouvrir_Modele_Click(ByVal sender As Object) Handles cmdCorp_Ouvrir_Modele.Click
    Dim Form As frmMODELE_Ouvrir
        Form = New frmMODELE_Ouvrir
        Form.ChargeModele(-1)
        If Form.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim i As Integer
            Dim Index As Integer
            Dim Police_Nom As String
            Dim Police_Size As Single
            Dim Police_Bold As Integer
            Dim Police_Italic As Integer
            Dim DB As ClsDatabase
            Dim TVA As clsTVA
            Dim iRow As Integer

            Cursor = Cursors.WaitCursor

            DB = New ClsDatabase("")
            TVA = New clsTVA
            ' The template ID comes from the ClsItem selected in the dialog's list.
            Modele_ID = CType(Form.lstModele.SelectedItem, ClsItem).ID

            DB.SQL = "SELECT * FROM MODELE_DETAIL WHERE MODELE_ID=" & Modele_ID & " ORDER BY NumLigne"
            DB.Reader()

            ' Button labels of every current body row are removed before the grid is cut back to
            ' its header.
            For iRow = 1 To TabCorp.Rows - 2
                Call TabCorp_Bouton_Effacer(iRow)
            Next

            TabCorp.Rows = 1

            Do While DB.Reader_Next
                ' The grid is sized so the record's row index equals its NumLigne. Example:
                ' NumLigne 3 sets Rows to 5, so Index is 3 and row 4 stays last. Ordering by
                ' NumLigne makes the grid grow as records arrive.
                TabCorp.Rows = DB.Read("NumLigne") + 2

                Index = TabCorp.Rows - 2
                ' The row is set up through the same event as a manually added row, and then its
                ' fields are filled from the record.
                Call TabCorp_AfterAddRow(sender, New RowColEventArgs(Index, 1))

                Lignes(Index).ART_ID = DB.Read("ART_ID")
                Lignes(Index).ART_Num = DB.Read("ART_Reference")
                Lignes(Index).ART_Nom = DB.Read("ART_Libelle")
                Lignes(Index).ColPerso = DB.Read("ColPerso")
                Lignes(Index).MontantHT = DB.Read("MontantHT")
                Lignes(Index).MontantTTC = DB.Read("MontantTTC")
                Lignes(Index).MontantTVA = DB.Read("MontantTVA")

                Lignes(Index).NumLigne = DB.Read("NumLigne")
                'POLICE
                Police_Nom = CStr(DB.Read("POLICE_Nom"))
                Police_Size = CSng(DB.Read("POLICE_TAILLE"))
                Police_Bold = DB.Read("POLICE_BOLD")
                Police_Italic = DB.Read("POLICE_ITALIC")
                ' The font style is built from the two stored flags, and only the four
                ' combinations of 0 and 1 are handled.
                If Police_Bold = 1 And Police_Italic = 1 Then
                    Lignes(Index).Police = New Font(Police_Nom, Police_Size, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
                ElseIf Police_Bold = 0 And Police_Italic = 1 Then
                    Lignes(Index).Police = New Font(Police_Nom, Police_Size, FontStyle.Italic, GraphicsUnit.Point)
                ElseIf Police_Bold = 0 And Police_Italic = 0 Then
                    Lignes(Index).Police = New Font(Police_Nom, Police_Size, FontStyle.Regular, GraphicsUnit.Point)
                ElseIf Police_Bold = 1 And Police_Italic = 0 Then
                    Lignes(Index).Police = New Font(Police_Nom, Police_Size, FontStyle.Bold, GraphicsUnit.Point)
                End If

                Lignes(Index).Police_Couleur = GetColorFromBD(DB.Read("POLICE_COLOR"))

                Lignes(Index).PUHT = DB.Read("PUHT")
                Lignes(Index).PUTTC = DB.Read("PUTTC")
                Lignes(Index).Qte = DB.Read("QTE")
                Lignes(Index).RemiseHT = DB.Read("RemiseHT")
                Lignes(Index).RemiseTTC = DB.Read("RemiseTTC")
                ' A stored value of 1 marks the line as a subtotal.
                Lignes(Index).SousTotal = IIf(DB.Read("IsSousTotal") = 1, True, False)
                Lignes(Index).TxRemise = DB.Read("TxRemise")
                ' The stored TVA_ID is turned back into a rate.
                Lignes(Index).TxTVA = TVA.GetTaux(DB.Read("TVA_ID"))
                Lignes(Index).Type = DB.Read("Type")
                Lignes(Index).Unite = DB.Read("Unite_Libelle")

                TabCorp_AfficherLigne(Index, False, False)
            Loop
            DB.Reader_Close()

            DB.Dispose()
            DB = Nothing
            TVA = Nothing

            ' Totals and row heights are recomputed once, after all lines are loaded.
            Pied_Calculer()
            TabCorp.AutoSizeRows()
            Cursor = Cursors.Default
        End If
        Form.Dispose() : Form = Nothing
    End Sub

    Private Sub cmdCorp_Ajouter_Ligne_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCorp_Ajouter_Ligne.Load
    End Sub

    Private Sub cmdCorp_Supprimer_Ligne_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCorp_Supprimer_Ligne.Load
    End Sub

    Private Sub CmdReferenceAjouter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReferenceAjouter.Load
    End Sub

    Private Sub cmdHT_Ajouter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHT_Ajouter.Load
    End Sub

    ''' <summary>
    ''' Appends a row to the HT detail grid and opens its first cell for editing at once.
    ''' </summary>
    Private Sub cmdHT_Ajouter_Click(ByVal sender As System.Object) Handles cmdHT_Ajouter.Click
        Dim iRow As Integer
        iRow = TabHT.Rows
        TabHT.Rows += 1
        TabHT.Row = TabHT.Rows - 1
        TabHT.Col = 0
        ' The last column is resized to fit the new row.
        TabHT.AutoSizeCol(TabHT.Cols - 1)

        TabHT.EditCell()
    End Sub

    Private Sub cmdTTC_Ajouter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTTC_Ajouter.Load
    End Sub

    Private Sub CmdReferenceSupprimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReferenceSupprimer.Load
    End Sub

    Private Sub cmdHT_Supprimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHT_Supprimer.Load
    End Sub

    ''' <summary>
    ''' Removes the selected HT detail row after confirmation. Row 1 is permanent, and an empty row
    ''' 1 is not shown when the quote is printed.
    ''' </summary>
    Private Sub cmdHT_Supprimer_Click(ByVal sender As System.Object) Handles cmdHT_Supprimer.Click
        Dim i As Integer
        If TabHT.Row < 1 Then Exit Sub
        If TabHT.Row = 1 Then
            MsgBox("Vous ne pouvez pas enlever cette ligne de détail !" & vbCrLf & "Si celle si ne comporte pas de montant alors ne sera pas visible lors des éditions.")
            Exit Sub
        End If
        If MsgBox("Etes-vous sûr de vouloir supprimer cette ligne du détail HT ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        TabHT.Col = 0
        ' The selection is widened to the whole row before it is removed.
        TabHT.ColSel = TabHT.Cols - 1
        i = TabHT.Row
        TabHT.RemoveItem(i)
        Pied_Calculer()
    End Sub

    Private Sub cmdTTC_Supprimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTTC_Supprimer.Load
    End Sub

    ''' <summary>
    ''' Removes the selected TTC detail row after confirmation. Unlike the HT grid, row 1 has no
    ''' special protection here.
    ''' </summary>
    Private Sub cmdTTC_Supprimer_Click(ByVal sender As System.Object) Handles cmdTTC_Supprimer.Click
    Dim i As Integer
        If TabTTC.Row < 1 Then Exit Sub
        If MsgBox("Etes-vous sûr de vouloir supprimer cette ligne du détail TTC ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        TabTTC.Col = 0
        TabTTC.ColSel = TabTTC.Cols - 1
        i = TabTTC.Row
        TabTTC.RemoveItem(i)
        Pied_Calculer()
    End Sub

    ''' <summary>
    ''' Appends a row to the TTC detail grid and opens its first cell for editing.
    ''' </summary>
    Private Sub cmdTTC_Ajouter_Click(ByVal sender As System.Object) Handles cmdTTC_Ajouter.Click
        Dim iRow As Integer
        iRow = TabTTC.Rows
        TabTTC.Rows += 1
        TabTTC.Row = TabTTC.Rows - 1
        TabTTC.Col = 0
        TabTTC.AutoSizeCol(TabTTC.Cols - 1)
        TabTTC.EditCell()
    End Sub

    ''' <summary>
    ''' Shared by both detail grids. Column 0 text is cut to 20 characters. Columns 1 and 2 are
    ''' parsed with FaireNombre: a zero result empties the cell, any other value is reformatted, and
    ''' then the footer is recomputed. Example: typing "0" in column 1 leaves that cell blank.
    ''' </summary>
    Private Sub TabHT_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabHT.AfterEdit, TabTTC.AfterEdit
    Dim Tab As C1FlexGridClassic
    Dim tmpNombre As Decimal
        Tab = CType(sender, C1FlexGridClassic)

        If e.Col = 0 Then
            If Len(Tab(e.Row, e.Col)) > 0 Then Tab(e.Row, e.Col) = Mid(Tab(e.Row, e.Col), 1, 20)
        ElseIf e.Col = 1 Then
            tmpNombre = FaireNombre(Tab(e.Row, e.Col))
            If tmpNombre = 0 Then
                Tab(e.Row, e.Col) = ""
            Else
                Tab(e.Row, e.Col) = FormatNombre(tmpNombre)
            End If
            Pied_Calculer()
        ElseIf e.Col = 2 Then
            tmpNombre = FaireNombre(Tab(e.Row, e.Col))
            If tmpNombre = 0 Then
                Tab(e.Row, e.Col) = ""
            Else
                Tab(e.Row, e.Col) = FormatNombre(tmpNombre)
            End If
            Pied_Calculer()
        End If
    End Sub

    ''' <summary>
    ''' Blocks editing of the amount in column 2 while column 1 holds a percentage, because that
    ''' amount is then calculated from the percentage. Clearing column 1 unlocks it.
    ''' </summary>
    Private Sub TabHT_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabHT.BeforeEdit, TabTTC.BeforeEdit
    Dim Tab As C1FlexGridClassic
        Tab = CType(sender, C1FlexGridClassic)
        If e.Col = 2 And Tab(e.Row, 1) <> "" Then
            MsgBox("Vous ne pouvez pas modifier ce montant car il est calculé suivant le pourcentage." & vbCrLf & "Pour modifier ce montant vous devez d'abord effacer le pourcentage de la ligne.")
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Closes the form with a Cancel result.
    ''' </summary>
    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region
End Class
