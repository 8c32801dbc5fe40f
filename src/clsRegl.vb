Imports C1.Win.C1FlexGrid.Classic

''' <summary>
''' Holds the payment logic for two tables. REGL rows are payments. REGLDet rows are dated amounts
''' attached to a document or tiers. A REGLDet row points to a REGL row through REGL_ID. IsEditable
''' and SommeReglement treat only rows with REGL_ID above 0 as linked. InitReglement writes its
''' non-automatic rows with REGL_ID 0.
''' </summary>
Public Class clsRegl
    ''' <summary>
    ''' Holds the values of one REGLDet row: the document it belongs to, its type and date, the
    ''' amount, the due date and the tiers id.
    ''' </summary>
    Public Structure sReglDet
        Public ReglDet_ID As String
        Public Regl_ID As String
        Public ReglDet_Libelle As String
        Public Document_Id As String
        Public Document_Date As Date
        Public Document_Type As eReglDet_Document_Type
        Public Montant As Decimal
        Public Echeance As Date
        Public Tier_Id As String
    End Structure
    ''' <summary>
    ''' Each value is concatenated as an integer into the Document_Type column, so stored rows
    ''' depend on these numbers. Renumbering a member would detach existing REGLDet rows from their
    ''' documents. InitReglement negates amounts for the two supplier types, 3 and 4.
    ''' </summary>
    Public Enum eReglDet_Document_Type
        CLT_Devis = 1
        CLT_Facture = 2
        FRS_Facture = 3
        FRS_Divers = 4
        CLT_Divers = 5
        Divers = 6
    End Enum
    ''' <summary>
    ''' Each value is written as an integer into the Tiers_Type column. Modifier reads it back to
    ''' pick the editing dialog, so 0, 1 and 2 must stay aligned with the three cases there.
    ''' </summary>
    Public Enum eReglDet_Tiers_Type
        Divers = 0
        Client = 1
        Fournisseur = 2
    End Enum
    ''' <summary>
    ''' Removes every REGLDet row of the given document and type, whether or not it is linked to a
    ''' REGL row. The REGL rows themselves are left in place. InitReglement and EnregistrerReglement
    ''' start with the same delete before rebuilding the rows.
    ''' </summary>
    Public Sub EffacerReglement(ByVal Document_Id As String, ByVal Document_Type As eReglDet_Document_Type)
        Dim mDB As ClsDatabase = New ClsDatabase
        mDB.SQL = "DELETE * FROM REGLDet WHERE DOCUMENT_ID=" & Document_Id & " AND DOCUMENT_Type=" & Document_Type
        mDB.Execute()
        mDB.Dispose() : mDB = Nothing

    End Sub
    ''' <summary>
    ''' Builds a text listing a document's due dates and amounts, sorted by due date. With two rows
    ''' it yields ". Le &lt;date1&gt; : &lt;amount1&gt; &lt;currency&gt;, le &lt;date2&gt; :
    ''' &lt;amount2&gt; &lt;currency&gt;". With no rows it returns an empty string.
    ''' </summary>
    Public Function GetREGL_Echeances_Libelle(ByVal DOCUMENT_ID As String, ByVal DOCUMENT_Type As eReglDet_Document_Type) As String
        Dim mDB As ClsDatabase
        Dim Echeances As String
        Dim Monnaie As String
        Echeances = ""

        ' The currency label comes from configuration. It is read once per call and appended after
        ' every amount.
        Monnaie = ModDatabase.GetConfigValeur("CONF_TAXE_MONNAIE_SIGLE")

        mDB = New ClsDatabase
        mDB.SQL = "SELECT ECHEANCE_Date, MONTANT "
        mDB.SQL += "FROM REGLDet "
        mDB.SQL += "WHERE DOCUMENT_ID=" & DOCUMENT_ID & " "
        mDB.SQL += "AND DOCUMENT_Type=" & DOCUMENT_Type & " "
        mDB.SQL += "ORDER BY ECHEANCE_Date"
        mDB.Reader()
        While mDB.Reader_Next
            ' The empty check doubles as the first-row test. The first row gets the ". Le " prefix
            ' and later rows are joined with ", le ".
            If Echeances = "" Then
                Echeances = ". Le "
            Else
                Echeances &= ", le "
            End If
            ' Amounts are printed with their stored sign, so rows written negative for supplier
            ' documents appear negative here.
            Echeances &= FormatDate(mDB.Read("ECHEANCE_Date")) & " : " & FormatNombre(mDB.Read("MONTANT")) & " " & Monnaie
        End While
        mDB.Reader_Close()
        mDB.Dispose() : mDB = Nothing

        Return Echeances
    End Function


    ''' <summary>
    ''' Regenerates the planned REGLDet rows of a document from the mREGLEMENTDet template lines of
    ''' mREGLEMENT_ID. Existing rows are deleted first. Each template line gives a due date and a
    ''' percentage share of MontantTotal, and the document type and the Echeance_Devis flag decide
    ''' whether the line is written. Lines flagged Echeance_Automatique also get their own REGL row.
    ''' The amount left over is added to the last inserted row. mDB stays open as a reader while
    ''' mDB_Up does the writes.
    ''' </summary>
    Public Sub InitReglement(ByVal Document_Id As String, ByVal Document_Type As eReglDet_Document_Type, ByVal Document_Date As Date, ByVal Document_Libelle As String, ByVal mREGLEMENT_ID As String, ByVal MontantTotal As Decimal, ByVal Tiers_ID As String, ByVal Tiers_Type As eReglDet_Tiers_Type)
        Dim mDB As ClsDatabase = New ClsDatabase
        Dim mDB_Up As ClsDatabase = New ClsDatabase
        Dim Echeance_Date As Date
        Dim Part As Decimal
        Dim Echeance_Decalage As Integer
        Dim DateDefaut_Decalage As Integer
        Dim Insert_Ok As Boolean
        Dim SommeNEC_Montant As Decimal
        Dim InitREGL_ID As String
        Dim InitREGL_Date As String
        Dim InitREGL_Banque_ID As String
        Dim Montant As String
        Dim Libelle As String
        Dim REGLDetLibelle As String
        Dim lDocument_Date As String

        ' SommeNEC_Montant starts at the full total, and each template line subtracts its share.
        ' What remains after the loop is the part of the total the shares did not cover, and it is
        ' pushed onto the last row.
        SommeNEC_Montant = MontantTotal
        ' Defaults for rows not tied to a REGL row: id 0, bank 0 and a fixed placeholder date.
        InitREGL_ID = "0"
        InitREGL_Date = "01/01/1900"
        InitREGL_Banque_ID = "0"
        ' Montant is reused later to hold the id of the last inserted REGLDet row, which the final
        ' adjustment updates.
        Montant = 0
        ' Single quotes are doubled because the label goes inside single-quoted SQL literals
        ' below.
        Libelle = Replace(Document_Libelle, "'", "''")
        lDocument_Date = ModDate.FormatDateSQL(Document_Date)

        ' Clearing first makes repeated calls replace the rows instead of adding a second set. The
        ' delete also removes rows already linked to a REGL row; IsEditable reports whether any
        ' such rows exist.
        mDB.SQL = "DELETE * FROM REGLDet WHERE DOCUMENT_ID=" & Document_Id & " AND DOCUMENT_Type=" & Document_Type
        mDB.Execute()
        ' A zero total stops right after the delete. The document is left with no REGLDet rows and
        ' the template is never read.
        If MontantTotal = 0 Then
            mDB.Dispose() : mDB = Nothing
            mDB_Up.Dispose() : mDB_Up = Nothing
            Exit Sub
        Else
            ' Each template row supplies Echeance_Jour, Echeance_DecalageType, Echeance_Decalage,
            ' Part, Echeance_Devis, Echeance_Automatique, BANQUE_ID and mREGLEMENTDet_Libelle.
            ' There is no ORDER BY, so the "last row" for the leftover adjustment is whichever row
            ' the reader returns last.
            mDB.SQL = "SELECT * from mREGLEMENTDet WHERE mREGLEMENT_ID=" & mREGLEMENT_ID
            mDB.Reader()
            While mDB.Reader_Next
                ' Rebuilding the date from year, month and day drops any time of day before the
                ' Echeance_Jour offset is added. Example: a document on day 10 with Echeance_Jour
                ' 30 gives a base due date 30 days later.
                Echeance_Date = New Date(Document_Date.Year, Document_Date.Month, Document_Date.Day)
                Echeance_Decalage = mDB.Read("Echeance_Jour")
                Echeance_Date = DateAdd(DateInterval.Day, Echeance_Decalage, Echeance_Date)

                ' Type 2 moves the date to the last day of its month. Example: a computed date on
                ' the 9th of a 30-day month becomes the 1st, then the 1st of the next month, then
                ' one day back, giving the 30th. Going through the 1st lets DateAdd handle month
                ' lengths and leap years.
                If mDB.Read("Echeance_DecalageType") = 2 Then
                    'le decalage se fait a la fin du mois (1er du mois suivant - 1j)
                    Echeance_Date = New Date(Echeance_Date.Year, Echeance_Date.Month, 1)
                    Echeance_Date = DateAdd(DateInterval.Month, 1, Echeance_Date)
                    Echeance_Date = DateAdd(DateInterval.Day, -1, Echeance_Date)

                ElseIf mDB.Read("Echeance_DecalageType") = 3 Then

                    'le decalage se fait a une date du mois precise
                    DateDefaut_Decalage = mDB.Read("Echeance_Decalage")
                    ' Type 3 pins the due date to day DateDefaut_Decalage of a month. The check
                    ' limits it to 1 through 27, so the day exists in every month; any other value
                    ' keeps the date from the day offset. Example: with 15, a computed date on the
                    ' 20th moves to the 15th of the next month, a date on the 10th moves to the
                    ' 15th of the same month, and the 15th stays.
                    If DateDefaut_Decalage > 0 And DateDefaut_Decalage < 28 Then
                        If Echeance_Date.Day > DateDefaut_Decalage Then
                            ' Adding the month first also works from the 31st. DateAdd clamps to
                            ' the last day of the shorter month, and the day is overwritten right
                            ' after.
                            Echeance_Date = DateAdd(DateInterval.Month, 1, Echeance_Date)
                        End If
                        Echeance_Date = New Date(Echeance_Date.Year, Echeance_Date.Month, DateDefaut_Decalage)
                    End If


                End If

                ' Part is a percentage of MontantTotal. Example: a total of 100 with three lines
                ' of Part 33 gives three shares of 33 and leaves 1 in SommeNEC_Montant. The share
                ' is subtracted before the type checks below, so a line that ends up skipped still
                ' counts as covered.
                Part = ModNombre.FaireNombre(MontantTotal * mDB.Read("Part") / 100)
                SommeNEC_Montant = SommeNEC_Montant - Part

                Insert_Ok = False
                ' Supplier documents store negative amounts. The sign flips after the subtraction
                ' above, so SommeNEC_Montant stays positive inside the loop and is negated
                ' separately after it.
                If Document_Type = eReglDet_Document_Type.FRS_Divers Or Document_Type = eReglDet_Document_Type.FRS_Facture Then
                    Part = Part * -1

                End If

                ' Echeance_Devis splits the template. Lines flagged 1 are written only for a quote
                ' (CLT_Devis), and the other lines only for a client invoice, so these two types
                ' never get the same line. Every other document type takes all lines.
                If Document_Type = eReglDet_Document_Type.CLT_Devis Then '  si devis

                    If mDB.Read("Echeance_Devis") = 1 Then              ' et que echeance sur devis on insert la norme
                        Insert_Ok = True
                    Else
                        Insert_Ok = False
                    End If

                ElseIf Document_Type = eReglDet_Document_Type.CLT_Facture Then  'si facture
                    If mDB.Read("Echeance_Devis") = 1 Then  'on ne repete pas les echeances devis sur facture
                        Insert_Ok = False
                    Else
                        Insert_Ok = True
                    End If
                Else
                    Insert_Ok = True  ' si c'est autre chose on insert
                End If

                If Insert_Ok Then
                    ' An automatic line gets its own REGL row using the template's bank. The new
                    ' REGLDet row then has REGL_ID above 0, so IsEditable and SommeReglement treat
                    ' it as linked. Its REGL date is the computed due date.
                    If mDB.Read("Echeance_Automatique") = 1 Then
                        mDB_Up.SQL = "INSERT INTO REGL (REGL_Libelle, REGL_Banque_ID, REGL_Commentaire) VALUES ("
                        mDB_Up.SQL += "'" & Libelle & "'," & mDB.Read("BANQUE_ID") & ",'Ecriture généré automatiquement')"
                        ' The value returned by Insert becomes the REGL id stored in the detail
                        ' row.
                        InitREGL_ID = mDB_Up.Insert("Regl_ID", "REGL")
                        InitREGL_Date = ModDate.FormatDateSQL(Echeance_Date)
                        InitREGL_Banque_ID = mDB.Read("BANQUE_ID")
                    Else
                        ' The defaults are reset here so values from an earlier automatic line do
                        ' not carry over to this row.
                        InitREGL_ID = "0"
                        InitREGL_Date = "01/01/1900"
                        InitREGL_Banque_ID = "0"
                    End If

                    ' The row label joins the document label and the template line's label, both
                    ' with quotes doubled for the SQL literal.
                    REGLDetLibelle = Libelle & " - " & Replace(mDB.Read("mREGLEMENTDet_Libelle"), "'", "''")

                    ' Dates are wrapped in # delimiters as date literals. Numeric fields are
                    ' concatenated bare, so Document_Id, Tiers_ID and the bank id must be numeric
                    ' strings for the statement to parse.
                    mDB_Up.SQL = "INSERT INTO REGLDet (REGL_ID, REGLDetLibelle, Document_ID, Document_Date, Document_Type, Echeance_Date, REGL_Date, REGL_Banque_ID, Montant, Tiers_Id, Tiers_Type) VALUES ("
                    mDB_Up.SQL += InitREGL_ID & ",'" & REGLDetLibelle & "'," & Document_Id & ",#"
                    mDB_Up.SQL += lDocument_Date & "#," & Document_Type & ",#" & ModDate.FormatDateSQL(Echeance_Date) & "#,#" & InitREGL_Date & "#,"
                    mDB_Up.SQL += InitREGL_Banque_ID & "," & ModNombre.FormatNombreSQL(Part) & "," & Tiers_ID & "," & Tiers_Type & ")"
                    ' The new REGLDet id is kept in Montant; after the loop it identifies the last
                    ' inserted row.
                    Montant = mDB_Up.Insert("REGLDet_ID", "REGLDet")

                    ' Each inserted row gets a history entry on the writing connection, with a
                    ' message chosen by document type.
                    If Document_Type = eReglDet_Document_Type.CLT_Devis Then
                        AjouterHistorique_ReglDet(Montant, "Ajout d'un règlement client automatique sur acceptation devis", mDB_Up)
                    ElseIf Document_Type = eReglDet_Document_Type.CLT_Facture Then
                        AjouterHistorique_ReglDet(Montant, "Ajout d'un règlement client automatique sur facture", mDB_Up)
                    ElseIf Document_Type = eReglDet_Document_Type.FRS_Facture Then
                        AjouterHistorique_ReglDet(Montant, "Ajout d'un règlement fournisseur automatique", mDB_Up)
                    ElseIf Document_Type = eReglDet_Document_Type.FRS_Divers Then
                        AjouterHistorique_ReglDet(Montant, "Ajout d'un règlement divers fournisseur automatique", mDB_Up)
                    ElseIf Document_Type = eReglDet_Document_Type.CLT_Divers Then
                        AjouterHistorique_ReglDet(Montant, "Ajout d'un règlement divers client automatique", mDB_Up)
                    ElseIf Document_Type = eReglDet_Document_Type.Divers Then
                        AjouterHistorique_ReglDet(Montant, "Ajout d'un règlement divers automatique", mDB_Up)
                    End If

                End If

            End While
            mDB.Reader_Close()


            ' The leftover takes the supplier sign to match the stored negative amounts. Example:
            ' a supplier total of 100 with three 33% lines stores -33 three times and leaves 1.
            ' That becomes -1, so the last row ends at -34.
            If Document_Type = eReglDet_Document_Type.FRS_Divers Or Document_Type = eReglDet_Document_Type.FRS_Facture Then SommeNEC_Montant = SommeNEC_Montant * -1
            If Not SommeNEC_Montant = 0 Then 'si il reste de l'argent on l'ajoute a la derniere echeance (et si c'est un truc qu'on repete si c'eait le cas)
                ' At this point Insert_Ok holds the decision for the last template line only. If
                ' that line was skipped, no adjustment is made even when earlier lines were
                ' written. With no template lines, Insert_Ok stays False and nothing is updated.
                If Insert_Ok Then
                    mDB_Up.SQL = "UPDATE REGLDet SET "
                    mDB_Up.SQL += "Montant=Montant+" & ModNombre.FormatNombreSQL(SommeNEC_Montant) & " "
                    ' The update adds to the stored value (Montant=Montant+...), so the share
                    ' already on the row is kept.
                    mDB_Up.SQL += "WHERE REGLDet_ID=" & Montant
                    mDB_Up.Execute()


                    If Document_Type = eReglDet_Document_Type.CLT_Devis Then
                        AjouterHistorique_ReglDet(Montant, "Ajustement automatique de la dernière échéance sur acceptation devis", mDB_Up)
                    ElseIf Document_Type = eReglDet_Document_Type.CLT_Facture Then
                        AjouterHistorique_ReglDet(Montant, "Ajustement automatique de la dernière échéance sur facture client", mDB_Up)
                    ElseIf Document_Type = eReglDet_Document_Type.FRS_Facture Then
                        AjouterHistorique_ReglDet(Montant, "Ajustement automatique de la dernière échéance sur facture fournisseur", mDB_Up)
                    ElseIf Document_Type = eReglDet_Document_Type.FRS_Divers Then
                        AjouterHistorique_ReglDet(Montant, "Ajustement automatique de la dernière échéance d'un règlement divers fournisseur", mDB_Up)
                    ElseIf Document_Type = eReglDet_Document_Type.CLT_Divers Then
                        AjouterHistorique_ReglDet(Montant, "Ajustement automatique de la dernière échéance d'un règlement divers client", mDB_Up)
                    ElseIf Document_Type = eReglDet_Document_Type.Divers Then
                        AjouterHistorique_ReglDet(Montant, "Ajustement automatique de la dernière échéance d'un règlement divers", mDB_Up)
                    End If
                End If
            End If
            mDB_Up.Dispose() : mDB_Up = Nothing
            mDB.Dispose() : mDB = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Replaces a document's REGLDet rows with a single paid row: one new REGL row with an empty
    ''' comment and one REGLDet row linked to it. The amount is stored negated, so a MontantTotal of
    ''' 250 is written as -250. As in InitReglement, a zero total leaves the document with no rows.
    ''' </summary>
    Public Sub EnregistrerReglement(ByVal Document_ID As String, ByVal Document_Type As eReglDet_Document_Type, ByVal Document_Date As Date, ByVal Regl_Date As Date, ByVal REGL_Libelle As String, ByVal REGLDetLibelle As String, ByVal mREGLEMENT_ID As String, ByVal BANQUE_ID As String, ByVal MontantTotal As Decimal, ByVal Tiers_ID As String, ByVal Tiers_Type As eReglDet_Tiers_Type)
        Dim mDB As ClsDatabase = New ClsDatabase
        Dim InitREGL_ID As String
        Dim lDocument_Date As String
        Dim lREGL_Date As String
        Dim Libelle As String
        Dim lREGLDetLibelle As String
        Dim id As String

        InitREGL_ID = "0"

        lDocument_Date = ModDate.FormatDateSQL(Document_Date)
        lREGL_Date = ModDate.FormatDateSQL(Regl_Date)

        Libelle = Replace(REGL_Libelle, "'", "''")
        lREGLDetLibelle = Replace(REGLDetLibelle, "'", "''")

        ' All existing rows of the document are deleted first, including rows linked to other REGL
        ' rows; those REGL rows remain.
        mDB.SQL = "DELETE * FROM REGLDet WHERE DOCUMENT_ID=" & Document_ID & " AND DOCUMENT_Type=" & Document_Type
        mDB.Execute()
        ' With a zero total no REGL row is created. With a nonzero total the REGL row is created
        ' before its detail so its id can be stored there.
        If MontantTotal = 0 Then
            mDB.Dispose() : mDB = Nothing
            Exit Sub
        Else
            mDB.SQL = "INSERT INTO REGL (REGL_Libelle, REGL_Banque_ID, REGL_Commentaire) VALUES ("
            mDB.SQL += "'" & Libelle & "'," & BANQUE_ID & ",'')"
            InitREGL_ID = mDB.Insert("Regl_ID", "REGL")

            mDB.SQL = "INSERT INTO REGLDet (REGL_ID, REGLDetLibelle, Document_ID, Document_Date, Document_Type, Echeance_Date, REGL_Date, REGL_Banque_ID, Montant, Tiers_Id, Tiers_Type) VALUES ("
            mDB.SQL += InitREGL_ID & ",'" & lREGLDetLibelle & "'," & Document_ID & ",#"
            ' Echeance_Date and REGL_Date both get Regl_Date, so the row reads as due and paid on
            ' the same day.
            mDB.SQL += lDocument_Date & "#," & Document_Type & ",#" & lREGL_Date & "#,#" & lREGL_Date & "#," & BANQUE_ID & "," & ModNombre.FormatNombreSQL(MontantTotal * -1) & "," & Tiers_ID & "," & Tiers_Type & ")"
            id = mDB.Insert("REGLDet_ID", "REGLDet")
            ' The history entry is written on the same connection right after the insert.
            AjouterHistorique_ReglDet(id, "Ajout d'un règlement", mDB)



            mDB.Dispose() : mDB = Nothing
        End If


    End Sub
    ''' <summary>
    ''' Returns False as soon as one REGLDet row of the document has REGL_ID above 0. Rows that
    ''' InitReglement left at 0 do not block editing. A document with no rows at all is editable.
    ''' </summary>
    Public Function IsEditable(ByVal Document_Id As String, ByVal Document_Type As eReglDet_Document_Type) As Boolean
        Dim mDB As ClsDatabase
        IsEditable = True
        mDB = New ClsDatabase
        mDB.SQL = "SELECT * FROM REGLDet WHERE DOCUMENT_ID=" & Document_Id & " AND DOCUMENT_Type=" & Document_Type & " AND REGL_ID>0"
        mDB.Reader()
        If mDB.Reader_Next Then
            IsEditable = False
        End If
        mDB.Reader_Close()
        mDB.Dispose() : mDB = Nothing
    End Function
    ''' <summary>
    ''' Sums Montant over a document's REGLDet rows. When Compter_Non_Regler is False, only rows
    ''' with REGL_ID above 0 are included. Signs are as stored, so supplier documents give negative
    ''' sums.
    ''' </summary>
    Public Function SommeReglement(ByVal Document_Id As String, ByVal Document_Type As eReglDet_Document_Type, ByVal Compter_Non_Regler As Boolean) As Decimal
        Dim mDB As ClsDatabase
        Dim res As Decimal = 0
        mDB = New ClsDatabase
        mDB.SQL = "SELECT SUM(Montant) FROM REGLDet WHERE DOCUMENT_ID=" & Document_Id & " AND DOCUMENT_Type=" & Document_Type
        If Compter_Non_Regler = False Then
            ' This filter leaves out the non-automatic rows written by InitReglement, which carry
            ' REGL_ID 0.
            mDB.SQL += " AND REGL_ID>0"
        End If
        mDB.Reader()
        If mDB.Reader_Next Then
            ' SUM over no matching rows returns a null. The check keeps the result at 0 in that
            ' case.
            If Not IsDBNull(mDB.dbRead(0)) Then
                res = mDB.Read(0)
            End If
        End If
        mDB.Reader_Close()
        mDB.Dispose() : mDB = Nothing
        SommeReglement = res
    End Function

    ''' <summary>
    ''' Shows the supplier payment dialog in add mode. On OK it writes one REGL row, then walks the
    ''' grid: checked rows are linked to that REGL row, and unchecked existing rows only get label
    ''' and amount updated. Grid amounts are entered positive and stored negated. Returns True only
    ''' when the dialog ends with OK.
    ''' </summary>
    Public Function AjouterReglementFrs(Optional ByVal FRS_ID As String = "0") As Boolean
        Dim frm As frmRegl_Frs_Modifier
        frm = New frmRegl_Frs_Modifier

        Dim r As Boolean = False
        Dim l As Integer

        ' Init with "-1" prepares the form for a new payment, and CmdAjouter is brought to the
        ' front.
        frm.Init("-1")
        frm.Text = "Ajouter un règlement fournisseur"
        frm.lblTitre.Text = "Règlement fournisseur"
        frm.CmdAjouter.BringToFront()

        ' "-1" or "0" means no supplier was passed in, so the user picks one first. If the Tag is
        ' still "0" afterwards, the method returns False without showing the dialog.
        If FRS_ID = "-1" Or FRS_ID = "0" Then
            frm.ChoisirFrs()
            If frm.cmdFRS.Tag = "0" Then
                frm.Dispose()
                Return False
            End If
        Else
            Dim Frs As clsFrs
            Frs = New clsFrs(FRS_ID)

            frm.cmdFRS.Text = Frs.FrsEnCours.Frs_Nom & " (" & Frs.FrsEnCours.Frs_Num & ")"
            ' The supplier id is kept in cmdFRS.Tag and later read as the Tiers_ID of every new
            ' row.
            frm.cmdFRS.Tag = Frs.FrsEnCours.Frs_ID

            Frs = Nothing
        End If

        ' Nothing is written unless the dialog returns OK; the REGL row is created only after
        ' that.
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim mDB_Up As ClsDatabase = New ClsDatabase
            Dim InitREGL_ID As String
            Dim Libelle As String
            Dim Regl_Banque_ID As String
            Dim Regl_Commentaire As String
            Dim Regl_ReglDet_Id As String
            Dim ReglDet_Libelle As String
            Dim ReglDet_Document_Id As String
            Dim ReglDet_Document_Type As eReglDet_Document_Type
            Dim ReglDet_Document_Date As String
            Dim ReglDet_Montant As String
            Dim ReglDet_Regl_Date As String
            Dim ReglDet_Echeance As String
            Dim ReglDet_Tiers_Id As String
            Dim ReglDet_Tiers_Type As eReglDet_Tiers_Type
            InitREGL_ID = "0"

            Libelle = frm.txtREGL_Libelle.TextSQL
            Regl_Banque_ID = CType(frm.CmbREGL_Banque_ID.SelectedItem, ClsItem).ID
            Regl_Commentaire = frm.txtCLIENT_Commentaire.TextSQL

            mDB_Up.SQL = "INSERT INTO REGL (REGL_Libelle, REGL_Banque_ID, REGL_Commentaire) VALUES ('"
            mDB_Up.SQL += Libelle & "'," & Regl_Banque_ID & ",'" & Regl_Commentaire & "')"
            ' The REGL row is created before the grid loop so its id can be set on every checked
            ' row.
            InitREGL_ID = mDB_Up.Insert("REGL_ID", "REGL")

            ' REGLDet
            ReglDet_Regl_Date = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)
            ReglDet_Tiers_Id = frm.cmdFRS.Tag
            ReglDet_Tiers_Type = eReglDet_Tiers_Type.Fournisseur
            ' Data rows run from 1 to Rows - 1; row 0 is not processed.
            For l = 1 To frm.TabRegl.Rows - 1
                ' There are three cases. A checked row with ReglDet_Id "0" is inserted as an
                ' FRS_Divers row with no document. A checked existing row is linked to the new
                ' REGL row. An unchecked existing row keeps its link and only gets label and
                ' amount. Unchecked rows with id "0" are ignored.
                If frm.TabRegl(l, frm.Col_Checked) = True Then
                    If frm.TabRegl(l, frm.Col_ReglDet_Id) = "0" Then
                        ReglDet_Libelle = Replace(frm.TabRegl(l, frm.Col_Libelle), "'", "''")
                        ReglDet_Document_Id = "0"
                        ReglDet_Document_Type = eReglDet_Document_Type.FRS_Divers
                        ReglDet_Document_Date = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)
                        ' The entered amount is negated to the supplier sign: 120 in the grid is
                        ' stored as -120.
                        ReglDet_Montant = ModNombre.FormatNombreSQL(FaireNombre(frm.TabRegl(l, frm.Col_Montant)) * -1)
                        ReglDet_Echeance = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)

                        ' The column list names DOCUMENT_Date before ECHEANCE_Date, while the
                        ' values pass ReglDet_Echeance first. Both hold the same payment date, so
                        ' each column receives it.
                        mDB_Up.SQL = "INSERT INTO REGLDet (REGL_ID, REGLDetLibelle, DOCUMENT_ID, DOCUMENT_Date, "
                        mDB_Up.SQL += "DOCUMENT_Type, ECHEANCE_Date, REGL_Date, REGL_Banque_ID, Tiers_ID, "
                        mDB_Up.SQL += "TIERS_Type, Montant) VALUES ("
                        mDB_Up.SQL += InitREGL_ID & ",'" & ReglDet_Libelle & "'," & ReglDet_Document_Id & ",#"
                        mDB_Up.SQL += ReglDet_Echeance & "#," & ReglDet_Document_Type & ",#" & ReglDet_Document_Date
                        mDB_Up.SQL += "#,#" & ReglDet_Regl_Date & "#," & Regl_Banque_ID & "," & ReglDet_Tiers_Id & ","
                        mDB_Up.SQL += ReglDet_Tiers_Type & "," & ReglDet_Montant & ")"
                        Regl_ReglDet_Id = mDB_Up.Insert("REGLDet_ID", "REGLDet")
                        AjouterHistorique_ReglDet(Regl_ReglDet_Id, "Ajout d'un règlement fournisseur manuel", mDB_Up)
                    Else
                        ' Existing rows are re-pointed to the new REGL row, which also replaces
                        ' their payment date and bank with the dialog's values.
                        Regl_ReglDet_Id = frm.TabRegl(l, frm.Col_ReglDet_Id)
                        ReglDet_Libelle = Replace(frm.TabRegl(l, frm.Col_Libelle), "'", "''")
                        ReglDet_Montant = ModNombre.FormatNombreSQL(FaireNombre(frm.TabRegl(l, frm.Col_Montant)) * -1)
                        mDB_Up.SQL = "UPDATE REGLDet SET REGL_ID=" & InitREGL_ID & ", REGLDetLibelle='" & ReglDet_Libelle & "', "
                        mDB_Up.SQL += "Montant=" & ReglDet_Montant & ", Regl_Date=#" & ReglDet_Regl_Date & "#, REGL_Banque_ID=" & Regl_Banque_ID & " WHERE REGLDet_ID=" & Regl_ReglDet_Id
                        mDB_Up.Execute()
                        AjouterHistorique_ReglDet(Regl_ReglDet_Id, "Enregistrement d'un règlement fournisseur", mDB_Up)
                    End If
                Else
                    ' The row keeps its current REGL_ID; only label and amount change.
                    If frm.TabRegl(l, frm.Col_ReglDet_Id) <> "0" Then
                        Regl_ReglDet_Id = frm.TabRegl(l, frm.Col_ReglDet_Id)
                        ReglDet_Libelle = Replace(frm.TabRegl(l, frm.Col_Libelle), "'", "''")
                        ReglDet_Montant = ModNombre.FormatNombreSQL(FaireNombre(frm.TabRegl(l, frm.Col_Montant)) * -1)
                        mDB_Up.SQL = "UPDATE REGLDet SET REGLDetLibelle='" & ReglDet_Libelle & "', "
                        mDB_Up.SQL += "Montant=" & ReglDet_Montant & " WHERE REGLDet_ID=" & Regl_ReglDet_Id
                        mDB_Up.Execute()
                        AjouterHistorique_ReglDet(Regl_ReglDet_Id, "Mise à jour d'un règlement fournisseur", mDB_Up)
                    End If
                End If
            Next

            mDB_Up.Dispose() : mDB_Up = Nothing
            r = True
        End If

        frm.Dispose() : frm = Nothing
        Return r
    End Function
    ''' <summary>
    ''' Client version of AjouterReglementFrs without the supplier step. Tiers_ID is always "0", new
    ''' rows are CLT_Divers, and amounts keep the sign entered instead of being negated.
    ''' </summary>
    Public Function AjouterReglementClient() As Boolean
        Dim frm As frmREGL_Clt_Modifier
        frm = New frmREGL_Clt_Modifier

        Dim r As Boolean = False
        Dim l As Integer

        frm.Init("-1")
        frm.Text = "Ajouter un règlement client"
        frm.lblTitre.Text = "Règlement client"
        frm.CmdAjouter.BringToFront()


        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim mDB_Up As ClsDatabase = New ClsDatabase
            Dim InitREGL_ID As String
            Dim Libelle As String
            Dim Regl_Banque_ID As String
            Dim Regl_Commentaire As String
            Dim Regl_ReglDet_Id As String
            Dim ReglDet_Libelle As String
            Dim ReglDet_Document_Id As String
            Dim ReglDet_Document_Type As eReglDet_Document_Type
            Dim ReglDet_Document_Date As String
            Dim ReglDet_Montant As String
            Dim ReglDet_Regl_Date As String
            Dim ReglDet_Echeance As String
            Dim ReglDet_Tiers_Id As String
            Dim ReglDet_Tiers_Type As eReglDet_Tiers_Type
            InitREGL_ID = "0"

            Libelle = frm.txtREGL_Libelle.TextSQL
            Regl_Banque_ID = CType(frm.CmbREGL_Banque_ID.SelectedItem, ClsItem).ID
            Regl_Commentaire = frm.txtCLIENT_Commentaire.TextSQL

            mDB_Up.SQL = "INSERT INTO REGL (REGL_Libelle, REGL_Banque_ID, REGL_Commentaire) VALUES ('"
            mDB_Up.SQL += Libelle & "'," & Regl_Banque_ID & ",'" & Regl_Commentaire & "')"
            InitREGL_ID = mDB_Up.Insert("REGL_ID", "REGL")

            ' REGLDet
            ReglDet_Regl_Date = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)
            ' Client payments here are written with Tiers_ID "0" and Tiers_Type Client.
            ReglDet_Tiers_Id = "0"
            ReglDet_Tiers_Type = eReglDet_Tiers_Type.Client
            For l = 1 To frm.TabRegl.Rows - 1

                ' An empty amount cell is set to 0 so the CDec conversions below receive a number.
                If IsNothing(frm.TabRegl(l, frm.Col_Montant)) Then
                    frm.TabRegl(l, frm.Col_Montant) = 0
                End If

                If frm.TabRegl(l, frm.Col_Checked) = True Then
                    If frm.TabRegl(l, frm.Col_ReglDet_Id) = "0" Then
                        ReglDet_Libelle = Replace(frm.TabRegl(l, frm.Col_Libelle), "'", "''")
                        ReglDet_Document_Id = "0"
                        ReglDet_Document_Type = eReglDet_Document_Type.CLT_Divers
                        ReglDet_Document_Date = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)
                        ReglDet_Montant = ModNombre.FormatNombreSQL(CDec(frm.TabRegl(l, frm.Col_Montant)))
                        ReglDet_Echeance = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)

                        mDB_Up.SQL = "INSERT INTO REGLDet (REGL_ID, REGLDetLibelle, DOCUMENT_ID, DOCUMENT_Date, "
                        mDB_Up.SQL += "DOCUMENT_Type, ECHEANCE_Date, REGL_Date, REGL_Banque_ID, Tiers_ID, "
                        mDB_Up.SQL += "TIERS_Type, Montant) VALUES ("
                        mDB_Up.SQL += InitREGL_ID & ",'" & ReglDet_Libelle & "'," & ReglDet_Document_Id & ",#"
                        mDB_Up.SQL += ReglDet_Echeance & "#," & ReglDet_Document_Type & ",#" & ReglDet_Document_Date
                        mDB_Up.SQL += "#,#" & ReglDet_Regl_Date & "#," & Regl_Banque_ID & "," & ReglDet_Tiers_Id & ","
                        mDB_Up.SQL += ReglDet_Tiers_Type & "," & ReglDet_Montant & ")"
                        Regl_ReglDet_Id = mDB_Up.Insert("REGLDet_ID", "REGLDet")
                        AjouterHistorique_ReglDet(Regl_ReglDet_Id, "Ajout d'un règlement client manuellement", mDB_Up)
                    Else
                        Regl_ReglDet_Id = frm.TabRegl(l, frm.Col_ReglDet_Id)
                        ReglDet_Libelle = Replace(frm.TabRegl(l, frm.Col_Libelle), "'", "''")
                        ReglDet_Montant = ModNombre.FormatNombreSQL(CDec(frm.TabRegl(l, frm.Col_Montant)))
                        mDB_Up.SQL = "UPDATE REGLDet SET REGL_ID=" & InitREGL_ID & ", REGLDetLibelle='" & ReglDet_Libelle & "', "
                        mDB_Up.SQL += "Montant=" & ReglDet_Montant & ", Regl_Date=#" & ReglDet_Regl_Date & "#, REGL_Banque_ID=" & Regl_Banque_ID & " WHERE REGLDet_ID=" & Regl_ReglDet_Id
                        mDB_Up.Execute()
                        AjouterHistorique_ReglDet(Regl_ReglDet_Id, "Enregistrement d'un règlement client", mDB_Up)
                    End If
                Else
                    If frm.TabRegl(l, frm.Col_ReglDet_Id) <> "0" Then
                        Regl_ReglDet_Id = frm.TabRegl(l, frm.Col_ReglDet_Id)
                        ReglDet_Libelle = Replace(frm.TabRegl(l, frm.Col_Libelle), "'", "''")
                        ReglDet_Montant = ModNombre.FormatNombreSQL(CDec(frm.TabRegl(l, frm.Col_Montant)))
                        mDB_Up.SQL = "UPDATE REGLDet SET REGLDetLibelle='" & ReglDet_Libelle & "', "
                        mDB_Up.SQL += "Montant=" & ReglDet_Montant & " WHERE REGLDet_ID=" & Regl_ReglDet_Id
                        mDB_Up.Execute()
                        AjouterHistorique_ReglDet(Regl_ReglDet_Id, "Mise à jour d'un règlement client", mDB_Up)
                    End If
                End If
            Next

            mDB_Up.Dispose() : mDB_Up = Nothing
            r = True
        End If

        frm.Dispose() : frm = Nothing
        Return r
    End Function
    ''' <summary>
    ''' Adds a payment with no tiers and no grid. It writes one REGL row and one Divers REGLDet row
    ''' linked to it, both built from the dialog's fields, with the amount as entered. Returns True
    ''' only if the dialog ends with OK.
    ''' </summary>
    Public Function AjouterReglementDivers() As Boolean
        Dim frm As frmREGL_Divers_Modifier
        frm = New frmREGL_Divers_Modifier

        Dim r As Boolean = False

        frm.Init("-1")
        frm.Text = "Ajouter un règlement divers"
        frm.lblTitre.Text = "Règlement divers"
        frm.CmdAjouter.BringToFront()


        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim mDB_Up As ClsDatabase = New ClsDatabase
            Dim InitREGL_ID As String
            Dim Libelle As String
            Dim Regl_Banque_ID As String
            Dim Regl_Commentaire As String
            Dim Regl_ReglDet_Id As String
            Dim ReglDet_Libelle As String
            Dim ReglDet_Document_Id As String
            Dim ReglDet_Document_Type As eReglDet_Document_Type
            Dim ReglDet_Document_Date As String
            Dim ReglDet_Montant As String
            Dim ReglDet_Regl_Date As String
            Dim ReglDet_Echeance As String
            Dim ReglDet_Tiers_Id As String
            Dim ReglDet_Tiers_Type As eReglDet_Tiers_Type
            InitREGL_ID = "0"

            Libelle = frm.txtREGL_Libelle.TextSQL
            Regl_Banque_ID = CType(frm.CmbREGL_Banque_ID.SelectedItem, ClsItem).ID
            Regl_Commentaire = frm.txtCLIENT_Commentaire.TextSQL

            mDB_Up.SQL = "INSERT INTO REGL (REGL_Libelle, REGL_Banque_ID, REGL_Commentaire) VALUES ('"
            mDB_Up.SQL += Libelle & "'," & Regl_Banque_ID & ",'" & Regl_Commentaire & "')"
            InitREGL_ID = mDB_Up.Insert("REGL_ID", "REGL")

            ' REGLDet
            ReglDet_Regl_Date = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)
            ReglDet_Tiers_Id = "0"
            ReglDet_Tiers_Type = eReglDet_Tiers_Type.Divers

            ' The detail label, amount and dates all come from the dialog's text fields and date
            ' picker.
            ReglDet_Libelle = frm.txtREGLDetLiibelle.TextSQL
            ReglDet_Document_Id = "0"
            ReglDet_Document_Type = eReglDet_Document_Type.Divers
            ReglDet_Document_Date = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)
            ReglDet_Montant = ModNombre.FormatNombreSQL(FaireNombre(frm.txtMontant.Text))
            ReglDet_Echeance = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)

            mDB_Up.SQL = "INSERT INTO REGLDet (REGL_ID, REGLDetLibelle, DOCUMENT_ID, DOCUMENT_Date, "
            mDB_Up.SQL += "DOCUMENT_Type, ECHEANCE_Date, REGL_Date, REGL_Banque_ID, Tiers_ID, "
            mDB_Up.SQL += "TIERS_Type, Montant) VALUES ("
            mDB_Up.SQL += InitREGL_ID & ",'" & ReglDet_Libelle & "'," & ReglDet_Document_Id & ",#"
            mDB_Up.SQL += ReglDet_Echeance & "#," & ReglDet_Document_Type & ",#" & ReglDet_Document_Date
            mDB_Up.SQL += "#,#" & ReglDet_Regl_Date & "#," & Regl_Banque_ID & "," & ReglDet_Tiers_Id & ","
            mDB_Up.SQL += ReglDet_Tiers_Type & "," & ReglDet_Montant & ")"
            Regl_ReglDet_Id = mDB_Up.Insert("REGLDet_ID", "REGLDet")
            AjouterHistorique_ReglDet(Regl_ReglDet_Id, "Ajout d'un règlement divers", mDB_Up)

            mDB_Up.Dispose() : mDB_Up = Nothing
            r = True
        End If

        frm.Dispose() : frm = Nothing
        Return r
    End Function
    ''' <summary>
    ''' Picks the edit dialog from the Tiers_Type of a REGLDet row linked to REGL_ID. The ids "0",
    ''' "-1" and "" are rejected up front, and so is a REGL row with no detail rows. Only the first
    ''' row read decides the type. A Tiers_Type outside the three cases returns False.
    ''' </summary>
    Public Function Modifier(ByVal REGL_ID As String) As Boolean
        If REGL_ID = "0" Or REGL_ID = "-1" Or REGL_ID = "" Then
            Return False
        End If
        Dim mDB As ClsDatabase
        Dim Tiers_Type As eReglDet_Tiers_Type
        Dim res As Boolean = False
        mDB = New ClsDatabase
        res = False
        ' There is no ORDER BY, so which detail row supplies the type is up to the database when
        ' several exist.
        mDB.SQL = "SELECT Tiers_Type from ReglDet WHERE REGL_ID=" & REGL_ID
        mDB.Reader()
        If mDB.Reader_Next Then
            Tiers_Type = mDB.Read("TIERS_Type")
        Else
            mDB.Reader_Close()
            mDB.Dispose()
            mDB = Nothing
            Return False
        End If
        mDB.Dispose() : mDB = Nothing

        Select Case Tiers_Type
            Case eReglDet_Tiers_Type.Client
                res = ModifierReglementClient(REGL_ID)
            Case eReglDet_Tiers_Type.Divers
                res = ModifierReglementDivers(REGL_ID)
            Case eReglDet_Tiers_Type.Fournisseur
                res = ModifierReglementFrs(REGL_ID)
        End Select
        Return res
    End Function
    ''' <summary>
    ''' Loads a REGL row joined with its detail into the divers dialog and, on OK, updates both.
    ''' Only the first joined row is read. Its REGLDet_ID, kept in lblID, identifies the one detail
    ''' row updated on save.
    ''' </summary>
    Public Function ModifierReglementDivers(ByVal REGL_ID As String) As Boolean
        Dim frm As frmREGL_Divers_Modifier
        frm = New frmREGL_Divers_Modifier

        Dim r As Boolean = False
        Dim mDB As ClsDatabase

        frm.Text = "Modifier un règlement divers"
        frm.lblTitre.Text = "Règlement divers"
        frm.cmdModifier.BringToFront()

        'Afficher infos
        mDB = New ClsDatabase
        ' Both tables have a REGL_Banque_ID column, so the REGL one is aliased to BANQUE_ID to
        ' read it without ambiguity.
        mDB.SQL = "SELECT *, REGL.REGL_BANQUE_ID AS BANQUE_ID FROM REGL, REGLDet WHERE REGL.Regl_Id=REGLDet.Regl_Id AND REGL.REGL_ID=" & REGL_ID
        mDB.Reader()
        If mDB.Reader_Next Then
            ' frm.Init runs only when a row is found, with the stored bank id as its argument.
            frm.Init(mDB.Read("BANQUE_ID"))
            frm.txtCLIENT_Commentaire.Text = mDB.Read("REGL_Commentaire")
            frm.txtMontant.Text = FormatNombre(mDB.Read("Montant"))
            frm.txtREGL_Libelle.Text = mDB.Read("REGL_Libelle")
            frm.txtREGLDetLiibelle.Text = mDB.Read("REGLDetLibelle")
            frm.lblID.Text = mDB.Read("REGLDet_ID")
            frm.cldREGL_Date.Value = mDB.Read("REGL_Date")
        End If
        mDB.Reader_Close()
        mDB.Dispose() : mDB = Nothing

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim Regl_Libelle As String
            Dim Regl_Banque_ID As String
            Dim Regl_Commentaire As String
            Dim ReglDet_Libelle As String
            Dim ReglDet_Document_Date As String
            Dim ReglDet_Montant As String
            Dim ReglDet_Regl_Date As String
            Dim ReglDet_Echeance As String

            mDB = New ClsDatabase
            Regl_Libelle = frm.txtREGL_Libelle.TextSQL
            Regl_Banque_ID = CType(frm.CmbREGL_Banque_ID.SelectedItem, ClsItem).ID
            Regl_Commentaire = frm.txtCLIENT_Commentaire.TextSQL
            ' Label, bank and comment of the REGL row are rewritten from the dialog.
            mDB.SQL = "UPDATE REGL SET REGL_Libelle='" & Regl_Libelle & "',REGL_Banque_ID=" & Regl_Banque_ID & ",REGL_Commentaire='" & Regl_Commentaire & "' WHERE REGL_ID=" & REGL_ID
            mDB.Execute()

            ReglDet_Regl_Date = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)
            ReglDet_Libelle = frm.txtREGLDetLiibelle.TextSQL
            ReglDet_Document_Date = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)
            ReglDet_Montant = ModNombre.FormatNombreSQL(FaireNombre(frm.txtMontant.Text))
            ReglDet_Echeance = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)
            ' Document, due and payment dates all receive the dialog's date. The two variables
            ' used crosswise hold the same formatted value.
            mDB.SQL = "UPDATE REGLDet SET REGLDetLibelle='" & ReglDet_Libelle & "', DOCUMENT_Date=#" & ReglDet_Echeance & "#, "
            mDB.SQL += "ECheance_Date=#" & ReglDet_Document_Date & "#, Regl_Date=#" & ReglDet_Regl_Date & "#, REGL_Banque_ID=" & Regl_Banque_ID & ", Montant=" & ReglDet_Montant & " WHERE "
            mDB.SQL += "REGLDet.REGLDet_ID=" & frm.lblID.Text
            mDB.Execute()

            ' The history entry is keyed by the REGLDet id held in lblID.
            AjouterHistorique_ReglDet(frm.lblID.Text, "Mise à jour d'un règlement divers", mDB)
            mDB.Dispose() : mDB = Nothing
            r = True
        End If

        frm.Dispose() : frm = Nothing
        Return r
    End Function
    ''' <summary>
    ''' Loads every REGLDet row of the REGL row into the client dialog's grid. On OK it updates the
    ''' REGL row and writes each grid row back under the same REGL_ID. Print, PDF and Excel buttons
    ''' are hidden in this mode. Only REGL_ID "0" is rejected up front.
    ''' </summary>
    Public Function ModifierReglementClient(ByVal REGL_ID As String) As Boolean
        If REGL_ID = "0" Then
            Return False
        End If
        Dim frm As frmREGL_Clt_Modifier
        frm = New frmREGL_Clt_Modifier

        Dim r As Boolean = False
        Dim l As Integer
        Dim Echeance_Date As Date
        Dim mDB As ClsDatabase

        frm.Text = "Modifier un règlement client"
        frm.lblTitre.Text = "Règlement client"
        frm.cmdModifier.BringToFront()
        frm.cmdImprimer.Visible = False
        frm.cmdPdf.Visible = False
        frm.cmdExcel.Visible = False


        'Afficher infos
        mDB = New ClsDatabase
        mDB.SQL = "SELECT * FROM REGL WHERE REGL.REGL_ID=" & REGL_ID
        mDB.Reader()
        If mDB.Reader_Next Then
            Dim BAN As clsBanque
            BAN = New clsBanque
            ' The bank combo is filled with the REGL row's stored bank preselected; the save reads
            ' the bank back from SelectedItem.
            BAN.ChargeCombo(frm.CmbREGL_Banque_ID, mDB.Read("REGL_BANQUE_ID"), False)
            BAN = Nothing


            frm.txtCLIENT_Commentaire.Text = mDB.Read("REGL_Commentaire")
            frm.txtREGL_Libelle.Text = mDB.Read("REGL_Libelle")
        End If
        mDB.Reader_Close()

        ' Setting Rows to 1 leaves only row 0. The Checked column is hidden by zero width and
        ' every loaded row is set checked, so on save all stored rows go through the checked
        ' branch unless the form changes the flag.
        frm.TabRegl.Rows = 1
        frm.TabRegl.ColWidth(frm.Col_Checked) = 0
        mDB.SQL = "SELECT * FROM REGLDet WHERE REGL_ID=" & REGL_ID
        mDB.Reader()
        While mDB.Reader_Next

            ' REGL_Date is set again for each row, so the dialog ends up with the date of the last
            ' row read.
            frm.cldREGL_Date.Value = mDB.Read("REGL_Date")

            l = frm.TabRegl.Rows
            frm.TabRegl.Rows += 1

            ' The save loop treats "0" in this column as a row to insert, so stored rows carry
            ' their real id here.
            frm.TabRegl(l, frm.Col_ReglDet_Id) = mDB.Read("REGLDet_ID")
            frm.TabRegl(l, frm.Col_Checked) = True
            frm.TabRegl(l, frm.Col_Libelle) = mDB.Read("REGLDetLibelle")
            Echeance_Date = mDB.Read("Echeance_Date")
            ' Due dates are compared by day through FaireDate. Today shows "Aujourd'hui", past
            ' dates are shown in red, and future dates are shown plainly.
            If FaireDate(Echeance_Date) = FaireDate(Now) Then
                frm.TabRegl(l, frm.Col_Echeance) = "Aujourd'hui"
                frm.TabRegl(l, frm.Col_Checked) = True
            ElseIf FaireDate(Echeance_Date) < FaireDate(Now) Then
                frm.TabRegl(l, frm.Col_Echeance) = "Le " & ModDate.FormatDate(Echeance_Date)
                frm.TabRegl.Cell(CellPropertySettings.flexcpForeColor, l, frm.Col_Echeance) = Color.Red
                frm.TabRegl(l, frm.Col_Checked) = True
            ElseIf FaireDate(Echeance_Date) > FaireDate(Now) Then
                frm.TabRegl(l, frm.Col_Echeance) = "Le " & ModDate.FormatDate(Echeance_Date)
            End If

            ' Client amounts are shown with their stored sign.
            frm.TabRegl(l, frm.Col_Montant) = FormatNombre(mDB.Read("Montant"))
        End While
        mDB.Reader_Close()
        frm.CalcTotal()
        mDB.Dispose() : mDB = Nothing

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim Regl_ReglDet_Id As String
            Dim Regl_Libelle As String
            Dim Regl_Banque_ID As String
            Dim Regl_Commentaire As String
            Dim ReglDet_Libelle As String
            Dim ReglDet_Document_Id As String
            Dim ReglDet_Document_Type As Integer
            Dim ReglDet_Document_Date As String
            Dim ReglDet_Montant As String
            Dim ReglDet_Regl_Date As String
            Dim ReglDet_Echeance As String
            Dim ReglDet_Tiers_Id As String
            Dim ReglDet_Tiers_Type As Integer

            mDB = New ClsDatabase
            Regl_Libelle = frm.txtREGL_Libelle.TextSQL
            Regl_Banque_ID = CType(frm.CmbREGL_Banque_ID.SelectedItem, ClsItem).ID
            Regl_Commentaire = frm.txtCLIENT_Commentaire.TextSQL
            mDB.SQL = "UPDATE REGL SET REGL_Libelle='" & Regl_Libelle & "',REGL_Banque_ID=" & Regl_Banque_ID & ",REGL_Commentaire='" & Regl_Commentaire & "' WHERE REGL_ID=" & REGL_ID
            mDB.Execute()

            ' REGLDet

            ReglDet_Regl_Date = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)
            ReglDet_Tiers_Id = "0"
            ReglDet_Tiers_Type = eReglDet_Tiers_Type.Client
            ' The save uses the same three cases as AjouterReglementClient, but rows are linked to
            ' the existing REGL_ID instead of a new REGL row. The amount goes to FormatNombreSQL
            ' straight from the grid cell.
            For l = 1 To frm.TabRegl.Rows - 1

                If frm.TabRegl(l, frm.Col_Checked) = True Then
                    If frm.TabRegl(l, frm.Col_ReglDet_Id) = "0" Then
                        ReglDet_Libelle = Replace(frm.TabRegl(l, frm.Col_Libelle), "'", "''")
                        ReglDet_Document_Id = "0"
                        ReglDet_Document_Type = eReglDet_Document_Type.CLT_Divers
                        ReglDet_Document_Date = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)
                        ReglDet_Montant = ModNombre.FormatNombreSQL(frm.TabRegl(l, frm.Col_Montant))
                        ReglDet_Echeance = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)

                        mDB.SQL = "INSERT INTO REGLDet (REGL_ID, REGLDetLibelle, DOCUMENT_ID, DOCUMENT_Date, "
                        mDB.SQL += "DOCUMENT_Type, ECHEANCE_Date, REGL_Date, REGL_Banque_ID, Tiers_ID, "
                        mDB.SQL += "TIERS_Type, Montant) VALUES ("
                        ' New rows take the edited REGL_ID directly, so no new REGL row is
                        ' created.
                        mDB.SQL += REGL_ID & ",'" & ReglDet_Libelle & "'," & ReglDet_Document_Id & ",#"
                        mDB.SQL += ReglDet_Echeance & "#," & ReglDet_Document_Type & ",#" & ReglDet_Document_Date
                        mDB.SQL += "#,#" & ReglDet_Regl_Date & "#," & Regl_Banque_ID & "," & ReglDet_Tiers_Id & ","
                        mDB.SQL += ReglDet_Tiers_Type & "," & ReglDet_Montant & ")"
                        Regl_ReglDet_Id = mDB.Insert("REGLDet_ID", "REGLDet")
                        AjouterHistorique_ReglDet(Regl_ReglDet_Id, "Ajout manuel d'un règlement client", mDB)
                    Else
                        Regl_ReglDet_Id = frm.TabRegl(l, frm.Col_ReglDet_Id)
                        ReglDet_Libelle = Replace(frm.TabRegl(l, frm.Col_Libelle), "'", "''")
                        ReglDet_Montant = ModNombre.FormatNombreSQL(frm.TabRegl(l, frm.Col_Montant))
                        mDB.SQL = "UPDATE REGLDet SET REGL_ID=" & REGL_ID & ", REGLDetLibelle='" & ReglDet_Libelle & "', "
                        mDB.SQL += "Montant=" & ReglDet_Montant & ", Regl_Date=#" & ReglDet_Regl_Date & "#, REGL_Banque_ID=" & Regl_Banque_ID & " WHERE REGLDet_ID=" & Regl_ReglDet_Id
                        mDB.Execute()
                        AjouterHistorique_ReglDet(Regl_ReglDet_Id, "Mise à jour d'un règlement client", mDB)
                    End If
                Else
                    If frm.TabRegl(l, frm.Col_ReglDet_Id) <> "0" Then
                        Regl_ReglDet_Id = frm.TabRegl(l, frm.Col_ReglDet_Id)
                        ReglDet_Libelle = Replace(frm.TabRegl(l, frm.Col_Libelle), "'", "''")
                        ReglDet_Montant = ModNombre.FormatNombreSQL(frm.TabRegl(l, frm.Col_Montant))
                        mDB.SQL = "UPDATE REGLDet SET REGLDetLibelle='" & ReglDet_Libelle & "', "
                        mDB.SQL += "Montant=" & ReglDet_Montant & " WHERE REGLDet_ID=" & Regl_ReglDet_Id
                        mDB.Execute()
                        AjouterHistorique_ReglDet(Regl_ReglDet_Id, "Mise à jour d'un règlement client", mDB)
                    End If
                End If
            Next

            mDB.Dispose() : mDB = Nothing
            r = True
        End If

        frm.Dispose() : frm = Nothing
        Return r
    End Function
    ''' <summary>
    ''' Supplier version of ModifierReglementClient. Supplier, date and bank come from the stored
    ''' rows. Amounts are shown negated (a stored -120 appears as 120) and negated again on save.
    ''' The supplier button is disabled, so Tiers_ID stays that of the first detail row.
    ''' </summary>
    Public Function ModifierReglementFrs(ByVal REGL_ID As String) As Boolean
        If REGL_ID = "0" Then
            Return False
        End If
        Dim frm As frmRegl_Frs_Modifier
        frm = New frmRegl_Frs_Modifier

        Dim mDB As ClsDatabase
        Dim r As Boolean = False
        Dim l As Integer
        Dim Echeance_Date As Date
        Dim First As Boolean = True

        frm.Text = "Modifier un règlement fournisseur"
        frm.lblTitre.Text = "Règlement fournisseur"
        frm.cmdModifier.BringToFront()
        frm.cmdImprimer.Visible = False
        frm.cmdPdf.Visible = False
        frm.cmdExcel.Visible = False
        frm.cmdFRS.Enabled = False

        'Afficher infos
        mDB = New ClsDatabase
        mDB.SQL = "SELECT * FROM REGL WHERE REGL.REGL_ID=" & REGL_ID
        mDB.Reader()
        If mDB.Reader_Next Then
            Dim BAN As clsBanque
            BAN = New clsBanque
            BAN.ChargeCombo(frm.CmbREGL_Banque_ID, mDB.Read("REGL_BANQUE_ID"), False)
            BAN = Nothing

            frm.txtCLIENT_Commentaire.Text = mDB.Read("REGL_Commentaire")
            frm.txtREGL_Libelle.Text = mDB.Read("REGL_Libelle")
        End If
        mDB.Reader_Close()

        frm.TabRegl.Rows = 1
        frm.TabRegl.ColWidth(frm.Col_Checked) = 0
        mDB.SQL = "SELECT * FROM REGLDet WHERE REGL_ID=" & REGL_ID
        mDB.Reader()
        While mDB.Reader_Next
            ' Date and supplier are taken from the first detail row only; the First flag keeps
            ' later rows from reloading them.
            If First Then

                frm.cldREGL_Date.Value = mDB.Read("REGL_Date")

                Dim Frs As clsFrs
                ' The first row's TIERS_ID is loaded through clsFrs to label the supplier button
                ' and fill its Tag.
                Frs = New clsFrs(mDB.Read("TIERS_ID"))
                frm.cmdFRS.Text = Frs.FrsEnCours.Frs_Nom & " (" & Frs.FrsEnCours.Frs_Num & ")"
                frm.cmdFRS.Tag = Frs.FrsEnCours.Frs_ID
                Frs = Nothing
                First = False
            End If

            l = frm.TabRegl.Rows
            frm.TabRegl.Rows += 1

            frm.TabRegl(l, frm.Col_ReglDet_Id) = mDB.Read("REGLDet_ID")
            frm.TabRegl(l, frm.Col_Checked) = True
            frm.TabRegl(l, frm.Col_Libelle) = mDB.Read("REGLDetLibelle")
            Echeance_Date = mDB.Read("Echeance_Date")
            If FaireDate(Echeance_Date) = FaireDate(Now) Then
                frm.TabRegl(l, frm.Col_Echeance) = "Aujourd'hui"
                frm.TabRegl(l, frm.Col_Checked) = True
            ElseIf FaireDate(Echeance_Date) < FaireDate(Now) Then
                frm.TabRegl(l, frm.Col_Echeance) = "Le " & ModDate.FormatDate(Echeance_Date)
                frm.TabRegl.Cell(CellPropertySettings.flexcpForeColor, l, frm.Col_Echeance) = Color.Red
                frm.TabRegl(l, frm.Col_Checked) = True
            ElseIf FaireDate(Echeance_Date) > FaireDate(Now) Then
                frm.TabRegl(l, frm.Col_Echeance) = "Le " & ModDate.FormatDate(Echeance_Date)
            End If
            ' Negating for display lets the user work with positive amounts; the save below
            ' negates again, restoring the stored sign.
            frm.TabRegl(l, frm.Col_Montant) = FormatNombre(mDB.Read("Montant") * -1)
        End While
        mDB.Reader_Close()
        frm.CalcTotal()
        mDB.Dispose() : mDB = Nothing

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim Regl_ReglDet_Id As String
            Dim Regl_Libelle As String
            Dim Regl_Banque_ID As String
            Dim Regl_Commentaire As String
            Dim ReglDet_Libelle As String
            Dim ReglDet_Document_Id As String
            Dim ReglDet_Document_Type As eReglDet_Document_Type
            Dim ReglDet_Document_Date As String
            Dim ReglDet_Montant As String
            Dim ReglDet_Regl_Date As String
            Dim ReglDet_Echeance As String
            Dim ReglDet_Tiers_Id As String
            Dim ReglDet_Tiers_Type As eReglDet_Tiers_Type

            mDB = New ClsDatabase
            Regl_Libelle = frm.txtREGL_Libelle.TextSQL
            Regl_Banque_ID = CType(frm.CmbREGL_Banque_ID.SelectedItem, ClsItem).ID
            Regl_Commentaire = frm.txtCLIENT_Commentaire.TextSQL
            mDB.SQL = "UPDATE REGL SET REGL_Libelle='" & Regl_Libelle & "',REGL_Banque_ID=" & Regl_Banque_ID & ",REGL_Commentaire='" & Regl_Commentaire & "' WHERE REGL_ID=" & REGL_ID
            mDB.Execute()

            ' REGLDet

            ReglDet_Regl_Date = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)
            ReglDet_Tiers_Id = frm.cmdFRS.Tag
            ReglDet_Tiers_Type = eReglDet_Tiers_Type.Fournisseur
            For l = 1 To frm.TabRegl.Rows - 1

                ' Only checked rows are written; an unchecked row stays as stored in the database.
                If frm.TabRegl(l, frm.Col_Checked) = True Then
                    If frm.TabRegl(l, frm.Col_ReglDet_Id) = "0" Then
                        ReglDet_Libelle = Replace(frm.TabRegl(l, frm.Col_Libelle), "'", "''")
                        ReglDet_Document_Id = "0"
                        ReglDet_Document_Type = eReglDet_Document_Type.FRS_Divers
                        ReglDet_Document_Date = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)
                        ReglDet_Montant = ModNombre.FormatNombreSQL(FaireNombre(frm.TabRegl(l, frm.Col_Montant)) * -1)
                        ReglDet_Echeance = ModDate.FormatDateSQL(frm.cldREGL_Date.Value)

                        mDB.SQL = "INSERT INTO REGLDet (REGL_ID, REGLDetLibelle, DOCUMENT_ID, DOCUMENT_Date, "
                        mDB.SQL += "DOCUMENT_Type, ECHEANCE_Date, REGL_Date, REGL_Banque_ID, Tiers_ID, "
                        mDB.SQL += "TIERS_Type, Montant) VALUES ("
                        mDB.SQL += REGL_ID & ",'" & ReglDet_Libelle & "'," & ReglDet_Document_Id & ",#"
                        mDB.SQL += ReglDet_Echeance & "#," & ReglDet_Document_Type & ",#" & ReglDet_Document_Date
                        mDB.SQL += "#,#" & ReglDet_Regl_Date & "#," & Regl_Banque_ID & "," & ReglDet_Tiers_Id & ","
                        mDB.SQL += ReglDet_Tiers_Type & "," & ReglDet_Montant & ")"
                        Regl_ReglDet_Id = mDB.Insert("REGLDet_ID", "REGLDet")
                        AjouterHistorique_ReglDet(Regl_ReglDet_Id, "Ajout manuel d'un règlement fournisseur", mDB)
                    Else
                        Regl_ReglDet_Id = frm.TabRegl(l, frm.Col_ReglDet_Id)
                        ReglDet_Libelle = Replace(frm.TabRegl(l, frm.Col_Libelle), "'", "''")
                        ReglDet_Montant = ModNombre.FormatNombreSQL(FaireNombre(frm.TabRegl(l, frm.Col_Montant)) * -1)
                        mDB.SQL = "UPDATE REGLDet SET REGL_ID=" & REGL_ID & ", REGLDetLibelle='" & ReglDet_Libelle & "', "
                        mDB.SQL += "Montant=" & ReglDet_Montant & ", Regl_Date=#" & ReglDet_Regl_Date & "#, REGL_Banque_ID=" & Regl_Banque_ID & " WHERE REGLDet_ID=" & Regl_ReglDet_Id
                        mDB.Execute()
                        AjouterHistorique_ReglDet(Regl_ReglDet_Id, "Mise à jour d'un règlement fournisseur", mDB)
                    End If
                End If
            Next
            mDB.Dispose() : mDB = Nothing
            r = True
        End If

        frm.Dispose() : frm = Nothing
        Return r
    End Function
    ''' <summary>
    ''' Opens the supplier payment history. Init receives the supplier id ("-1" by default), and
    ''' REGL_Actualiser is called before the dialog is shown modally.
    ''' </summary>
    Public Sub HistoriqueFrs(Optional ByVal Frs_Id As String = "-1")
        Dim Frm As frmRegl_Frs_Historique
        Frm = New frmRegl_Frs_Historique

        Frm.Init(Frs_Id)

        Frm.REGL_Actualiser()
        Frm.ShowDialog()

        Frm.Dispose() : Frm = Nothing

    End Sub
    ''' <summary>
    ''' Client version of HistoriqueFrs, with the same call order: Init, REGL_Actualiser, then the
    ''' modal dialog.
    ''' </summary>
    Public Sub HistoriqueClient(Optional ByVal Client_Id As String = "-1")
        Dim Frm As frmRegl_Clt_Historique
        Frm = New frmRegl_Clt_Historique

        Frm.Init(Client_Id)

        Frm.REGL_Actualiser()
        Frm.ShowDialog()

        Frm.Dispose() : Frm = Nothing
    End Sub
    ''' <summary>
    ''' Shows the alert settings dialog modally and disposes it afterwards.
    ''' </summary>
    Public Sub CONF_REGL_Alerte()
        Dim frm As frmConf_Regl_Alerte
        frm = New frmConf_Regl_Alerte
        frm.ShowDialog()
        frm.Dispose() : frm = Nothing
    End Sub

    ''' <summary>
    ''' Builds the alert dialog and shows it. When Show_If_No_Alerte is False and Init leaves the
    ''' grid with only row 0 (Rows = 1), the dialog is disposed without being shown.
    ''' </summary>
    Public Sub REGL_Alerte(ByVal Show_If_No_Alerte As Boolean)
        Dim Frm As frmREGL_Alerte
        Frm = New frmREGL_Alerte
        Frm.Init()

        If Not Show_If_No_Alerte Then
            If Frm.TabREGL.Rows = 1 Then
                Frm.Dispose() : Frm = Nothing
                Exit Sub
            End If
        End If

        Frm.ShowDialog()
        Frm.Dispose() : Frm = Nothing
    End Sub
End Class
