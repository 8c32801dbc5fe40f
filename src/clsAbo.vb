''' <summary>
''' Manages subscriptions that regenerate a client or supplier invoice on a schedule, stored as an
''' ABO header row and ABODet occurrence rows. An occurrence whose ABODet_Document_ID is 0 has not
''' been generated yet. Ajouter and Modifier create occurrences with 0, and AfficheEcheance
''' duplicates the template invoice for each checked due occurrence and writes the new invoice id
''' into it. Ajouter and Modifier read their values from frmAbo_Modifier, Afficher opens the
''' management form, and Supprimer removes occurrences before the header. Each method opens and
''' disposes its own ClsDatabase.
''' </summary>
Public Class clsAbo
    Public Enum eABO_Tiers_Type
        Client
        Fournisseur
    End Enum

    Public Sub AfficheEcheance(ByVal AfficheSiAucun As Boolean)
        Dim FrmObj As frmAbo_Echeance = New frmAbo_Echeance
        Dim Row As Integer = 0
        Dim NewFact_ID As String = ""
        Dim NewABO_ID As String = ""
        Dim ABO_Libelle As String = ""

        FrmObj.Init()

        ' Row 0 of the grid is its header, so Rows > 1 means at least one due occurrence was
        ' loaded; with AfficheSiAucun False the dialog is skipped when there are none.
        If AfficheSiAucun Or FrmObj.TabABO.Rows > 1 Then
            If FrmObj.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim mdb As New ClsDatabase
                Dim clsBLF As New clsFact
                Dim clsFRS_Fact As New clsFRS_Fact
                For Row = 1 To FrmObj.TabABO.Rows - 1
                    If FrmObj.TabABO(Row, FrmObj.Col_Checked) = True Then

                        ' ABO.ABO_ID is aliased to ABOID because both joined tables have an ABO_ID
                        ' column.
                        mdb.SQL = "SELECT *, ABO.ABO_ID AS ABOID FROM ABO, ABODet WHERE ABO.ABO_ID=ABODet.ABO_ID "
                        mdb.SQL &= "AND ABODet.ABODet_ID=" & FrmObj.TabABO(Row, FrmObj.Col_ABODet_ID)
                        mdb.Reader()
                        ' Reset for each row so the update below runs only when this row produced
                        ' an invoice.
                        NewFact_ID = "0"

                        If mdb.Reader_Next Then
                            ' Only an occurrence with no document yet is generated, so a row
                            ' already linked is not invoiced twice.
                            If mdb.Read("ABODet_Document_ID") = 0 Then
                                'Dupliquer facture
                                If mdb.Read("Tiers_Type") = eABO_Tiers_Type.Client Then
                                    ' The template invoice is copied with the current time, then
                                    ' loaded so the output steps below act on the copy; the
                                    ' options add up, so preview, fax, PDF and printing can all
                                    ' happen for one row.
                                    NewFact_ID = clsBLF.Dupliquer(FrmObj.TabABO(Row, FrmObj.Col_Document_ID), FrmObj.TabABO(Row, FrmObj.Col_Fact_Num), Now)
                                    clsBLF.ChargeFact(NewFact_ID)
                                    If FrmObj.chkFACT_VALIDER_APERCU.Checked = True Then
                                        clsBLF.Imprimer(True)
                                    End If

                                    If FrmObj.chkFACT_VALIDER_FAX.Checked = True Then
                                        clsBLF.Faxer(NewFact_ID)
                                    End If

                                    If FrmObj.chkFACT_VALIDER_PDF.Checked = True Then
                                        clsBLF.Pdf()
                                    End If

                                    If FrmObj.chkFACT_VALIDER_IMPRIMER_1EX.Checked = True Then
                                        clsBLF.Imprimer(False)
                                    End If

                                    If FrmObj.chkFACT_VALIDER_IMPRIMER_2EX.Checked = True Then
                                        ' Two copies are two single-copy prints.
                                        clsBLF.Imprimer(False)
                                        clsBLF.Imprimer(False)
                                    End If

                                    If FrmObj.chkFACT_VALIDER_MAIL.Checked = True Then
                                        clsBLF.Mail(NewFact_ID)
                                    End If
                                Else
                                    ' Supplier invoices are only duplicated, with none of the
                                    ' output options.
                                    NewFact_ID = clsFRS_Fact.Dupliquer(FrmObj.TabABO(Row, FrmObj.Col_Document_ID), FrmObj.TabABO(Row, FrmObj.Col_Fact_Num), Now)
                                End If

                                ' Kept for the expiry check, which runs after this reader is
                                ' closed.
                                NewABO_ID = mdb.Read("ABOID")
                                ABO_Libelle = mdb.Read("ABO_Libelle")
                            End If
                        End If
                        mdb.Reader_Close()

                        If NewFact_ID <> "0" Then
                            ' Linking the new invoice marks this occurrence as done.
                            mdb.SQL = "UPDATE ABODet SET ABODet_Document_ID=" & NewFact_ID & " WHERE ABODet_ID=" & FrmObj.TabABO(Row, FrmObj.Col_ABODet_ID)
                            mdb.Execute()

                            If FrmObj.TabABO(Row, FrmObj.Col_AvertirDernier) = "1" Then
                                'Si c'est le dernier abonnement on recherche s'il reste des échéances à venir.
                                mdb.SQL = "SELECT * FROM ABODet WHERE ABO_ID=" & NewABO_ID & " AND ABODet_Document_ID=0"

                                ' The current occurrence was just updated, so only later ones with
                                ' document id 0 are found; none left means the subscription has
                                ' ended.
                                mdb.Reader()
                                'S'il y en a pas 
                                If Not mdb.Reader_Next() Then
                                    'on averti que c'est la dernier facture.
                                    MsgBox("L'abonnement : " & ABO_Libelle & " vient d'expirer.")
                                End If
                                mdb.Reader_Close()
                            End If
                        End If
                    End If
                Next

                clsBLF = Nothing
                clsFRS_Fact = Nothing

                mdb.Dispose()
                mdb = Nothing
            End If
        End If

        FrmObj.Dispose()
        FrmObj = Nothing
    End Sub

    Public Function Supprimer(ABO_ID As String) As Boolean
        Dim Rtn As Boolean = False

        ' Returns False without touching the database when the user answers No.
        If MsgBox("Etes-vous sûr de vouloir supprimer cet abonnement ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Dim mdb As New ClsDatabase

            ' Occurrences are deleted before their header so no ABODet row is left pointing to a
            ' missing ABO.
            mdb.SQL = "DELETE * FROM ABODet WHERE ABO_ID=" & ABO_ID
            mdb.Execute()
            mdb.SQL = "DELETE * FROM ABO WHERE ABO_ID=" & ABO_ID
            mdb.Execute()
            mdb.Dispose()
            mdb = Nothing
            Rtn = True
        End If

        Return Rtn
    End Function

    Public Sub Afficher(Tiers_Type As eABO_Tiers_Type)
        Dim FrmObj As frmAbo_Gestion = New frmAbo_Gestion

        ' Only the supplier option is set here; for Client the form's default choice stays.
        If Tiers_Type = eABO_Tiers_Type.Fournisseur Then FrmObj.Opt_Tiers_Frs.Checked = True

        FrmObj.ShowDialog()
        FrmObj.Dispose()
        FrmObj = Nothing
    End Sub

    Public Function Ajouter(Tiers_Type As eABO_Tiers_Type) As Boolean
        Dim Rtn As Boolean = False
        Dim FrmObj As frmAbo_Modifier = New frmAbo_Modifier

        FrmObj.init(Tiers_Type)
        ' The same form serves adding and editing; the add button is brought to the front here,
        ' the modify button in Modifier.
        FrmObj.CmdAjouter.BringToFront()
        If Tiers_Type = eABO_Tiers_Type.Client Then
            FrmObj.Text = "Ajouter un abonnement client"
        Else
            FrmObj.Text = "Ajouter un abonnement fournisseur"
        End If

        If FrmObj.ShowDialog() = DialogResult.OK Then
            Dim mdb As New ClsDatabase
            Dim ABO_Libelle As String = FrmObj.txtAbo_LIbelle.TextSQL()
            Dim DOCUMENT_ID As String = FrmObj.cmdDOCUMENT_ID.Tag
            Dim Periode_Le As String = FrmObj.txtPeriode_Le.TextSQL
            Dim Periode_TousLes As String = FrmObj.txtPeriode_tousLes.TextSQL()
            Dim Periode_Pendant As String = FrmObj.txtPeriode_Pendant.TextSQL

            ' Always the first of the chosen month, month first: day 15 of month 3 gives "3/01/"
            ' followed by the year, placed between # marks in the SQL.
            Dim Periode_Apartir As String = FrmObj.cldPeriode_Apartir.Value.Month & "/01/" & FrmObj.cldPeriode_Apartir.Value.Year
            Dim ABO_AvertirDernier As String = CStr(IIf(FrmObj.chkABO_AvertirDernier.Checked, "1", "0"))

            Dim ABODet_Date As String
            ' New occurrences start at 0, the not-yet-generated state that AfficheEcheance looks
            ' for.
            Dim ABODet_Document_ID As String = "0"

            Dim NewID_ABO As String = "0"
            Dim Row As Integer

            mdb.SQL = "INSERT INTO ABO (ABO_Libelle, Tiers_Type, DOCUMENT_ID, Periode_Le, Periode_TousLes, "
            mdb.SQL &= "Periode_Pendant, Periode_Apartir, ABO_AvertirDernier) VALUES ('" & ABO_Libelle & "'," & Tiers_Type & ","
            mdb.SQL &= DOCUMENT_ID & "," & Periode_Le & "," & Periode_TousLes & "," & Periode_Pendant & ",#"
            mdb.SQL &= Periode_Apartir & "#," & ABO_AvertirDernier & ")"
            ' Insert runs the statement and returns the new ABO_ID that the occurrences are
            ' attached to.
            NewID_ABO = mdb.Insert("ABO_ID", "ABO")

            For Row = 1 To FrmObj.TabEcheancier.Rows - 1
                ' Only rows with ABODet id "0" are new; their displayed date is turned into an SQL
                ' date literal.
                If FrmObj.TabEcheancier(Row, FrmObj.Col_AboDet_ID) = "0" Then
                    ABODet_Date = FormatDateSQL(FrmObj.TabEcheancier(Row, FrmObj.Col_Date))

                    mdb.SQL = "INSERT INTO ABODet (ABO_ID, ABODet_Date, ABODet_Document_ID) VALUES ("
                    mdb.SQL &= NewID_ABO & ",#" & ABODet_Date & "#," & ABODet_Document_ID & ")"
                    mdb.Execute()
                End If
            Next

            mdb.Dispose()
            mdb = Nothing
            Rtn = True
        End If

        FrmObj.Dispose()
        FrmObj = Nothing

        Return Rtn
    End Function

    Public Function Modifier(ABO_ID As String, Tiers_Type As eABO_Tiers_Type) As Boolean
        Dim Rtn As Boolean = False
        ' An empty or zero id returns False before any form or connection is created.
        If ABO_ID = "" Or ABO_ID = "0" Then Return False

        Dim FrmObj As frmAbo_Modifier = New frmAbo_Modifier

        Dim mdb As New ClsDatabase

        Dim LngRow As Integer

        Dim clsBLF As New clsFact
        Dim clsFRS_Fact As New clsFRS_Fact

        FrmObj.init(Tiers_Type)
        FrmObj.cmdModifier.BringToFront()
        If Tiers_Type = eABO_Tiers_Type.Client Then
            FrmObj.Text = "Modifier un abonnement client"
        Else
            FrmObj.Text = "Modifier un abonnement fournisseur"
        End If

        ' The template document cannot be changed once the subscription exists.
        FrmObj.cmdDOCUMENT_ID.Enabled = False

        mdb.SQL = "SELECT * FROM ABO WHERE ABO_ID=" & ABO_ID

        mdb.Reader()
        If mdb.Reader_Next Then
            FrmObj.txtAbo_Libelle.Text = mdb.Read("ABO_Libelle")

            FrmObj.init(Tiers_Type)

            If Tiers_Type = eABO_Tiers_Type.Client Then
                ' The template is loaded only to show its number with the client name, or for a
                ' supplier its number with its label.
                clsBLF.ChargeFact(mdb.Read("Document_ID"))
                FrmObj.cmdDOCUMENT_ID.Text = clsBLF.FactureEnCours.Fact_Num & " - " & clsBLF.FactureEnCours.Client_Nom
            Else
                clsFRS_Fact.ChargeFRS_Fact(mdb.Read("Document_ID"))
                FrmObj.cmdDOCUMENT_ID.Text = clsFRS_Fact.FRS_Fact.FRS_Fact_Num & " - " & clsFRS_Fact.FRS_Fact.FRS_Fact_Libelle
            End If
            ' The Tag holds the document id that is written back on save.
            FrmObj.cmdDOCUMENT_ID.Tag = mdb.Read("Document_ID")

            FrmObj.txtPeriode_Le.Text = mdb.Read("Periode_Le")
            FrmObj.txtPeriode_tousLes.Text = mdb.Read("Periode_TousLes")
            FrmObj.txtPeriode_Pendant.Text = mdb.Read("Periode_Pendant")
            FrmObj.cldPeriode_Apartir.Value = mdb.Read("Periode_Apartir")
            FrmObj.chkABO_AvertirDernier.Checked = IIf(mdb.Read("ABO_AvertirDernier") = 1, True, False)

        End If
        mdb.Reader_Close()

        mdb.SQL = "SELECT * FROM ABODet WHERE ABO_ID=" & ABO_ID & " ORDER BY ABODet_Date ASC"
        mdb.Reader()

        ' Keeps only the header row before filling one row per occurrence in date order.
        FrmObj.TabEcheancier.Rows = 1

        FrmObj.TabEcheancier.BeginInit()
        Do While mdb.Reader_Next()
            ' The current row count is the index of the row being added: with Rows at 1, data goes
            ' to row 1 and Rows becomes 2.
            LngRow = FrmObj.TabEcheancier.Rows
            FrmObj.TabEcheancier.Rows = FrmObj.TabEcheancier.Rows + 1

            FrmObj.TabEcheancier(LngRow, FrmObj.Col_AboDet_ID) = mdb.Read("ABODet_ID")
            FrmObj.TabEcheancier(LngRow, FrmObj.Col_Date) = FormatDate(mdb.Read("ABODet_Date"))

            ' State text is "Non effectué" without a document, otherwise "Effectué : " and the
            ' invoice number; the save step compares against this exact text.
            If mdb.Read("ABODet_DOCUMENT_ID") = 0 Then
                FrmObj.TabEcheancier(LngRow, FrmObj.Col_Etat) = "Non effectué"
            Else
                If Tiers_Type = eABO_Tiers_Type.Client Then
                    FrmObj.TabEcheancier(LngRow, FrmObj.Col_Etat) = "Effectué : " & clsBLF.GetFact_Num(mdb.Read("ABODet_DOCUMENT_ID"))
                Else
                    FrmObj.TabEcheancier(LngRow, FrmObj.Col_Etat) = "Effectué : " & clsFRS_Fact.GetFRS_Fact_Num(mdb.Read("ABODet_DOCUMENT_ID"))
                End If
            End If
        Loop
        FrmObj.TabEcheancier.EndInit()

        mdb.Reader_Close()
        clsBLF = Nothing
        clsFRS_Fact = Nothing

        ' The connection is released before the dialog, and a new one is opened only on OK.
        mdb.Dispose()
        mdb = Nothing

        If FrmObj.ShowDialog() = DialogResult.OK Then
            mdb = New ClsDatabase
            Dim ABO_Libelle As String = FrmObj.txtAbo_LIbelle.TextSQL()
            Dim DOCUMENT_ID As String = FrmObj.cmdDOCUMENT_ID.Tag
            Dim Periode_Le As String = FrmObj.txtPeriode_Le.TextSQL
            Dim Periode_TousLes As String = FrmObj.txtPeriode_tousLes.TextSQL()
            Dim Periode_Pendant As String = FrmObj.txtPeriode_Pendant.TextSQL

            Dim Periode_Apartir As String = FrmObj.cldPeriode_Apartir.Value.Month & "/01/" & FrmObj.cldPeriode_Apartir.Value.Year
            Dim ABO_AvertirDernier As String = CStr(IIf(FrmObj.chkABO_AvertirDernier.Checked, "1", "0"))

            Dim ABODet_Date As String
            Dim ABODet_Document_ID As String = "0"

            Dim Row As Integer

            ' The label is quoted, the period values and tiers type go in unquoted, and the start
            ' date goes between # marks.
            mdb.SQL = "UPDATE ABO SET ABO_Libelle='" & ABO_Libelle & "', Tiers_Type=" & Tiers_Type & ",Document_ID="
            mdb.SQL &= DOCUMENT_ID & ", Periode_Le=" & Periode_Le & ", Periode_TousLes=" & Periode_TousLes & ", Periode_Pendant="
            mdb.SQL &= Periode_Pendant & ", Periode_Apartir=#" & Periode_Apartir & "#, ABO_AvertirDernier=" & ABO_AvertirDernier & " WHERE ABO_ID=" & ABO_ID
            mdb.Execute()

            'Suppression des échéances existante
            mdb.SQL = "DELETE * FROM ABODet WHERE ABO_ID=" & ABO_ID

            ' Each kept occurrence adds an exclusion, so only occurrences removed from the grid
            ' are deleted: keeping ids 12 and 15 gives WHERE ABO_ID=x AND ABODet_ID<>12 AND
            ' ABODet_ID<>15, and keeping none deletes them all.
            For Row = 1 To FrmObj.TabEcheancier.Rows - 1
                If FrmObj.TabEcheancier(Row, FrmObj.Col_AboDet_ID) <> "0" Then
                    mdb.SQL &= " AND ABODet_ID<>" & FrmObj.TabEcheancier(Row, FrmObj.Col_AboDet_ID)
                End If
            Next
            mdb.Execute()

            'Insertion des échéances
            For Row = 1 To FrmObj.TabEcheancier.Rows - 1
                ' New rows are inserted under the existing ABO_ID; existing rows change only their
                ' date and only while not yet generated, so done occurrences keep their date and
                ' document.
                If FrmObj.TabEcheancier(Row, FrmObj.Col_AboDet_ID) = "0" Then
                    'Nouvelle échéance
                    ABODet_Date = FormatDateSQL(FrmObj.TabEcheancier(Row, FrmObj.Col_Date))

                    mdb.SQL = "INSERT INTO ABODet (ABO_ID, ABODet_Date, ABODet_Document_ID) VALUES ("
                    mdb.SQL &= ABO_ID & ",#" & ABODet_Date & "#," & ABODet_Document_ID & ")"
                    mdb.Execute()
                ElseIf FrmObj.TabEcheancier(Row, FrmObj.Col_Etat) = "Non effectué" Then
                    'Si pas encore effectué, on modifie la date
                    ABODet_Date = FormatDateSQL(FrmObj.TabEcheancier(Row, FrmObj.Col_Date))
                    mdb.SQL = "UPDATE ABODet SET ABODet_Date=#" & ABODet_Date & "# WHERE ABODet_ID=" & FrmObj.TabEcheancier(Row, FrmObj.Col_AboDet_ID)
                    mdb.Execute()

                End If
            Next

            mdb.Dispose()
            mdb = Nothing
            ' True only after the user confirmed the dialog with OK; cancelling leaves the
            ' database unchanged.
            Rtn = True
        End If

        FrmObj.Dispose()
        FrmObj = Nothing

        Return Rtn
    End Function

End Class
