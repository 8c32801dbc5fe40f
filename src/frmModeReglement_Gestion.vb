' Maintains the list of payment modes in the TabReglement grid. On load the grid is filled from
' the mREGLEMENT table. The add, modify, delete and set-default buttons call clsmReglement and
' change the grid only after that call, so the grid follows the database without a reload. The
' export buttons go through clsFlexExport. Data rows start at index 1, and the columns are 0 for
' the ID, 1 for the default marker, 2 for the label and 3 for the ID again.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

Public Class frmModeReglement_Gestion

#Region "Déclaration des variables"
#End Region

#Region "Fonctions & Procédures propre à ce module"


    ''' <summary>
    ''' Shows the wait cursor while it reads the rows, one by one, and appends each to the grid.
    ''' BeginInit and EndInit frame the filling.
    ''' </summary>
    Private Sub frmModeReglement_Gestion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        Dim cn As New ClsDatabase("")
        Dim i As Integer
        ' The counter starts at 0 and is raised before each write, so the first record lands on
        ' row 1.
        i = 0

        Me.TabReglement.BeginInit()

        ' Only rows with mREGLEMENT_ACTIF equal to 0 are listed, sorted by label.
        cn.SQL = "SELECT mREGLEMENT_ID, mREGLEMENT_Libelle, mREGLEMENT_Defaut FROM mREGLEMENT WHERE mREGLEMENT_ACTIF=0 ORDER BY mREGLEMENT_Libelle"
        cn.Reader()
        While cn.Reader_Next
            'Incrémentation du compteur
            i = CInt(i) + 1
            'Ajout des données dans le tableau
            Me.TabReglement.Rows += 1
            Me.TabReglement(i, 0) = cn.Read("mREGLEMENT_ID")

            Me.TabReglement(i, 2) = cn.Read("mREGLEMENT_Libelle")
            Me.TabReglement(i, 3) = cn.Read("mREGLEMENT_ID")

            'Affichage par défaut
            If cn.Read("mREGLEMENT_Defaut") = "1" Then
                ' A default row gets the first image of ImageList plus a Chr(160) in column 1, so
                ' the cell holds a character as well as the picture. Other rows get neither.
                Me.TabReglement.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpPicture, i, 1, i, 1) = Me.ImageList.Images(0)
                Me.TabReglement(i, 1) = Chr(160)
            Else
                Me.TabReglement.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpPicture, i, 1, i, 1) = Nothing
                Me.TabReglement(i, 1) = ""
            End If


        End While
        cn.Reader_Close()

        Me.TabReglement.EndInit()

        cn.Dispose()
        cn = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    'FERMETURE DU FORMULAIRE
    Private Sub cmdAnnuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click

        Me.Close()

    End Sub

    'AJOUT D'UN MODE DE REGLEMENT
    Private Sub CmdAjouter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAjouter.Load
    End Sub

    Private Sub CmdAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAjouter.Click
        ' Column 1 stays blank for a new row, so it is never shown as the default.
        Dim cm As New clsmReglement 'Déclaration de la classe métier

        If cm.Ajouter Then
            ' The old row count is the index of the appended row. For example, with 4 rows (header
            ' plus 3), the new row is index 4.
            Dim i As Integer = Me.TabReglement.Rows
            Me.TabReglement.Rows = i + 1

            Me.TabReglement(i, 0) = cm.mREGLEMENT.mREGLEMENT_ID
            Me.TabReglement(i, 2) = cm.mREGLEMENT.mREGLEMENT_Libelle
            Me.TabReglement(i, 3) = cm.mREGLEMENT.mREGLEMENT_ID
        End If

        cm = Nothing

    End Sub

    'MODIFICATION D'UN MODE DE REGLEMENT
    Private Sub cmdModifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModifier.Load
    End Sub

    Private Sub cmdModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModifier.Click
        Modifier()

    End Sub

    Private Sub TabReglement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabReglement.Click
    End Sub
    Private Sub TabReglement_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabReglement.DoubleClick
        Modifier()
    End Sub
    ''' <summary>
    ''' Shared by the Modifier button and a double-click on the grid. The ID in column 0 of the
    ''' current row identifies the record.
    ''' </summary>
    Private Sub Modifier()
        'Contrôle
        If Me.TabReglement.Row < 1 Then
            ' A row below 1 is the header or no selection, so nothing is done.
            Exit Sub
        End If

        Dim cm As New clsmReglement 'Déclaration de la classe métier
        If cm.Modifier(CStr(Me.TabReglement.Item(Me.TabReglement.Row, 0))) Then
            ' Only columns 0 and 2 are refreshed. Column 3 and the default marker are kept.
            Dim i As Integer = Me.TabReglement.Row
            Me.TabReglement(i, 0) = cm.mREGLEMENT.mREGLEMENT_ID
            Me.TabReglement(i, 2) = cm.mREGLEMENT.mREGLEMENT_Libelle

        End If

        cm = Nothing
    End Sub

    'EXPORT DES DONNEES
    Private Sub cmdImprimer_Click(ByVal sender As Object) Handles cmdImprimer.Click
        Dim fle As New clsFlexExport 'Déclaration de la classe de génération
        fle.Tableau = Me.TabReglement
        fle.Titre = Me.Text

        ' Column 1 only carries the marker image, so it is hidden for the export and shown again
        ' afterwards. The same step is used for Excel and PDF.
        Me.TabReglement.ColHidden(1) = True

        fle.Imprimer()

        Me.TabReglement.ColHidden(1) = False
        fle = Nothing
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As Object) Handles cmdExcel.Click
        Dim fle As New clsFlexExport 'Déclaration de la classe de génération
        fle.Tableau = Me.TabReglement
        fle.Titre = Me.Text

        Me.TabReglement.ColHidden(1) = True

        fle.Excel()

        Me.TabReglement.ColHidden(1) = False
        fle = Nothing
    End Sub

    Private Sub cmdPdf_Click(ByVal sender As Object) Handles cmdPdf.Click
        Dim fle As New clsFlexExport 'Déclaration de la classe de génération
        fle.Tableau = Me.TabReglement
        fle.Titre = Me.Text

        Me.TabReglement.ColHidden(1) = True

        fle.Pdf()

        Me.TabReglement.ColHidden(1) = False
        fle = Nothing
    End Sub

    'SUPPRESSION D'UN MODE DE REGLEMENT
    Private Sub cmdSupprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSupprimer.Click
        'Contrôles
        If Me.TabReglement.Row < 1 Then
            Exit Sub
        End If

        Dim cm As New clsmReglement 'Déclaration de la classe métier

        ' The grid row is removed only when Supprimer returns True.
        If cm.Supprimer(CStr(Me.TabReglement.Item(Me.TabReglement.Row, 0))) Then
            Dim i As Integer = Me.TabReglement.Row
            'Suppression de la ligne
            Me.TabReglement.RemoveItem(i)
        End If

        cm = Nothing
    End Sub

    Private Sub cmdImprimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimer.Load

    End Sub


    Private Sub cmdDefaut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefaut.Load

    End Sub

    Private Sub cmdDefaut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefaut.Click

        'Contrôles
        If Me.TabReglement.Row < 1 Then
            Exit Sub
        End If

        Dim cm As New clsmReglement 'Déclaration de la classe métier
        Dim i As Integer

        ' The current row is kept in r before the loop reuses i.
        Dim r As Integer = Me.TabReglement.Row
        ' The result of SetDefaut is not tested, so the grid marker moves whatever it returns.
        cm.SetDefaut(CStr(Me.TabReglement.Item(r, 0)))

        ' Clears the marker on every data row, then sets it on r. With rows 1 to 3 and row 2
        ' selected, rows 1 to 3 are cleared and only row 2 is marked again.
        For i = 1 To Me.TabReglement.Rows - 1
            Me.TabReglement.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpPicture, i, 1, i, 1) = Nothing
            Me.TabReglement(i, 1) = ""
        Next

        Me.TabReglement.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpPicture, r, 1, r, 1) = Me.ImageList.Images(0)
        Me.TabReglement(r, 1) = Chr(160)

        cm = Nothing


    End Sub

#End Region

End Class
