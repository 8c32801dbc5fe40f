' Shows a supplier payment history for a chosen period, bank and supplier in a FlexGrid, opening
' with the balance carried in from before the period. Init sets the period, bank list and supplier
' link, and REGL_Actualiser rebuilds the grid from two queries. The date, bank and supplier
' controls, editing a row and choosing a supplier all call REGL_Actualiser again. The print, Excel
' and PDF handlers pass the filled grid and the closing balance to the export class.
Imports C1.Win.C1FlexGrid

Public Class frmRegl_Frs_Historique
    ' Déclaration des constantes pour les colonnes du tableau de l'historique des règlements fournisseurs
    Private Const Col_Regl_ID = 0
    Private Const Col_Regl_Date = 1
    Private Const Col_Regl_Libelle = 2
    Private Const Col_Regl_Credit = 3
    Private Const Col_Regl_Debit = 4
    Private Const Col_Regl_Solde = 5

    Private Sub cmdAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' A supplier ID of "-1" means all suppliers, and that value is stored in cmdFRS.Tag, which
    ''' REGL_Actualiser reads as its supplier filter.
    ''' </summary>
    Public Sub Init(Optional ByVal FRS_ID As String = "-1")
        ' Initialisation de la date
        '---------------------
        Me.cldDebut.Value = New Date(Now.Year, Now.Month, 1)
        ' The period ends on the last day of the current month: day 1 plus one month minus one
        ' day, so a 30-day month gives day 1 to day 30.
        Dim DateFin As Date = New Date(Now.Year, Now.Month, 1)
        DateFin = DateAdd(DateInterval.Month, 1, DateFin)
        DateFin = DateAdd(DateInterval.Day, -1, DateFin)
        Me.cldFin.Value = DateFin

        Dim clsB As New clsBanque
        ' The bank list is loaded with no preselected ID; an item whose ID is "-1" turns off the
        ' bank filter in REGL_Actualiser.
        clsB.ChargeCombo(Me.cmbBanque, -1, True)
        clsB = Nothing

        If FRS_ID = "-1" Then
            Me.cmdFRS.Text = "De tous les fournisseurs"
            Me.cmdFRS.Tag = "-1"
        Else
            Dim cliF As New clsFrs(FRS_ID)
            Me.cmdFRS.Text = "Du fournisseur " & cliF.FrsEnCours.Frs_Nom & " (" & cliF.FrsEnCours.Frs_Num & ")"
            Me.cmdFRS.Tag = FRS_ID
            cliF = Nothing

        End If

    End Sub
    Private Sub frmFRS_Fact_Gestion_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        TabREGL.AutoSizeCols(30)
    End Sub
    Public Sub REGL_Actualiser()
        ' Exits when no bank is selected, because the bank ID is needed to build both queries.
        If IsNothing(Me.cmbBanque.SelectedItem) Then Exit Sub

        ' An inverted period leaves only the header row, with no balance line.
        If Me.cldDebut.Value > Me.cldFin.Value Then
            TabREGL.Rows = 1
            Exit Sub
        End If

        Dim clsR As New clsRegl
        Dim Db As New ClsDatabase
        Dim Total_Solde As Decimal = 0
        Dim Total_Entrees As Decimal = 0
        Dim Total_Sorties As Decimal = 0
        Dim cpt_Date As String = ""
        Dim cptL As String = ""
        Dim cptM As Decimal = 0
        Dim Regl_ID As String = "0"
        Dim NoRégl As Integer = 0
        Dim cptB As String = ""
        Dim DejaPassé As Boolean = False

        ' Récupérer le cle de la banque du règlement pour ne pas afficher les frais bancaires
        '------------------------------------------------------------------------
        cptB = DirectCast(Me.cmbBanque.SelectedItem, ClsItem).ID

        ' Préparer le calcul du règlement de début de période
        '----------------------------------------------------
        Db.SQL = "SELECT SUM(Montant) AS TOTAL "
        Db.SQL &= "FROM REGL, REGLDet "
        Db.SQL &= "WHERE REGL.REGL_ID=REGLDet.REGL_ID "
        Db.SQL &= "AND REGL_Date < #" & FormatDateSQL(Me.cldDebut.Value) & "# "
        Db.SQL &= "AND REGLDet.Tiers_Type=" & 2 & " "
        If cptB <> "-1" Then Db.SQL &= "AND REGLDet.Regl_Banque_ID=" & cptB & " "
        If Me.cmdFRS.Tag <> "-1" Then Db.SQL &= "AND REGLDet.Tiers_ID=" & Me.cmdFRS.Tag & " "

        ' Préparer le calcul du solde
        '------------------------------------------
        Db.Reader()
        If Db.Reader_Next Then
            ' SUM returns NULL when no rows match, so the opening balance then stays at 0.
            If Not IsDBNull(Db.dbRead(0)) Then
                Total_Solde = Db.dbRead(0)
            End If
        End If
        Db.Reader_Close()

        ' Ajouter la ligne du solde antérieur
        '--------------------------
        TabREGL.Rows = 1

        NoRégl = TabREGL.Rows
        TabREGL.Rows += 1
        TabREGL.Item(NoRégl, Col_Regl_ID) = "0"
        TabREGL.Item(NoRégl, Col_Regl_Date) = FormatDate(Me.cldDebut.Value)
        TabREGL.Item(NoRégl, Col_Regl_Libelle) = "Solde antérieur"
        TabREGL.Item(NoRégl, Col_Regl_Solde) = FormatNombre(Total_Solde)

        ' Negative balances are tinted red and the others green, the same colours used for
        ' outgoing and incoming rows.
        If Total_Solde < 0 Then
            TabREGL.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, NoRégl, 0, NoRégl, TabREGL.Cols - 1) = Color.FromArgb(255, 230, 220)
        Else
            TabREGL.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, NoRégl, 0, NoRégl, TabREGL.Cols - 1) = Color.FromArgb(230, 255, 220)

        End If

        ' Afficher le listing
        '--------------------
        Db.SQL = "SELECT REGL.REGL_ID, REGLDetLibelle, REGL_Libelle, REGL_Date, Montant "
        Db.SQL &= "FROM REGL, REGLDet "
        Db.SQL &= "WHERE REGL.REGL_ID=REGLDet.REGL_ID "
        Db.SQL &= "AND REGL_Date BETWEEN #" & FormatDateSQL(Me.cldDebut.Value) & "# AND #" & FormatDateSQL(Me.cldFin.Value) & "# "
        Db.SQL &= "AND REGLDet.Tiers_Type=" & 2 & " "
        If cptB <> "-1" Then Db.SQL &= "AND REGLDet.Regl_Banque_ID=" & cptB & " "
        If Me.cmdFRS.Tag <> "-1" Then Db.SQL &= "AND REGLDet.Tiers_ID=" & Me.cmdFRS.Tag & " "
        Db.SQL &= "ORDER BY REGL_Date, REGLDet.REGL_ID"

        Db.Reader()
        TabREGL.BeginInit()

        Do While Db.Reader_Next
            ' A new key closes the previous group. Regl_ID starts at "0", so the first row only
            ' opens a group and adds no grid line.
            If Regl_ID <> Db.Read("Regl_ID") Then
                ' On note cette ligne
                '------------------------
                If Regl_ID <> "0" Then

                    ' Ajouter une ligne au tableau
                    '------------------------------
Deja_Passé:
                    NoRégl = TabREGL.Rows
                    TabREGL.Rows += 1

                    ' Charger le tableau
                    '------------------------------------------------------------
                    TabREGL.Item(NoRégl, Col_Regl_ID) = Regl_ID
                    TabREGL.Item(NoRégl, Col_Regl_Date) = cpt_Date
                    TabREGL.Item(NoRégl, Col_Regl_Libelle) = cptL
                    ' Positive sums go in the incoming column. Zero and negative sums go in the
                    ' outgoing column with the sign flipped. For example, details of -50 and -30
                    ' give -80, which is shown as 80 outgoing on a red row, and the running
                    ' balance drops by 80.
                    If cptM > 0 Then
                        TabREGL.Item(NoRégl, Col_Regl_Credit) = FormatNombre(cptM)
                        TabREGL.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, NoRégl, 0, NoRégl, TabREGL.Cols - 1) = Color.FromArgb(230, 255, 220)
                    Else
                        TabREGL.Item(NoRégl, Col_Regl_Debit) = FormatNombre(cptM * -1)
                        TabREGL.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, NoRégl, 0, NoRégl, TabREGL.Cols - 1) = Color.FromArgb(255, 230, 220)
                    End If
                    Total_Solde += cptM
                    If cptM > 0 Then
                        Total_Entrees = Total_Entrees + cptM
                    Else
                        Total_Sorties = Total_Sorties + (cptM * -1)
                    End If
                    TabREGL.Item(NoRégl, Col_Regl_Solde) = Total_Solde
                    ' When the last group is written, this leaves the loop; DejaPassé is then
                    ' True, so the check after the loop does not jump again.
                    If DejaPassé Then Exit Do
                End If
                Regl_ID = Db.Read("Regl_ID")
                cpt_Date = FormatDate(Db.Read("Regl_Date"))
                cptL = Db.Read("REGL_Libelle")
                ' The label holds the payment label, followed by one indented line for each
                ' detail.
                cptL &= vbCrLf & "    - " & Db.Read("REGLDetLibelle")
                cptM = Db.Read("Montant")
            Else
                ' Same payment: the detail label is added and its amount is summed into the group
                ' total.
                cptL &= vbCrLf & "    - " & Db.Read("REGLDetLibelle")
                cptM += Db.Read("Montant")
            End If
        Loop
        ' Writes the final group once if at least one row was read; an empty result adds nothing
        ' after the opening balance.
        If Regl_ID <> "0" Then
            If DejaPassé = False Then
                DejaPassé = True
                GoTo Deja_Passé
            End If
        End If

        TabREGL.AutoSizeRows()
        ' The label shows the closing balance, and the export handlers read it back as the balance
        ' column total.
        Me.lblTotal.Text = FormatNombre(Total_Solde)
        Db.Reader_Close()
        TabREGL.EndInit()
        TabREGL.Refresh()

        clsR = Nothing
        Db.Dispose()
        Db = Nothing
    End Sub

    Private Sub cldDebut_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cldDebut.ValueChanged
        ' Runs only once the form is visible, so setting the dates in Init does not start queries
        ' early.
        If Me.Visible Then REGL_Actualiser()
    End Sub

    Private Sub cldFin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cldFin.ValueChanged
        If Me.Visible Then REGL_Actualiser()
    End Sub


    Private Sub cmdImprimer_Click(ByVal sender As System.Object) Handles cmdImprimer.Click
        Dim cptE As New clsFlexExport

        ' The export gets the grid, a title and a subtitle with the period, supplier text and bank
        ' name, plus the closing balance as the total for the balance column.
        cptE.Tableau = TabREGL
        cptE.Titre = "Historique des règlements fournisseurs"
        cptE.SousTitre = "Du " & FormatDate(Me.cldDebut.Value) & " au " & FormatDate(Me.cldFin.Value)
        cptE.SousTitre &= vbCrLf & Me.cmdFRS.Text
        cptE.SousTitre &= vbCrLf & "Banque : " & DirectCast(Me.cmbBanque.SelectedItem, ClsItem).Libelle
        cptE.Col_Total(Col_Regl_Solde) = FaireNombre(Me.lblTotal.Text)

        cptE.Imprimer()
        cptE = Nothing
    End Sub
    Private Sub cmdExcel_Click(ByVal sender As System.Object) Handles cmdExcel.Click
        Dim cptE As New clsFlexExport

        cptE.Tableau = TabREGL
        cptE.Titre = "Historique des règlements fournisseurs"
        cptE.SousTitre = "Du " & FormatDate(Me.cldDebut.Value) & " au " & FormatDate(Me.cldFin.Value)
        cptE.SousTitre &= vbCrLf & Me.cmdFRS.Text
        cptE.SousTitre &= vbCrLf & "Banque : " & DirectCast(Me.cmbBanque.SelectedItem, ClsItem).Libelle
        cptE.Col_Total(Col_Regl_Solde) = FaireNombre(Me.lblTotal.Text)

        cptE.Excel()
        cptE = Nothing
    End Sub

    Private Sub cmdPdf_Click(ByVal sender As System.Object) Handles cmdPdf.Click
        Dim cptE As New clsFlexExport

        cptE.Tableau = TabREGL
        cptE.Titre = "Historique des règlements fournisseurs"
        cptE.SousTitre = "Du " & FormatDate(Me.cldDebut.Value) & " au " & FormatDate(Me.cldFin.Value)
        cptE.SousTitre &= vbCrLf & Me.cmdFRS.Text
        cptE.SousTitre &= vbCrLf & "Banque : " & DirectCast(Me.cmbBanque.SelectedItem, ClsItem).Libelle
        cptE.Col_Total(Col_Regl_Solde) = FaireNombre(Me.lblTotal.Text)

        cptE.Pdf()
        cptE = Nothing
    End Sub

    Private Sub cmbBanque_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBanque.SelectedIndexChanged
        ' As for the dates, a refresh happens only while the form is shown.
        If Me.Visible Then REGL_Actualiser()

    End Sub

    Private Sub TabREGL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabREGL.Click

    End Sub

    Private Sub TabREGL_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabREGL.DoubleClick
        ' Row 0 is the header, so a double-click there does nothing.
        If TabREGL.Row < 1 Then Exit Sub

        Dim clsE As New clsRegl
        ' The key in the hidden first column identifies the payment to edit. Nothing is reloaded
        ' unless the edit returns True.
        If clsE.ModifierReglementFrs(TabREGL(TabREGL.Row, Col_Regl_ID)) Then
            Dim cptCom As New clsBanque
            ' The bank list is reloaded with the current bank's ID passed back, and then the grid
            ' is rebuilt.
            cptCom.ChargeCombo(Me.cmbBanque, CInt(DirectCast(Me.cmbBanque.SelectedItem, ClsItem).ID), False)
            cptCom = Nothing
            REGL_Actualiser()
        End If
        clsE = Nothing

    End Sub

    Private Sub frmRegl_Frs_Historique_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdFRS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdFRS.LinkClicked
        Dim cptF As New clsFrs
        ' The current supplier tag is passed to the picker. Its result updates both the link text
        ' and the Tag filter, where "-1" again means all suppliers, before the grid is refreshed.
        If cptF.SelectionnerFRS(True, Me.cmdFRS.Tag) = True Then
            If cptF.FrsEnCours.Frs_ID = "-1" Then
                Me.cmdFRS.Text = "De tous les fournisseurs"
            Else
                Me.cmdFRS.Text = "Du fournisseur " & cptF.FrsEnCours.Frs_Nom & " (" & cptF.FrsEnCours.Frs_Num & ")"
            End If
            Me.cmdFRS.Tag = cptF.FrsEnCours.Frs_ID
            REGL_Actualiser()
        End If
        cptF = Nothing
    End Sub
End Class
