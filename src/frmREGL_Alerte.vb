''' <summary>
''' Lists the unsettled payment lines (REGLDet rows with REGL_ID=0) that fall due on or before now
''' minus a configured number of alert days, with an optional filter on third-party type and a total
''' of their amounts. Init loads the day count and fills the type combo, then refreshes the grid.
''' REGL_Actualiser reads the combo's selected item, so the combo must be filled before the Load
''' handler runs it. Each refresh rebuilds TabREGL from its header row and writes the sum into
''' lblTotal, which the print, Excel and PDF handlers parse back as the amount-column total. Adding
''' a payment reloads the grid only when the add reports success.
''' </summary>
Public Class frmREGL_Alerte

#Region "SYSTEM"

    ''' <summary>
    ''' Column indexes into TabREGL; the export handlers use Col_Regl_Montant to place the total
    ''' under the amount column.
    ''' </summary>
    Private Const Col_Document_ID As Integer = 0
    Private Const Col_Document_Type As Integer = 1
    Private Const Col_Regl_Libelle As Integer = 2
    Private Const Col_Regl_Echeance As Integer = 3
    Private Const Col_Regl_Montant As Integer = 4

#End Region

#Region "EVENEMENTS"

    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click

        Me.Close()

    End Sub

#End Region

#Region "FONCTIONS"

    Public Sub Init()

        ' REGL_Actualiser applies CInt to this text, so it must hold a whole number.
        Me.txtREGLEMENT_ALERTE_JOUR.Text = ModDatabase.GetConfigValeur("REGLEMENT_ALERTE_JOUR")

        Me.cmbTIERS_Type.ValueMember = "ID"
        Me.cmbTIERS_Type.DisplayMember = "Libelle"
        ' The "-1" entry means all types; REGL_Actualiser turns it into Tiers_Type<>0 instead of
        ' an equality test.
        Me.cmbTIERS_Type.Items.Add(New ClsItem("-1", "<Tous>"))
        Me.cmbTIERS_Type.Items.Add(New ClsItem("1", "Clients"))
        Me.cmbTIERS_Type.Items.Add(New ClsItem("2", "Fournisseurs"))
        Me.cmbTIERS_Type.SelectedIndex = 0

        Me.REGL_Actualiser()

    End Sub

    Public Sub REGL_Actualiser()

        Dim cDB As ClsDatabase
        Dim cRegl As clsRegl
        Dim lngRow As Integer
        Dim dtmEcheance_Date As DateTime
        Dim decMontant_Total As Decimal
        Dim strChaineSQL As String

        strChaineSQL = ""

        cDB = New ClsDatabase(strChaineSQL)
        ' The outer Try makes sure cDB is disposed even if building the query or reading the rows
        ' throws.
        Try
        cRegl = New clsRegl

        decMontant_Total = 0D

        'BALAYAGE DES FACTURES/AVOIRS
        Me.TabREGL.Rows = 1
        ' REGL_ID=0 keeps only lines not yet attached to a payment.
        cDB.SQL = "SELECT REGLDet_ID, REGLDetLibelle, Document_Type, Document_ID, "
        cDB.SQL &= "Echeance_Date, Montant FROM REGLDet "
        cDB.SQL &= "WHERE REGL_ID=0 "

        If CType(Me.cmbTIERS_Type.SelectedItem, ClsItem).ID = "-1" Then
            cDB.SQL &= "AND Tiers_Type<>0 "
        Else
            cDB.SQL &= "AND Tiers_Type=" & CType(Me.cmbTIERS_Type.SelectedItem, ClsItem).ID & " "
        End If

        ' The cutoff is now minus the alert days. With 10 entered, only lines due at least 10 days
        ' ago at the current time are listed, and a negative value moves the cutoff into the
        ' future.
        cDB.SQL &= "AND Echeance_Date<=#" & FormatDateSQL(DateAdd(DateInterval.Day, CInt(Me.txtREGLEMENT_ALERTE_JOUR.Text) * -1, Now)) & "# "
        cDB.SQL &= "ORDER BY Echeance_Date ASC"

        cDB.Reader()
        Try

        ' BeginInit is paired with EndInit in the Finally block, so the grid is released even when
        ' a read fails.
        Me.TabREGL.BeginInit()
        Do While cDB.Reader_Next()

            ' Setting Rows = 1 kept only the header row, so the count before the increment is the
            ' index of the new row.
            lngRow = Me.TabREGL.Rows
            Me.TabREGL.Rows += 1

            Me.TabREGL(lngRow, Col_Document_ID) = cDB.Read("Document_ID")
            Me.TabREGL(lngRow, Col_Document_Type) = cDB.Read("Document_Type")
            Me.TabREGL(lngRow, Col_Regl_Libelle) = cDB.Read("REGLDetLibelle")

            dtmEcheance_Date = cDB.Read("Echeance_Date")
            ' Both branches write the same text, and only dates that FaireDate places before today
            ' are coloured red.
            If FaireDate(dtmEcheance_Date) < FaireDate(Now) Then
                Me.TabREGL(lngRow, Col_Regl_Echeance) = "Le " & FormatDate(dtmEcheance_Date)
                Me.TabREGL.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, lngRow, Col_Regl_Echeance) = Color.Red
            ElseIf FaireDate(dtmEcheance_Date) >= FaireDate(Now) Then
                Me.TabREGL(lngRow, Col_Regl_Echeance) = "Le " & FormatDate(dtmEcheance_Date)
            End If

            Me.TabREGL(lngRow, Col_Regl_Montant) = cDB.Read("Montant")
            ' The amount is added to the running total that feeds lblTotal.
            decMontant_Total += cDB.Read("Montant")

        Loop
        Finally
        cDB.Reader_Close()
        Me.TabREGL.EndInit()
        End Try

        Me.TabREGL.Refresh()
        ' The total is kept only as formatted text, and the export handlers convert it back with
        ' FaireNombre.
        Me.lblTotal.Text = FormatNombre(decMontant_Total)

        cRegl = Nothing

        Finally
        cDB.Dispose()
        End Try
        cDB = Nothing

    End Sub

    ''' <summary>
    ''' Print, Excel and PDF share this setup and differ only in the final export call.
    ''' </summary>
    Private Sub cmdImprimer_Click(sender As Object) Handles cmdImprimer.Click

        Dim objExport As clsFlexExport

        objExport = New clsFlexExport
        objExport.Tableau = Me.TabREGL
        objExport.Titre = "Alerte règlements"
        objExport.Col_Total(Col_Regl_Montant) = FaireNombre(lblTotal.Text)
        objExport.Imprimer()
        objExport = Nothing

    End Sub

    Private Sub cmdExcel_Click(sender As Object) Handles cmdExcel.Click

        Dim objExport As clsFlexExport

        objExport = New clsFlexExport
        objExport.Tableau = Me.TabREGL
        objExport.Titre = "Alerte règlements"
        objExport.Col_Total(Col_Regl_Montant) = FaireNombre(lblTotal.Text)
        objExport.Excel()
        objExport = Nothing

    End Sub

    Private Sub cmdPdf_Click(sender As Object) Handles cmdPdf.Click

        Dim objExport As clsFlexExport

        objExport = New clsFlexExport
        objExport.Tableau = Me.TabREGL
        objExport.Titre = "Alerte règlements"
        objExport.Col_Total(Col_Regl_Montant) = FaireNombre(lblTotal.Text)
        objExport.Pdf()
        objExport = Nothing

    End Sub

#End Region

    Private Sub frmREGL_Alerte_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.REGL_Actualiser()

    End Sub

    ''' <summary>
    ''' This handler has no Handles clause and simply forwards to the print handler.
    ''' </summary>
    Private Sub cmdReleve_Liste_Imprimer_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

        Me.cmdImprimer_Click(sender)

    End Sub

    Private Sub cmdActualiser_Click(sender As Object, e As EventArgs) Handles cmdActualiser.Click

        Me.REGL_Actualiser()

    End Sub

    Private Sub cmdREGL_AjouterFrs_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles cmdREGL_AjouterFrs.LinkClicked

        Dim objREGL As clsRegl

        objREGL = New clsRegl
        ' The grid reloads only when the add returns True.
        If objREGL.AjouterReglementFrs("0") = True Then
            Call Me.REGL_Actualiser()
        End If
        objREGL = Nothing

    End Sub

    Private Sub cmdREGL_Ajouter_Client_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles cmdREGL_Ajouter_Client.LinkClicked

        Dim objREGL As clsRegl

        objREGL = New clsRegl
        If objREGL.AjouterReglementClient() = True Then
            Call Me.REGL_Actualiser()
        End If
        objREGL = Nothing

    End Sub

End Class
