' Handles supplier invoices: each has a header row in FRS_FACT and lines per VAT rate in
' FRS_FACT_Det, and a matching payment record is kept through clsRegl. ChargeFRS_Fact fills the
' public FRS_Fact structure, and Modifier and SelectionnerFacture depend on it, so callers read
' the invoice from that field after those calls. Ajouter and Modifier share one form: they prefill
' it, show it modally, and on OK write the header, then the lines, then the payment. When
' clsRegl.IsEditable reports payments already made, Supprimer refuses and Modifier hides the
' editing controls. Dupliquer copies rows with INSERT ... SELECT statements.
Imports C1.Win.C1FlexGrid

Public Class clsFRS_Fact
    ''' <summary>
    ''' One VAT line as stored in FRS_FACT_Det: net base, rate and amount including tax.
    ''' ChargeFRS_Fact fills it, and Modifier puts each one into the grid row for its rate.
    ''' </summary>
    Public Structure sFRS_FACT_Det
        Public FRS_Fact_Det_ID As String
        Public BaseHT As Decimal
        Public txTVA As Decimal
        Public MontantTTC As Decimal
    End Structure
    ''' <summary>
    ''' In-memory copy of one FRS_FACT row; FRS_Fact_Det is a 1-based Visual Basic Collection of
    ''' boxed sFRS_FACT_Det values.
    ''' </summary>
    Public Structure sFRS_Fact
        Public FRS_Fact_ID As String
        Public FRS_ID As String
        Public FRS_Fact_Num As String
        Public FRS_Fact_Libelle As String
        Public FRS_Fact_Date As Date
        Public FRS_Fact_mREGLEMENT_ID As String
        Public FRS_Fact_Commentaire As String
        Public FRS_Fact_Montant As Decimal
        Public FRS_Fact_Det As Collection
    End Structure
    ''' <summary>
    ''' Current invoice, replaced as a whole by each ChargeFRS_Fact call; until a load happens it
    ''' holds default values.
    ''' </summary>
    Public FRS_Fact As sFRS_Fact
    Sub New()

    End Sub
    ''' <summary>
    ''' Loads the invoice at once, so FRS_Fact is filled when construction returns.
    ''' </summary>
    Sub New(FRS_Fact_ID As String)
        Call ChargeFRS_Fact(FRS_Fact_ID)
    End Sub
    ''' <summary>
    ''' Affiche la fenetre de gestion des factures des fournisseur. Si Frs_Id est différent de "-1" alors 
    ''' elle affiche uniquement les factures du fournisseur de Frs_Id. 
    ''' </summary>
    ''' <remarks></remarks>
    Sub AfficherFacture(Optional ByVal Frs_Id As String = "-1")
        Dim FrmFRS_Fact_Gestion As New frmFRS_Fact_Gestion
        Dim NewFrs As clsFrs

        ' "-1" means no supplier filter; otherwise the supplier button carries the ID in its Tag
        ' and shows "name (number)", both set before Init and FRS_Tab_Actualiser are called.
        If Frs_Id <> "-1" Then
            NewFrs = New clsFrs(Frs_Id)
            FrmFRS_Fact_Gestion.cmdFRS.Tag = Frs_Id
            FrmFRS_Fact_Gestion.cmdFRS.Text = "Du fournisseur " & NewFrs.FrsEnCours.Frs_Nom & " (" & NewFrs.FrsEnCours.Frs_Num & ")"
            NewFrs = Nothing
        End If

        FrmFRS_Fact_Gestion.Init()
        FrmFRS_Fact_Gestion.FRS_Tab_Actualiser()
        FrmFRS_Fact_Gestion.ShowDialog()
        ' ShowDialog does not dispose a form when it closes, so it is disposed here.
        FrmFRS_Fact_Gestion.Dispose()
        FrmFRS_Fact_Gestion = Nothing
    End Sub
    ''' <summary>
    ''' Permet d'afficher la fenetre d'ajout d'une facture fournisseur. Si on n'appelle pas la fonction avec 
    ''' l'ID du fournisseur, on peut le sélectionner depuis cette fenetre avec un bouton poussoir. Par rapport
    ''' au frs Id, on va charger automatiquement le réglement habituel. 
    ''' </summary>
    ''' <param name="Frs_Id">Id du fournisseur par défaut.</param>
    ''' <returns>True si l'ajout a été effectué, false sinon.</returns>
    ''' <remarks></remarks>
    Function Ajouter(Optional ByVal Frs_Id As String = "0") As Boolean
        Dim FrmFRS_Fact_Modifier As New frmFRS_Fact_Modifier
        Dim i As Integer
        ' Stays "-1" when no supplier is given, so Init then receives "-1" instead of a supplier's
        ' usual payment method ID.
        Dim IdRegl_Deft As String = "-1"
        Dim NewFrs As clsFrs
        Dim newdb As ClsDatabase
        Dim NewRegl As clsRegl
        Dim ID As String
        Dim FRS_FACT_Num As String
        Dim FRS_FACT_Libelle As String
        Dim FRS_FACT_Date As String
        Dim FRS_FACT_mREGL_ID As String
        Dim FRS_FACT_Commentaire As String
        Dim FRS_FACT_Montant As String
        Dim FRS_Fact_Montant_Nombre As Decimal
        Dim BaseHT As String
        Dim TxTVA As String
        Dim MontantTTC As String
        Dim Retour As Boolean = False

        FrmFRS_Fact_Modifier.Text = "Ajouter une facture fournisseur"
        FrmFRS_Fact_Modifier.lblTitre.Text = "Ajouter une facture"

        ' Here the no-supplier value is "0", not the "-1" used by AfficherFacture. A given
        ' supplier goes into the button Tag, which is read back on OK, and its mREGLEMENT_ID
        ' becomes the value passed to Init.
        If Frs_Id <> "0" Then
            NewFrs = New clsFrs(Frs_Id)
            FrmFRS_Fact_Modifier.cmdFRS_ID.Tag = Frs_Id
            FrmFRS_Fact_Modifier.cmdFRS_ID.Text = NewFrs.FrsEnCours.Frs_Nom & " (" & NewFrs.FrsEnCours.Frs_Num & ")"
            IdRegl_Deft = NewFrs.FrsEnCours.mREGLEMENT_ID
            NewFrs = Nothing
        End If

        FrmFRS_Fact_Modifier.Init(IdRegl_Deft)

        ' Nothing is written unless the dialog returns OK; otherwise Retour stays False.
        If FrmFRS_Fact_Modifier.ShowDialog = Windows.Forms.DialogResult.OK Then
            newdb = New ClsDatabase

            ID = "0"

            ' The supplier is read back from the Tag, not from the argument, so a supplier picked
            ' in the form is the one saved.
            Frs_Id = FrmFRS_Fact_Modifier.cmdFRS_ID.Tag
            FRS_FACT_Num = FrmFRS_Fact_Modifier.txtFRS_FACT_Num.TextSQL
            FRS_FACT_Libelle = FrmFRS_Fact_Modifier.txtFRS_FACT_Libelle.TextSQL
            FRS_FACT_Date = ModDate.FormatDateSQL(FrmFRS_Fact_Modifier.cldFRS_FACT_Date.Value)
            ' If the combo box has no selection, SelectedItem is Nothing and reading ID throws;
            ' the ID is later placed in the SQL without quotes.
            FRS_FACT_mREGL_ID = CType(FrmFRS_Fact_Modifier.cmbFRS_FACT_mREGL_ID.SelectedItem, ClsItem).ID
            FRS_FACT_Commentaire = FrmFRS_Fact_Modifier.txtFRS_FACT_Commentaire.TextSQL
            ' The total label is converted twice: FormatNombreSQL gives the text placed in the
            ' SQL, and FaireNombre gives the Decimal passed to the payment calls.
            FRS_FACT_Montant = ModNombre.FormatNombreSQL(FrmFRS_Fact_Modifier.lbltotal.Text)
            FRS_Fact_Montant_Nombre = ModNombre.FaireNombre(FrmFRS_Fact_Modifier.lbltotal.Text)

            ' Text fields are enclosed in single quotes and the date in # delimiters; the supplier
            ' ID, payment method ID and amount go in bare.
            newdb.SQL = "INSERT INTO FRS_FACT (FRS_ID, FRS_FACT_Num, FRS_FACT_Libelle, FRS_FACT_Date, "
            newdb.SQL &= "FRS_Fact_mREGLEMENT_ID, FRS_FACT_Commentaire, FRS_FACT_Montant) VALUES ("
            newdb.SQL &= Frs_Id & ",'" & FRS_FACT_Num & "','" & FRS_FACT_Libelle & "',#" & FRS_FACT_Date
            newdb.SQL &= "#," & FRS_FACT_mREGL_ID & ",'" & FRS_FACT_Commentaire & "'," & FRS_FACT_Montant & ")"

            ' Insert's result is taken as the new invoice key and used for the detail rows and for
            ' the payment record.
            ID = newdb.Insert("FRS_FACT_ID", "FRS_FACT")

            'Enregistrement des lignes sous tva
            For i = 1 To FrmFRS_Fact_Modifier.TabFRS_FACT_Det.Rows - 1
                ' The loop starts at row 1, skipping row 0. Columns 0, 1 and 2 hold base, rate and
                ' amount with tax, and a row whose amount with tax parses to 0 is not saved. With
                ' Rows = 4, rows 1, 2 and 3 are examined.
                If ModNombre.FaireNombre(FrmFRS_Fact_Modifier.TabFRS_FACT_Det(i, 2)) <> 0 Then
                    BaseHT = ModNombre.FormatNombreSQL(FrmFRS_Fact_Modifier.TabFRS_FACT_Det(i, 0))
                    TxTVA = ModNombre.FormatNombreSQL(FrmFRS_Fact_Modifier.TabFRS_FACT_Det(i, 1))
                    MontantTTC = ModNombre.FormatNombreSQL(FrmFRS_Fact_Modifier.TabFRS_FACT_Det(i, 2))
                    newdb.SQL = "INSERT INTO FRS_FACT_Det (FRS_FACT_ID, BaseHT, TxTVA, MontantTTC) VALUES ("
                    newdb.SQL &= ID & "," & BaseHT & "," & TxTVA & "," & MontantTTC & ")"
                    newdb.Execute()
                End If
            Next

            '**** Règlement *****
            NewRegl = New clsRegl
            ' When the box is checked, a payment already made is recorded with its own date, label
            ' and bank. Otherwise InitReglement sets up the expected payment from the invoice
            ' date, payment method and total. Both use the label "Facture <number> - <supplier
            ' button text>".
            If FrmFRS_Fact_Modifier.chkFACT_FRS_IsReglement.Checked Then
                'Ajout du réglement correspondant
                NewRegl.EnregistrerReglement(ID, clsRegl.eReglDet_Document_Type.FRS_Facture, FrmFRS_Fact_Modifier.cldFRS_FACT_Date.Value, FrmFRS_Fact_Modifier.cldREGL_Date.Value, FrmFRS_Fact_Modifier.txtREGL_Libelle.Text, "Facture " & FrmFRS_Fact_Modifier.txtFRS_FACT_Num.Text & " - " & FrmFRS_Fact_Modifier.cmdFRS_ID.Text, FRS_FACT_mREGL_ID, CType(FrmFRS_Fact_Modifier.CmbREGL_Banque_ID.SelectedItem, ClsItem).ID, FRS_Fact_Montant_Nombre, Frs_Id, clsRegl.eReglDet_Tiers_Type.Fournisseur)
            Else
                NewRegl.InitReglement(ID, clsRegl.eReglDet_Document_Type.FRS_Facture, FrmFRS_Fact_Modifier.cldFRS_FACT_Date.Value, "Facture " & FrmFRS_Fact_Modifier.txtFRS_FACT_Num.Text & " - " & FrmFRS_Fact_Modifier.cmdFRS_ID.Text, FRS_FACT_mREGL_ID, FRS_Fact_Montant_Nombre, Frs_Id, clsRegl.eReglDet_Tiers_Type.Fournisseur)
            End If
            NewRegl = Nothing

            newdb.Dispose()
            newdb = Nothing

            Retour = True
        End If

        ' Disposed on both the OK and cancel paths.
        FrmFRS_Fact_Modifier.Dispose()
        FrmFRS_Fact_Modifier = Nothing

        Ajouter = Retour

    End Function

    Sub ChargeFRS_Fact(FRS_Fact_ID As String)
        Dim newdb As New ClsDatabase
        Dim newDet As sFRS_FACT_Det

        ' A fresh structure and Collection mean nothing from an earlier load survives. If no
        ' header row matches, the header fields keep their defaults, but any matching detail rows
        ' are still added.
        FRS_Fact = New sFRS_Fact
        FRS_Fact.FRS_Fact_Det = New Collection

        ' The ID goes into the SQL without quotes, so it must be a numeric ID string.
        newdb.SQL = "SELECT * FROM FRS_Fact WHERE FRS_Fact_ID=" & FRS_Fact_ID
        newdb.Reader()
        ' Only the first matching header row is read.
        If newdb.Reader_Next Then
            FRS_Fact.FRS_Fact_Commentaire = newdb.Read("FRS_Fact_Commentaire")
            FRS_Fact.FRS_Fact_Date = newdb.Read("FRS_Fact_Date")
            FRS_Fact.FRS_Fact_ID = newdb.Read("FRS_Fact_ID")
            FRS_Fact.FRS_Fact_Libelle = newdb.Read("FRS_Fact_Libelle")
            FRS_Fact.FRS_Fact_Montant = newdb.Read("FRS_Fact_Montant")
            FRS_Fact.FRS_Fact_mREGLEMENT_ID = newdb.Read("FRS_Fact_mREGLEMENT_ID")
            FRS_Fact.FRS_Fact_Num = newdb.Read("FRS_Fact_Num")
            FRS_Fact.FRS_ID = newdb.Read("FRS_ID")
        End If
        ' The reader is closed before the same ClsDatabase is reused for the detail query.
        newdb.Reader_Close()

        newdb.SQL = "SELECT * FROM FRS_Fact_Det WHERE FRS_Fact_ID=" & FRS_Fact_ID
        newdb.Reader()
        Do While newdb.Reader_Next
            ' newDet is a structure, so Add stores a boxed copy, and reusing the variable on the
            ' next pass does not change lines already added.
            newDet.FRS_Fact_Det_ID = newdb.Read("FRS_Fact_Det_ID")
            newDet.MontantTTC = newdb.Read("MontantTTC")
            newDet.txTVA = newdb.Read("txTVA")
            newDet.BaseHT = newdb.Read("BaseHT")
            FRS_Fact.FRS_Fact_Det.Add(newDet)
        Loop
        newdb.Reader_Close()

        newdb.Dispose()
        newdb = Nothing
    End Sub
    ''' <summary>
    ''' Supprimer la facture de la base de donnée maui supprime aussi les réglements attachés. 
    ''' </summary>
    ''' <param name="FRS_FACT_ID">Identifiant de la facture à supprmier.</param>
    ''' <returns>True si bien supprimé, false sinon.</returns>
    ''' <remarks></remarks>
    Function Supprimer(FRS_FACT_ID As Integer) As Boolean
        Dim newdb As ClsDatabase
        Dim NewRegl As New clsRegl

        ' The deletion is refused, without asking for confirmation, when clsRegl reports the
        ' invoice is not editable.
        If Not NewRegl.IsEditable(FRS_FACT_ID, clsRegl.eReglDet_Document_Type.FRS_Facture) Then
            MsgBox("Vous ne pouvez pas supprimer cette facture car elle correspond à des règlements déja effectués !")
            NewRegl = Nothing
            Return False
        End If

        ' Only a Yes answer deletes; any other answer returns False with nothing changed.
        If MsgBox("Etes-vous sûr de vouloir supprimer cette facture fournisseur ?", MsgBoxStyle.YesNo) = vbYes Then

            ' Detail lines are removed before the invoice row they point to; the attached payments
            ' are removed after both, through clsRegl.
            newdb = New ClsDatabase

            'Supprimer les lignes dans FRS_Fact_Det
            newdb.SQL = "DELETE * FROM FRS_FACT_Det "
            newdb.SQL = newdb.SQL & "WHERE FRS_FACT_ID=" & FRS_FACT_ID
            newdb.Execute()

            'Supprimer la ligne dans FRS_Fact
            newdb.SQL = "DELETE * FROM FRS_FACT "
            newdb.SQL = newdb.SQL & "WHERE FRS_FACT_ID=" & FRS_FACT_ID
            newdb.Execute()

            ' EffacerReglement gets the same integer ID and document type that IsEditable checked.
            Call NewRegl.EffacerReglement(FRS_FACT_ID, clsRegl.eReglDet_Document_Type.FRS_Facture)

            newdb.Dispose()
            newdb = Nothing

            Return True

        Else

            NewRegl = Nothing
            Return False

        End If
    End Function
    ''' <summary>
    ''' Permet de modifier une facture. A partir de l'identifiant de la facture, on recherche les infos
    ''' dans la bdd à l'aide de la fonction ChargeFRS_Fact(FRS_Fact_ID) et on affiche les valeurs dans 
    ''' le formulaire. On enregistre ensuite en base de donnée la facture modifiée. 
    ''' </summary>
    ''' <param name="FRS_Fact_ID">Identifiant de la facture à modifier.</param>
    ''' <returns>True si la facture a été modifiée, false sinon.</returns>
    ''' <remarks></remarks>
    Function Modifier(FRS_Fact_ID As String) As Boolean
        'Si l'ID = 0, alors c'est un ajout donc on utilise la fonction adaptée
        If FRS_Fact_ID = "" Or FRS_Fact_ID = "0" Then
            Return False
        End If

        Dim newRegl As New clsRegl
        Dim Retour As Boolean = False
        Dim FrmFRS_Fact_Modifier As New frmFRS_Fact_Modifier
        Dim IdRegl_Deft As String = "-1"
        Dim newFrs As clsFrs
        Dim i As Integer
        Dim x As Integer
        Dim trouve As Boolean
        Dim NewFamille As clsFRS_Fact.sFRS_FACT_Det
        Dim newdb As ClsDatabase
        Dim Frs_Id As String
        Dim FRS_FACT_Num As String
        Dim FRS_FACT_Libelle As String
        Dim FRS_FACT_Date As String
        Dim FRS_FACT_mREGL_ID As String
        Dim FRS_FACT_Commentaire As String
        Dim FRS_FACT_Montant As String
        Dim FRS_Fact_Montant_Nombre As String
        Dim BaseHT As String
        Dim TxTVA As String
        Dim MontantTTC As String

        'Modifications autorisée uniquement si aucun réglement
        If Not newRegl.IsEditable(FRS_Fact_ID, clsRegl.eReglDet_Document_Type.FRS_Facture) Then
            ' A non-editable invoice is still shown, but with the modify and add buttons and the
            ' payment group hidden, and the comment group height set to 344.
            MsgBox("Vous ne pouvez pas modifier cette facture car elle correspond à des règlements déja effectués !")
            FrmFRS_Fact_Modifier.cmdModifier.Visible = False
            FrmFRS_Fact_Modifier.cmdAjouter.Visible = False
            FrmFRS_Fact_Modifier.grpReglement.Visible = False
            FrmFRS_Fact_Modifier.grpCommentaire.Height = 344
        End If

        FrmFRS_Fact_Modifier.Text = "Modifier une facture fournisseur"
        FrmFRS_Fact_Modifier.lblTitre.Text = "Modifier une facture"
        FrmFRS_Fact_Modifier.cmdModifier.BringToFront()
        ' Loading fills FRS_Fact. Its FRS_ID and payment method then set the supplier button and
        ' the Init argument, and Init runs before the text fields and grid are filled.
        Call ChargeFRS_Fact(FRS_Fact_ID)
        newFrs = New clsFrs(FRS_Fact.FRS_ID)
        FrmFRS_Fact_Modifier.cmdFRS_ID.Tag = FRS_Fact.FRS_ID
        FrmFRS_Fact_Modifier.cmdFRS_ID.Text = newFrs.FrsEnCours.Frs_Nom & " (" & newFrs.FrsEnCours.Frs_Num & ")"
        newFrs = Nothing

        FrmFRS_Fact_Modifier.Init(FRS_Fact.FRS_Fact_mREGLEMENT_ID)
        FrmFRS_Fact_Modifier.txtFRS_FACT_Commentaire.Text = FRS_Fact.FRS_Fact_Commentaire
        FrmFRS_Fact_Modifier.txtFRS_FACT_Num.Text = FRS_Fact.FRS_Fact_Num
        FrmFRS_Fact_Modifier.cldFRS_FACT_Date.Value = FRS_Fact.FRS_Fact_Date
        FrmFRS_Fact_Modifier.txtFRS_FACT_Libelle.Text = FRS_Fact.FRS_Fact_Libelle
        ' The stored total is shown formatted; on OK it is parsed back from this label.
        FrmFRS_Fact_Modifier.lbltotal.Text = ModNombre.FormatNombre(FRS_Fact.FRS_Fact_Montant)
        FrmFRS_Fact_Modifier.txtFRS_FACT_Libelle.Text = FRS_Fact.FRS_Fact_Libelle
        FrmFRS_Fact_Modifier.lblID.Text = FRS_Fact.FRS_Fact_ID

        'Chargement des lignes 
        For i = 1 To FRS_Fact.FRS_Fact_Det.Count
            ' Each stored line is merged into the grid by VAT rate. Grid rows are searched for one
            ' whose column 1 parses to the same rate; Exit For leaves x on that row, and its three
            ' cells are overwritten. Otherwise a row is added at index Rows. Example: with rows
            ' for 5.5 and 20 (Rows = 3), a 10 line goes to new row 3 and Rows becomes 4.
            NewFamille = CType(FRS_Fact.FRS_Fact_Det(i), clsFRS_Fact.sFRS_FACT_Det)

            'Vérification que la ligne a deja été enregistrée. Si oui, on lui ajoute la nouvelle valeur
            trouve = False
            For x = 1 To FrmFRS_Fact_Modifier.TabFRS_FACT_Det.Rows - 1
                If ModNombre.FaireNombre(FrmFRS_Fact_Modifier.TabFRS_FACT_Det(x, 1)) = NewFamille.txTVA Then
                    trouve = True
                    Exit For
                End If
            Next

            If Not trouve Then
                ' x is set to the old row count, which is the index of the row about to be added.
                x = FrmFRS_Fact_Modifier.TabFRS_FACT_Det.Rows
                FrmFRS_Fact_Modifier.TabFRS_FACT_Det.Rows += 1
            End If

            'On complete la ligne
            FrmFRS_Fact_Modifier.TabFRS_FACT_Det(x, 0) = ModNombre.FormatNombre(NewFamille.BaseHT)
            FrmFRS_Fact_Modifier.TabFRS_FACT_Det(x, 1) = ModNombre.FormatNombre(NewFamille.txTVA)
            FrmFRS_Fact_Modifier.TabFRS_FACT_Det(x, 2) = ModNombre.FormatNombre(NewFamille.MontantTTC)

        Next

        If FrmFRS_Fact_Modifier.ShowDialog = Windows.Forms.DialogResult.OK Then

            newdb = New ClsDatabase

            ' The values are gathered and converted the same way as in Ajouter.
            Frs_Id = FrmFRS_Fact_Modifier.cmdFRS_ID.Tag
            FRS_FACT_Num = FrmFRS_Fact_Modifier.txtFRS_FACT_Num.TextSQL
            FRS_FACT_Libelle = FrmFRS_Fact_Modifier.txtFRS_FACT_Libelle.TextSQL
            FRS_FACT_Date = ModDate.FormatDateSQL(FrmFRS_Fact_Modifier.cldFRS_FACT_Date.Value)
            FRS_FACT_mREGL_ID = CType(FrmFRS_Fact_Modifier.cmbFRS_FACT_mREGL_ID.SelectedItem, ClsItem).ID
            FRS_FACT_Commentaire = FrmFRS_Fact_Modifier.txtFRS_FACT_Commentaire.TextSQL
            FRS_FACT_Montant = ModNombre.FormatNombreSQL(FrmFRS_Fact_Modifier.lbltotal.Text)
            FRS_Fact_Montant_Nombre = ModNombre.FaireNombre(FrmFRS_Fact_Modifier.lbltotal.Text)

            ' The update is keyed by the FRS_Fact_ID argument, not by lblID.
            newdb.SQL = "UPDATE FRS_FACT SET FRS_ID=" & Frs_Id & ", FRS_FACT_Num='" & FRS_FACT_Num & "', "
            newdb.SQL &= "FRS_Fact_Libelle='" & FRS_FACT_Libelle & "', FRS_Fact_Date=#" & FRS_FACT_Date & "#, "
            newdb.SQL &= "FRS_FACT_mREGLEMENT_Id=" & FRS_FACT_mREGL_ID & ", FRS_FACT_Commentaire='" & FRS_FACT_Commentaire & "', "
            newdb.SQL &= "FRS_FACT_Montant=" & FRS_FACT_Montant & " WHERE FRS_Fact_Id=" & FRS_Fact_ID

            newdb.Execute()

            ' Detail lines are replaced, not updated: all existing rows for the invoice are
            ' deleted, then each grid row with a non-zero amount with tax is inserted again. Lines
            ' removed or set to zero in the form are therefore gone.
            newdb.SQL = "DELETE * FROM FRS_FACT_Det WHERE FRS_FACT_ID=" & FRS_Fact_ID
            newdb.Execute()

            'Enregistrement des lignes sous tva
            For i = 1 To FrmFRS_Fact_Modifier.TabFRS_FACT_Det.Rows - 1
                If ModNombre.FaireNombre(FrmFRS_Fact_Modifier.TabFRS_FACT_Det(i, 2)) <> 0 Then
                    BaseHT = ModNombre.FormatNombreSQL(FrmFRS_Fact_Modifier.TabFRS_FACT_Det(i, 0))
                    TxTVA = ModNombre.FormatNombreSQL(FrmFRS_Fact_Modifier.TabFRS_FACT_Det(i, 1))
                    MontantTTC = ModNombre.FormatNombreSQL(FrmFRS_Fact_Modifier.TabFRS_FACT_Det(i, 2))
                    newdb.SQL = "INSERT INTO FRS_FACT_Det (FRS_FACT_ID, BaseHT, TxTVA, MontantTTC) VALUES ("
                    newdb.SQL &= FRS_Fact_ID & "," & BaseHT & "," & TxTVA & "," & MontantTTC & ")"
                    newdb.Execute()
                End If
            Next

            '**** Règlement *****
            If FrmFRS_Fact_Modifier.chkFACT_FRS_IsReglement.Checked Then
                'Ajout du réglement correspondant
                newRegl.EnregistrerReglement(FRS_Fact_ID, clsRegl.eReglDet_Document_Type.FRS_Facture, FrmFRS_Fact_Modifier.cldFRS_FACT_Date.Value, FrmFRS_Fact_Modifier.cldREGL_Date.Value, FrmFRS_Fact_Modifier.txtREGL_Libelle.Text, "Facture " & FrmFRS_Fact_Modifier.txtFRS_FACT_Num.Text & " - " & FrmFRS_Fact_Modifier.cmdFRS_ID.Text, FRS_FACT_mREGL_ID, CType(FrmFRS_Fact_Modifier.CmbREGL_Banque_ID.SelectedItem, ClsItem).ID, FRS_Fact_Montant_Nombre, Frs_Id, clsRegl.eReglDet_Tiers_Type.Fournisseur)
            Else
                newRegl.InitReglement(FRS_Fact_ID, clsRegl.eReglDet_Document_Type.FRS_Facture, FrmFRS_Fact_Modifier.cldFRS_FACT_Date.Value, "Facture " & FrmFRS_Fact_Modifier.txtFRS_FACT_Num.Text & " - " & FrmFRS_Fact_Modifier.cmdFRS_ID.Text, FRS_FACT_mREGL_ID, FRS_Fact_Montant_Nombre, Frs_Id, clsRegl.eReglDet_Tiers_Type.Fournisseur)
            End If

            newdb.Dispose()
            newdb = Nothing

            Retour = True
        End If

        FrmFRS_Fact_Modifier.Dispose()
        FrmFRS_Fact_Modifier = Nothing

        newRegl = Nothing

        Modifier = Retour

    End Function

    ''' <summary>
    ''' Lets the user pick an invoice, passing Frs_ID ("0" by default) to the form's Init. On OK the
    ''' invoice is loaded into FRS_Fact; on cancel FRS_Fact is unchanged and False is returned.
    ''' </summary>
    Function SelectionnerFacture(Optional ByVal Frs_ID As String = "0") As Boolean
        Dim FrmFRS_Fact_Selectionner As New frmFRS_Fact_Selectionner
        Dim Retour As Boolean = False

        ' The wait cursor covers only Init and is reset before the dialog opens.
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        FrmFRS_Fact_Selectionner.Init(Frs_ID)

        Windows.Forms.Cursor.Current = Cursors.Default

        If FrmFRS_Fact_Selectionner.ShowDialog = DialogResult.OK Then
            ' The ID comes from the grid's current row, in the column given by Col_FRS_FACT_ID.
            Call ChargeFRS_Fact(FrmFRS_Fact_Selectionner.TabFRS_Fact(FrmFRS_Fact_Selectionner.TabFRS_Fact.Row, FrmFRS_Fact_Selectionner.Col_FRS_FACT_ID))
            Retour = True
        End If

        FrmFRS_Fact_Selectionner.Dispose()
        FrmFRS_Fact_Selectionner = Nothing

        SelectionnerFacture = Retour
    End Function
    ''' <summary>
    ''' Pour récupérer le numéro de facture d'une facture fournisseur à partir de son ID. 
    ''' </summary>
    ''' <param name="FRS_FACT_ID">Identifiant de la facture dont on veut le numéro.</param>
    ''' <returns>Chaine de caractère contenant le numéro de la facture. Retourne ""
    ''' si elle n'existe pas ou que l'ID n'est pas valide.</returns>
    ''' <remarks></remarks>
    Function GetFRS_Fact_Num(FRS_FACT_ID As String) As String
        Dim newdb As ClsDatabase
        Dim FRS_Fact_Num As String

        If FRS_FACT_ID = "" Or FRS_FACT_ID = "0" Then
            Return ""
        End If

        ' Stays empty when no row matches the ID.
        FRS_Fact_Num = ""

        newdb = New ClsDatabase

        newdb.SQL = "SELECT FRS_FACT_Num FROM FRS_FACT WHERE FRS_FACT_ID=" & FRS_FACT_ID
        newdb.Reader()
        If newdb.Reader_Next Then
            FRS_Fact_Num = newdb.Read("FRS_FACT_Num")
        End If
        newdb.Reader_Close()

        newdb.Dispose()
        newdb = Nothing

        GetFRS_Fact_Num = FRS_Fact_Num

    End Function
    ''' <summary>
    ''' Enregistre un copie de la facture ayant FRS_FACT_ID_Origine en facture de FACT_Num à la date FACT_Date.
    ''' </summary>
    ''' <param name="FRS_FACT_ID_Origine">ID de la facture à dupliquer.</param>
    ''' <param name="FACT_Num">Numéro de la facture dupliquée</param>
    ''' <param name="FACT_Date">Date de la facture dupliquée, dans le cas où ne ne duplique pas à la même date 
    ''' que la facture d'origine (passage à l'an N+1).</param>
    ''' <returns>FRS_FACT_ID de la nouvelle ligne dans la table FRS_FACT.</returns>
    ''' <remarks></remarks>
    Function Dupliquer(FRS_FACT_ID_Origine As String, FACT_Num As String, FACT_Date As Date) As String
        Dim Frs_Fact_ID_Copie As String
        Dim newdb As ClsDatabase
        Dim NewRegl As clsRegl
        Dim FTC_Num_esp As String
        Dim FTC_Date_SQL As String

        newdb = New ClsDatabase

        'Sécurité pour éviter les erreurs de syntaxe SQL. La variable FACT_Num n'est plus modifiée par la suite
        'pour qu'elle soit enregistrée dans la nouvelle facture dupliquée. 
        FTC_Num_esp = Replace(FACT_Num, "'", "''")

        'Formatage de la date au format SQL 
        FTC_Date_SQL = ModDate.FormatDateSQL(FACT_Date)

        ' One INSERT ... SELECT copies the source invoice's supplier, label, payment method,
        ' comment and amount, and puts in the new number and date as constants. If the source ID
        ' matches no row, no header is copied.
        newdb.SQL = "INSERT INTO FRS_FACT (FRS_ID, FRS_FACT_Num, FRS_FACT_Libelle, FRS_FACT_Date, "
        newdb.SQL &= "FRS_Fact_mREGLEMENT_ID, FRS_FACT_Commentaire, FRS_FACT_Montant) "
        newdb.SQL &= "SELECT FRS_ID, '" & FTC_Num_esp & "' AS FRS_FACT_Num, FRS_FACT_Libelle, #" & FTC_Date_SQL & "# AS FRS_FACT_Date, FRS_Fact_mREGLEMENT_ID, FRS_FACT_Commentaire, FRS_FACT_Montant "
        newdb.SQL &= "FROM FRS_FACT WHERE FRS_FACT_ID=" & FRS_FACT_ID_Origine

        ' Insert's result becomes the copy's ID, used by both the detail copy and the payment
        ' query.
        Frs_Fact_ID_Copie = newdb.Insert("FRS_FACT_ID", "FRS_FACT")

        ' The new ID is selected as a constant column, so each source line produces one line on
        ' the copy.
        newdb.SQL = "INSERT INTO FRS_FACT_Det (FRS_FACT_ID, BaseHT, TxTVA, MontantTTC) SELECT " & Frs_Fact_ID_Copie & " AS FRS_FACT_ID, "
        newdb.SQL &= "BaseHT, TxTVA, MontantTTC FROM FRS_FACT_Det WHERE "
        newdb.SQL &= "FRS_FACT_ID=" & FRS_FACT_ID_Origine

        newdb.Execute()


        '*** Enregistrement du réglement ******
        newdb.SQL = "SELECT FRS.FRS_ID, FRS_Nom, FRS_Num, FRS_Fact_mREGLEMENT_ID, FRS_Fact_Montant FROM FRS, FRS_FACT WHERE FRS.FRS_ID=FRS_FACT.FRS_ID AND FRS_FACT.FRS_FACT_ID=" & Frs_Fact_ID_Copie
        newdb.Reader()
        If newdb.Reader_Next Then
            NewRegl = New clsRegl
            ' The copy always gets an expected payment through InitReglement, dated FACT_Date,
            ' never a payment already made; all values are read before Reader_Close.
            NewRegl.InitReglement(Frs_Fact_ID_Copie, clsRegl.eReglDet_Document_Type.FRS_Facture, FACT_Date, "Facture " & FACT_Num & " - " & newdb.Read("FRS_Nom") & " (" & newdb.Read("FRS_Num") & ")", newdb.Read("FRS_Fact_mREGLEMENT_ID"), newdb.Read("FRS_Fact_Montant"), newdb.Read("Frs_Id"), clsRegl.eReglDet_Tiers_Type.Fournisseur)
            NewRegl = Nothing
        End If
        newdb.Reader_Close()

        newdb.Dispose()
        newdb = Nothing

        Dupliquer = Frs_Fact_ID_Copie
    End Function

End Class
