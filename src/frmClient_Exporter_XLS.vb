' Exports clients to an Excel workbook, filtered by a client type, a name prefix and a
' prospect/client option chosen on the form. On load the type combo is filled. On export the user
' picks a path, then one sheet is filled from the top down: a title, a summary of the chosen
' filters, a header row of ten columns, and one row per record from a query built from the same
' controls. The workbook is saved in the binary or OpenXml format depending on the extension, the
' fonts are released, and the saved file is opened with its associated program.
Imports C1.C1Excel

Public Class frmClient_Exporter_XLS

    Private Sub cmdFermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFermer.Click
        ' Cancel is the only dialog result this form sets; the export handler never sets one.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmClient_Exporter_XLS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Client_Type As New clsClient_Type
        ' The export later casts SelectedItem to ClsItem and reads its Libelle for the filter
        ' summary and its ID for the query, where an ID of "-1" adds no type condition.
        Client_Type.ChargeCombo(CmbClient_Type, -1, True, True)
        Client_Type = Nothing
    End Sub

    Private Sub cmdExporter_Click(sender As Object, e As EventArgs) Handles cmdExporter.Click

        'Initialisation du montant
        Dim total As Decimal = 0
        Dim fichier As String

        ' An empty path ends the handler before the cursor changes or any workbook is built.
        fichier = SelectSaveXLS_XLSX(FormatFichier("Clients.xls"))

        If fichier = "" Then Exit Sub

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim xls As New C1XLBook
        Dim maFeuille As XLSheet

        'Récupération de la première feuille
        maFeuille = xls.Sheets(0)

        'Suivi de la ligne n°
        Dim lign As Integer = 0
        Dim result_Split() As String
        Dim ligne_txt As String
        Dim index As Integer
        Dim nbr_Col As Integer = 0

        'Style "INFO"
        Dim xlsStyle_Info As New C1.C1Excel.XLStyle(xls)
        ' Each font is shared by one or more styles and is disposed only after the book is saved.
        Dim monFont_Info As New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Bold)
        xlsStyle_Info.Font = monFont_Info
        xlsStyle_Info.AlignVert = XLAlignVertEnum.Center
        xlsStyle_Info.AlignHorz = XLAlignHorzEnum.Left

        'Style "INFO"
        Dim xlsStyle_Info_Prm As New C1.C1Excel.XLStyle(xls)
        Dim monFont_Info_Prm As New System.Drawing.Font("Arial", 12, System.Drawing.FontStyle.Italic)
        xlsStyle_Info_Prm.Font = monFont_Info_Prm
        xlsStyle_Info_Prm.AlignVert = XLAlignVertEnum.Center
        xlsStyle_Info_Prm.AlignHorz = XLAlignHorzEnum.Left


        'Style "Titre du tableau"
        Dim xlsStyle_Titre As New C1.C1Excel.XLStyle(xls)
        Dim monFont_Titre As New System.Drawing.Font("Arial", 10, System.Drawing.FontStyle.Bold)
        xlsStyle_Titre.BorderBottom = XLLineStyleEnum.Thin
        xlsStyle_Titre.BorderLeft = XLLineStyleEnum.Thin
        xlsStyle_Titre.BorderRight = XLLineStyleEnum.Thin
        xlsStyle_Titre.BorderTop = XLLineStyleEnum.Thin
        xlsStyle_Titre.WordWrap = True
        xlsStyle_Titre.Font = monFont_Titre
        xlsStyle_Titre.AlignVert = XLAlignVertEnum.Center
        xlsStyle_Titre.AlignHorz = XLAlignHorzEnum.Center

        'Style "champ normal"
        Dim xlsStyle_Normal As New C1.C1Excel.XLStyle(xls)
        Dim monFont_Normal As New System.Drawing.Font("Arial", 10, System.Drawing.FontStyle.Regular)
        xlsStyle_Normal.BorderBottom = XLLineStyleEnum.Thin
        xlsStyle_Normal.BorderLeft = XLLineStyleEnum.Thin
        xlsStyle_Normal.BorderRight = XLLineStyleEnum.Thin
        xlsStyle_Normal.BorderTop = XLLineStyleEnum.Thin
        xlsStyle_Normal.WordWrap = True
        xlsStyle_Normal.Font = monFont_Normal
        xlsStyle_Normal.AlignVert = XLAlignVertEnum.Center
        xlsStyle_Normal.AlignHorz = XLAlignHorzEnum.Center
        ' "@" is Excel's text number format, so the cell shows its value as text.
        xlsStyle_Normal.Format = "@"

        'Style "champ cadré gauche"
        Dim xlsStyle_Normal_G As New C1.C1Excel.XLStyle(xls)
        xlsStyle_Normal_G.BorderBottom = XLLineStyleEnum.Thin
        xlsStyle_Normal_G.BorderLeft = XLLineStyleEnum.Thin
        xlsStyle_Normal_G.BorderRight = XLLineStyleEnum.Thin
        xlsStyle_Normal_G.BorderTop = XLLineStyleEnum.Thin
        xlsStyle_Normal_G.WordWrap = True
        xlsStyle_Normal_G.Font = monFont_Normal
        xlsStyle_Normal_G.AlignVert = XLAlignVertEnum.Center
        xlsStyle_Normal_G.AlignHorz = XLAlignHorzEnum.Left
        xlsStyle_Normal_G.Format = "@"

        'Style "champ cadré droit"
        Dim xlsStyle_Normal_D As New C1.C1Excel.XLStyle(xls)
        xlsStyle_Normal_D.BorderBottom = XLLineStyleEnum.Thin
        xlsStyle_Normal_D.BorderLeft = XLLineStyleEnum.Thin
        xlsStyle_Normal_D.BorderRight = XLLineStyleEnum.Thin
        xlsStyle_Normal_D.BorderTop = XLLineStyleEnum.Thin
        xlsStyle_Normal_D.WordWrap = True
        xlsStyle_Normal_D.Font = monFont_Normal
        xlsStyle_Normal_D.AlignVert = XLAlignVertEnum.Center
        xlsStyle_Normal_D.AlignHorz = XLAlignHorzEnum.Right
        xlsStyle_Normal_D.Format = "@"


        'Style "champ montant"
        Dim xlsStyle_Montant As New C1.C1Excel.XLStyle(xls)
        Dim monFont_Montant As New System.Drawing.Font("Arial", 10, System.Drawing.FontStyle.Bold)
        xlsStyle_Montant.BorderBottom = XLLineStyleEnum.Thin
        xlsStyle_Montant.BorderLeft = XLLineStyleEnum.Thin
        xlsStyle_Montant.BorderRight = XLLineStyleEnum.Thin
        xlsStyle_Montant.BorderTop = XLLineStyleEnum.Thin
        xlsStyle_Montant.WordWrap = True
        xlsStyle_Montant.Font = monFont_Montant
        xlsStyle_Montant.AlignVert = XLAlignVertEnum.Center
        xlsStyle_Montant.AlignHorz = XLAlignHorzEnum.Center
        xlsStyle_Montant.Format = "@"

        'Style "champ montant cadré gauche"
        Dim xlsStyle_Montant_G As New C1.C1Excel.XLStyle(xls)
        xlsStyle_Montant_G.BorderBottom = XLLineStyleEnum.Thin
        xlsStyle_Montant_G.BorderLeft = XLLineStyleEnum.Thin
        xlsStyle_Montant_G.BorderRight = XLLineStyleEnum.Thin
        xlsStyle_Montant_G.BorderTop = XLLineStyleEnum.Thin
        xlsStyle_Montant_G.WordWrap = True
        xlsStyle_Montant_G.Font = monFont_Montant
        xlsStyle_Montant_G.AlignVert = XLAlignVertEnum.Center
        xlsStyle_Montant_G.AlignHorz = XLAlignHorzEnum.Left
        xlsStyle_Montant_G.Format = "@"

        'Style "champ montant cadré droit"
        Dim xlsStyle_Montant_D As New C1.C1Excel.XLStyle(xls)
        xlsStyle_Montant_D.BorderBottom = XLLineStyleEnum.Thin
        xlsStyle_Montant_D.BorderLeft = XLLineStyleEnum.Thin
        xlsStyle_Montant_D.BorderRight = XLLineStyleEnum.Thin
        xlsStyle_Montant_D.BorderTop = XLLineStyleEnum.Thin
        xlsStyle_Montant_D.WordWrap = True
        xlsStyle_Montant_D.Font = monFont_Montant
        xlsStyle_Montant_D.AlignVert = XLAlignVertEnum.Center
        xlsStyle_Montant_D.AlignHorz = XLAlignHorzEnum.Right
        xlsStyle_Montant_D.Format = "@"

        '==================================
        ' Les informations du listing
        '==================================
        ligne_txt = "Listing des clients"
        ' Carriage returns are removed and the text is split on line feeds so each line lands in
        ' its own row; the title has no line break, so it takes a single row.
        ligne_txt = Replace(ligne_txt, Chr(13), "")
        result_Split = ligne_txt.Split(Chr(10))
        For index = 0 To result_Split.GetLength(0) - 1
            maFeuille(lign, 0).Value = result_Split(index)
            maFeuille(lign, 0).Style = xlsStyle_Info
            lign = lign + 1
        Next index

        'Saut de lignes
        lign = lign + 1

        ' Each chosen filter becomes one line of a summary built here and written below the title.
        ligne_txt = ""
        'Les filtres appliqués
        If cmbCLT_Critere_Lettre.Text <> "" Then
            ligne_txt = ligne_txt & "Dont le nom commence par : " & cmbCLT_Critere_Lettre.Text & vbNewLine
        End If
        ligne_txt = ligne_txt & "Du type : " & CType(CmbClient_Type.SelectedItem, ClsItem).Libelle & vbNewLine

        If OptCLient_Type_0.Checked = True Then
            ligne_txt = ligne_txt & "Uniquement les prospects" & vbNewLine
        ElseIf OptCLient_Type_1.Checked = True Then
            ligne_txt = ligne_txt & "Uniquement les clients" & vbNewLine
        ElseIf OptCLient_Type_2.Checked = True Then
            ligne_txt = ligne_txt & "Les prospects et les clients" & vbNewLine
        End If

        ' Every summary line ends with vbNewLine, so the split yields one extra empty element.
        ' With no letter and the third option, "Du type : X", "Les prospects et les clients" and
        ' "" fill three rows, then one more row is skipped.
        ligne_txt = Replace(ligne_txt, Chr(13), "")
        result_Split = ligne_txt.Split(Chr(10))
        For index = 0 To result_Split.GetLength(0) - 1
            maFeuille(lign, 0).Value = result_Split(index)
            maFeuille(lign, 0).Style = xlsStyle_Info_Prm
            lign = lign + 1
        Next index

        'Saut de lignes
        lign = lign + 1


        '===========================================================
        ' Création du tableau
        '===========================================================
        ' En-tête colonne
        '===========================================================

        index = 0
        ' Ten headers at columns 0 to 9. Their order must match the column order of the SELECT
        ' below, because data cells are read by position.
        maFeuille(lign, index).Value = "Numéro"
        maFeuille(lign, index).Style = xlsStyle_Titre
        index = index + 1
        maFeuille(lign, index).Value = "Civilité"
        maFeuille(lign, index).Style = xlsStyle_Titre
        index = index + 1
        maFeuille(lign, index).Value = "Nom"
        maFeuille(lign, index).Style = xlsStyle_Titre
        index = index + 1
        maFeuille(lign, index).Value = "Adresse"
        maFeuille(lign, index).Style = xlsStyle_Titre
        index = index + 1
        maFeuille(lign, index).Value = "Code postal"
        maFeuille(lign, index).Style = xlsStyle_Titre
        index = index + 1
        maFeuille(lign, index).Value = "Ville"
        maFeuille(lign, index).Style = xlsStyle_Titre
        index = index + 1
        maFeuille(lign, index).Value = "Tel"
        maFeuille(lign, index).Style = xlsStyle_Titre
        index = index + 1
        maFeuille(lign, index).Value = "Fax"
        maFeuille(lign, index).Style = xlsStyle_Titre
        index = index + 1
        maFeuille(lign, index).Value = "Mail"
        maFeuille(lign, index).Style = xlsStyle_Titre
        index = index + 1
        maFeuille(lign, index).Value = "Site Web"
        maFeuille(lign, index).Style = xlsStyle_Titre

        ' index is 9 after the last header, so nbr_Col is 10. This loop runs 0 To 10 inclusive and
        ' widens eleven columns.
        nbr_Col = index + 1
        For index = 0 To nbr_Col
            maFeuille.Columns(index).Width = 3000
        Next index

        lign = lign + 1

        Dim TmpDB As ClsDatabase
        Dim CLIENT_Type_Id As String

        TmpDB = New ClsDatabase

        CLIENT_Type_Id = CType(CmbClient_Type.SelectedItem, ClsItem).ID

        ' The ten selected columns come in the same order as the headers. Read(index) is
        ' positional, so changing either list means changing both.
        TmpDB.SQL = "SELECT CLIENT_Num, CLIENT_Civilite, CLIENT_Nom, CLIENT_Adresse, CLIENT_CP, CLIENT_Ville, CLIENT_TEL, CLIENT_Fax, CLIENT_Mail, CLIENT_Web " & _
                    "FROM CLIENT "

        'Les critères
        TmpDB.SQL += "WHERE CLIENT_Actif=0 "
        If cmbCLT_Critere_Lettre.Text <> "" Then
            ' Single quotes are doubled so the text stays one SQL literal, and the trailing %
            ' makes it a prefix match: O'B becomes LIKE 'O''B%'.
            TmpDB.SQL += "AND CLIENT_Nom LIKE '" & Replace(cmbCLT_Critere_Lettre.Text, "'", "''") & "%' "
        End If
        If CLIENT_Type_Id <> "-1" Then
            ' Val turns the ID into a number before it goes into the SQL, so "3" yields
            ' CLIENT_Type=3.
            TmpDB.SQL += "AND CLIENT_Type=" & Val(CLIENT_Type_Id) & " "
        End If
        ' The third option adds no CLIENT_Etat condition, so both states are listed.
        If OptCLient_Type_0.Checked = True Then
            TmpDB.SQL += "AND CLIENT_Etat=0 "
        ElseIf OptCLient_Type_1.Checked = True Then
            TmpDB.SQL += "AND CLIENT_Etat=1 "
        End If

        TmpDB.SQL += "ORDER BY CLIENT_Num"
        TmpDB.Reader()

        ' Each record fills columns 0 to nbr_Col - 1, which is 0 to 9 and matches the ten selected
        ' fields. All data cells use the left-aligned text style.
        Do While TmpDB.Reader_Next
            For index = 0 To nbr_Col - 1
                maFeuille(lign, index).Value = TmpDB.Read(index)
                maFeuille(lign, index).Style = xlsStyle_Normal_G
            Next index
            lign = lign + 1
        Loop

        ' The reader is closed before the database object is disposed.
        TmpDB.Reader_Close()
        TmpDB.Dispose()
        TmpDB = Nothing

        'Entête et pied de page à l'impression
        maFeuille.PrintSettings.Footer = ModDatabase.GetConfigValeur("SOC_RAISONSOCIALE") & " - Impression du " & FormatDate(Now) & " - Page : &P"

        ' Enregistrement du fichier
        Try
            ' An existing file is deleted before saving. If it is locked, for example open in
            ' Excel, the delete throws and the same message appears.
            If System.IO.File.Exists(fichier) Then
                System.IO.File.Delete(fichier)
            End If

            ' The LCase comparison makes the extension check case-insensitive. Any path that does
            ' not end in .xlsx, including .xls, is saved in the default binary format.
            If Not LCase(fichier).EndsWith(".xlsx") Then
                xls.Save(fichier, FileFormat.Default)
            Else
                xls.Save(fichier, FileFormat.OpenXml)
            End If

        Catch ex As Exception
            ' Execution continues after this message, so cleanup still runs and the program still
            ' tries to open the path.
            MsgBox("Une erreur s'est produite lors de l'enregistrement du fichier !")
        End Try

        ' The book is disposed only after the save has been attempted.
        xls.Dispose()
        xls = Nothing

        ' The fonts are disposed only after the save because the styles written into the book
        ' refer to them.
        monFont_Info.Dispose()
        monFont_Info_Prm.Dispose()
        monFont_Titre.Dispose()
        monFont_Normal.Dispose()
        monFont_Montant.Dispose()
        monFont_Info = Nothing
        monFont_Info_Prm = Nothing
        monFont_Titre = Nothing
        monFont_Normal = Nothing
        monFont_Montant = Nothing

        Try
            ' Opens the file with the program associated with its extension. Any failure here,
            ' such as a missing file after a failed save, is ignored without a message.
            System.Diagnostics.Process.Start(fichier)
        Catch ex As Exception
        End Try

        ' Restores the cursor set before the workbook was built.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
End Class
