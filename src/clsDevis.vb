' Opens the quote editing form as a dialog and, only when the user confirms, reads its fields,
' works out the document number, optionally saves a new client, and writes one DEVIS header row
' and then its child rows in DEVIS_REF, DEVIS_DETAIL, DEVIS_PIED and DEVIS_TVA. The header must be
' inserted first, because the key returned by that insert is the foreign key in every child
' insert. If the quote is marked accepted, the net total is passed to clsRegl.InitReglement, and
' the new quote is then reloaded and shown through ChargeDevis and AfficheAction. The Print_
' fields hold page layout in millimetres and running print counters; Ajouter does not use them.
Partial Public Class clsDevis
	''' <summary>
	''' Declared WithEvents so that Handles clauses in this class can bind to the print document's
	''' events.
	''' </summary>
	Private WithEvents Printer As New Printing.PrintDocument
	Private WithEvents Apercu As New frmPrint_Apercu

	Private Print_TopMargin As Single = 10 ' Unit = mm
	Private Print_LeftMargin As Single = 10
	Private Print_RightMargin As Single = 10
	Private Print_BottomMargin As Single = 10
	''' <summary>
	''' Page size is in millimetres like the margins, so with the defaults 200 - 10 - 10 = 180 mm
	''' lies between the left and right margins.
	''' </summary>
	Private Print_PageWidth As Single = 200 'largeur A4
	Private Print_PageHeight As Single = 290  'Hauteur A4

	Private Print_Etape As Integer = 1 'etape d'impression de l'entête
	Private Print_Page As Integer = 1  'Numero de la page
	Private Print_iDetail As Integer = 0   'Ligne de détail en cours d'impression
	Private Print_Methode As ModImprimer.ePrint_Methode = ModImprimer.ePrint_Methode.Imprimante  'Medhode d'impressio du doc

	Private Print_MontantTTC_Inter As Decimal = 0 'Cumul intermédiaire pour mise en page
	Private Print_MontantHT_Inter As Decimal = 0  'Cumul intermédiaire pour la mise en page
	'-------------------------------------------------------------------------------------------------------------------------------
	Public DevisEnCours As sDevis
	'-------------------------------------------------------------------------------------------------------------------------------

	Public Function Ajouter() As Boolean
		' Stays False on Cancel; it becomes True only after every insert and the reload have run.
		Dim Retour As Boolean = False
		Dim frm As New frmDEVIS_Modifier
		'---------------------------------------------------------------------------------------

		frm.Init()
		frm.Text = "Créer un devis"
		frm.lblTitre.Text = "Créer un devis"
		frm.cmdAjouter.BringToFront()

		If frm.ShowDialog() = DialogResult.OK Then
			'------------------------------------------------------------------------
			Dim sDevis_ID As String

			Dim DEVIS_ID As String = ""

			Dim DEVIS_Num As String = frm.txtDEVIS_Num.Text
			Dim DEVIS_Date As String = FormatDateSQL(frm.cldDEVIS_Date.Value)

			' "0" selects Devis numbering and "1" selects Commande numbering when the number is
			' composed below.
			Dim DEVIS_Type As String = IIf(frm.OptTypeDevis.Checked, "0", "1")

			' A payment method must be selected, or casting a Nothing SelectedItem makes .ID fail.
			Dim DEVIS_mREGLEMENT_ID As String = CType(frm.cmbDEVIS_Regl.SelectedItem, ClsItem).ID
			' "-1" is stored when the default VAT option is chosen; otherwise the ID of the
			' selected rate is stored.
			Dim TVA_ID As String = If(frm.OptTVADefaut.Checked, "-1", CType(frm.cmbDEVIS_TVA.SelectedItem, ClsItem).ID)

			Dim DEVIS_Remarque As String = frm.txtDEVIS_Remarque.TextSQL

			Dim CLIENT_ID As String = frm.lblCLIENT_ID.Text
			Dim CLIENT_Nom As String = frm.txtDEVIS_Client_Nom.TextSQL
			Dim CLIENT_Adresse As String = frm.txtDEVIS_Client_Adresse.TextSQL
			' Label text does not go through TextSQL, so single quotes are doubled by hand here.
			Dim CLIENT_Num As String = Replace(frm.lblCLIENT_Num.Text, "'", "''")

			Dim Commentaire_Client As String = frm.txtDEVIS_Commentaire_Client.TextSQL
			Dim Commentaire_Perso As String = frm.txtDEVIS_Commentaire_Perso.TextSQL

			Dim Info_Legal As String = frm.txtDEVIS_Info_Legal.TextSQL
			' Stays "0" if none of the three agreement options below is checked.
			Dim ACCORD As String = "0"
			Dim ACCORD_Date As String = FormatDateSQL(frm.cldACCORD_Date.Value)

			Dim Dev_Libelle As String
			Dim cTotalTTCNet As Decimal = 0
			Dim Type_Projet As String

			' The combo's Tag holds the project type ID, and -1 stores an empty project type name.
			Dim lType_Projet_ID As Integer = frm.cmdPROJET_TYPE_ID.Tag

			Type_Projet = IIf(lType_Projet_ID = -1, "", Replace(frm.cmdPROJET_TYPE_ID.Text, "'", "''"))

			Dev_Libelle = frm.txtDEVIS_Libelle.TextSQL


			If frm.optACCORD_Accepte.Checked Then
				ACCORD = "1"
			ElseIf frm.optACCORD_Attente.Checked Then
				ACCORD = "0"
			ElseIf frm.optAccord_Refuse.Checked Then
				ACCORD = "2"
			End If

			' The typed number is recomposed from the document kind and the quote date before any
			' automatic numbering is applied.
			DEVIS_Num = FormatCompoLibelle(DEVIS_Num, IIf(DEVIS_Type = "0", CompoDocument.Devis, CompoDocument.Commande), frm.cldDEVIS_Date.Value)


			'-------------------------------------------------------------------------------------

			If frm.txtDEVIS_Num.ReadOnly Then
				Dim lSouche As Integer
				Dim sSouche As String

				lSouche = Souche_GetLast(eSouche.Devis) + 1
				Souche_Incremente(lSouche, eSouche.Devis)
				sSouche = CStr(lSouche).PadLeft(6, "0")

				DEVIS_Num = Replace(DEVIS_Num, "#NUMAUTO#", sSouche)

			End If


			' The quote number with doubled quotes, used as the DEVIS_Num text and as the value of
			' type-1 reference rows. It is not the database key.
			DEVIS_ID = Replace(DEVIS_Num, "'", "''")

			frm.Cursor = Cursors.WaitCursor
			'----------------------------------------------------
			Dim DB As New ClsDatabase


			If frm.chkCLIENT_Save.Checked Then
				' A client is created only when saving is requested and no existing client is
				' linked ("0"). Its ID and number are then read back from ClientEnCours.
				If CLIENT_ID = "0" Then
					Dim c As New ClsClient

					CLIENT_ID = CStr(c.Ajouter(frm.txtDEVIS_Client_Nom.Text, frm.txtDEVIS_Client_Adresse.Text, DEVIS_mREGLEMENT_ID, "1"))
					CLIENT_ID = c.ClientEnCours.Client_ID

					CLIENT_Num = Replace(c.ClientEnCours.Client_Num, "'", "''")

					c = Nothing
				End If
			End If

			' Date values are wrapped in # delimiters, numeric values are inlined bare, and text
			' values are single-quoted.
			DB.SQL = "INSERT INTO DEVIS " &
						"(DEVIS_Num, DEVIS_Date, DEVIS_Libelle, DEVIS_Type, DEVIS_mREGLEMENT_ID, TVA_ID, DEVIS_Remarque, " &
						 "CLIENT_ID, CLIENT_Nom, CLIENT_Adresse, CLIENT_Num, Commentaire_Client, Commentaire_Perso, Info_Legale, ACCORD, ACCORD_Date, PROJET_TYPE_ID, PROJET_TYPE_Nom) " &
						 "VALUES ('" & DEVIS_ID & "',#" & DEVIS_Date & "#,'" & Dev_Libelle & "'," & DEVIS_Type & "," & DEVIS_mREGLEMENT_ID &
						 "," & TVA_ID & ",'" & DEVIS_Remarque & "'," & CLIENT_ID & ",'" & CLIENT_Nom & "','" & CLIENT_Adresse & "','" & CLIENT_Num &
						 "','" & Commentaire_Client & "','" & Commentaire_Perso & "','" & Info_Legal & "'," & ACCORD & ",#" & ACCORD_Date & "#, " & lType_Projet_ID & ", '" & Type_Projet & "')"

			' The returned key, sDevis_ID, links every detail, reference, footer and VAT row
			' written below.
			sDevis_ID = DB.Insert("DEVIS_ID", "DEVIS")

			'-----------------------------------------------------------
			'						Données de détail

			With frm.TabReference
				.BeginInit()

				' Starts at row 1, so row 0 is never saved, and the row index becomes the stored
				' order.
				For i As Integer = 1 To frm.TabReference.Rows - 1
					Dim sDevis_REF_Ordre As String = CStr(i)
					Dim sDevis_REF_Type As String = CStr(frm.TabReference(i, frm.Col_Reference_Type))
					Dim sDevis_REF_Libelle As String = CStr(frm.TabReference(i, frm.Col_Reference_Libelle))

					' Cut to 50 characters before quotes are doubled, so the escaped text can be
					' longer than 50.
					If Len(sDevis_REF_Libelle) > 0 Then sDevis_REF_Libelle = Mid(sDevis_REF_Libelle, 1, 50)
					sDevis_REF_Libelle = Replace(sDevis_REF_Libelle, "'", "''")

					Dim sDevis_REF_Valeur As String

					' The string type is compared numerically. Type 1 rows store the quote number
					' instead of the grid value.
					If sDevis_REF_Type = 1 Then
						sDevis_REF_Valeur = DEVIS_ID
					Else
						sDevis_REF_Valeur = CStr(frm.TabReference(i, frm.Col_Reference_Valeur))
						If Len(sDevis_REF_Valeur) > 0 Then sDevis_REF_Valeur = Mid(sDevis_REF_Valeur, 1, 50)
						sDevis_REF_Valeur = Replace(sDevis_REF_Valeur, "'", "''")
					End If

					DB.SQL = "INSERT INTO DEVIS_REF (DEVIS_ID, DEVIS_REF_Ordre, DEVIS_REF_Type, DEVIS_REF_Libelle, DEVIS_REF_Valeur) " &
					"VALUES (" & sDevis_ID & "," & sDevis_REF_Ordre & "," & sDevis_REF_Type & ",'" & sDevis_REF_Libelle &
					"','" & sDevis_REF_Valeur & "')"

					DB.Execute()

				Next

				.EndInit()
			End With

			'								Détail corps du devis
			Dim TxTVA As clsTVA = New clsTVA
			For i As Integer = 1 To frm.TabCorp.Rows - 2
				Dim iDevis_detail_Type As String = CStr(frm.Lignes(i).Type)        'Article
				Dim idevis_detail_artid As String = frm.Lignes(i).ART_ID
				Dim sDevis_detail_artnum As String = Replace(frm.Lignes(i).ART_Num, "'", "''")
				Dim sDevis_detail_libelleArt As String = Replace(frm.Lignes(i).ART_Nom, "'", "''")
				Dim sQte As String = FormatNombreSQL(frm.Lignes(i).Qte)
				Dim sDevis_detail_unite As String = Replace(frm.Lignes(i).Unite, "'", "''")
				Dim sPU_HT As String = FormatNombreSQL(frm.Lignes(i).PUHT)
				Dim sPU_TTC As String = FormatNombreSQL(frm.Lignes(i).PUTTC)
				Dim sRemiseHT As String = FormatNombreSQL(frm.Lignes(i).RemiseHT)
				Dim sRemiseTTC As String = FormatNombreSQL(frm.Lignes(i).RemiseTTC)
				Dim sTxt_TVA As String = FormatNombreSQL(frm.Lignes(i).TxTVA)
				Dim sMontant_TVA As String = FormatNombreSQL(frm.Lignes(i).MontantTVA)
				Dim sMontant_HT As String = FormatNombreSQL(frm.Lignes(i).MontantHT)
				Dim sMontant_TTC As String = FormatNombreSQL(frm.Lignes(i).MontantTTC)
				Dim sColPerso As String = Replace(frm.Lignes(i).ColPerso, "'", "''")
				Dim sNumLigne As String = CStr((frm.Lignes(i).NumLigne))
				Dim sTxRemise As String = FormatNombreSQL(frm.Lignes(i).TxRemise)

				Dim sPoliceNom As String = Replace(frm.Lignes(i).Police.Name, "'", "''")
				' CInt rounds to even, so a size of 10.5 is stored as 10 and 11.5 as 12.
				Dim iPoliceTaille As String = CInt(frm.Lignes(i).Police.Size)
				Dim sPoliceBold As String = IIf(frm.Lignes(i).Police.Bold, "1", "0")
				Dim sPoliceItalic As String = IIf(frm.Lignes(i).Police.Italic, "1", "0")
				' The colour is converted to its stored form and inserted as quoted text.
				Dim sPoliceColor As String = GetDBFromColor(frm.Lignes(i).Police_Couleur)
				Dim sIsSousTotal As String = IIf(frm.Lignes(i).SousTotal, "1", "0")

				DB.SQL = "INSERT INTO DEVIS_DETAIL (DEVIS_ID, NumLigne, Type, ART_ID, ART_Reference, "
				DB.SQL &= "ART_Libelle, Qte, Unite_Libelle, PuHT, PuTTC, RemiseHT, RemiseTTC, TxTVA, "
				DB.SQL &= "MontantTVA, MontantHT, MontantTTC, ColPerso, TxRemise, Police_Nom, Police_Taille, "
				DB.SQL &= "Police_Bold, Police_Italic, Police_Color, IsSousTotal) VALUES (" & sDevis_ID & "," & sNumLigne
				DB.SQL &= "," & iDevis_detail_Type & "," & idevis_detail_artid & ",'" & sDevis_detail_artnum & "','" & sDevis_detail_libelleArt & "',"
				DB.SQL &= sQte & ",'" & sDevis_detail_unite & "'," & sPU_HT & "," & sPU_TTC & "," & sRemiseHT
				DB.SQL &= "," & sRemiseTTC & "," & sTxt_TVA & "," & sMontant_TVA & "," & sMontant_HT
				DB.SQL &= "," & sMontant_TTC & ",'" & sColPerso & "'," & sTxRemise & ",'" & sPoliceNom
				DB.SQL &= "'," & iPoliceTaille & "," & sPoliceBold & "," & sPoliceItalic & ",'"
				DB.SQL &= sPoliceColor & "'," & sIsSousTotal & ")"
				DB.Execute()

			Next

			'						Entete de pied ligne totaux HT

			' DEVIS_PIED (DEVIS_ID, DEVIS_PIED_Type, DEVIS_PIED_Libelle, DEVIS_PIED_Pourcentage, DEVIS_PIED_Montant)
			Dim TYPE_LIGNE As String
			Dim sLIBELLE As String
			Dim POURCENTAGE As String
			Dim MONTANT As String

			' Footer rows are written in a fixed order: gross HT, each HT adjustment, net HT, VAT,
			' gross TTC, each TTC adjustment, and net TTC. Each has a fixed type code.
			TYPE_LIGNE = "TOTALHTBRUT"
			sLIBELLE = "Total HT Brut"
			POURCENTAGE = "0"
			' Totals are taken from the displayed label text, not recomputed.
			MONTANT = FormatNombreSQL(frm.lblTot_HTBrut.Text)

			DB.SQL = "INSERT INTO DEVIS_PIED (DEVIS_ID, DEVIS_PIED_Type, DEVIS_PIED_Libelle, DEVIS_PIED_Pourcentage, "
			DB.SQL &= "DEVIS_PIED_Montant) VALUES (" & sDevis_ID & ",'" & TYPE_LIGNE & "','" & sLIBELLE & "'," & POURCENTAGE
			DB.SQL &= "," & MONTANT & ")"
			DB.Execute()

			' Detail HT

			For i As Integer = 1 To frm.TabHT.Rows - 1
				TYPE_LIGNE = "DETAILHT"

				sLIBELLE = CStr(frm.TabHT(i, 0))
				If Len(sLIBELLE) > 50 Then sLIBELLE = Mid(sLIBELLE, 1, 50)
				sLIBELLE = Replace(sLIBELLE, "'", "''")
				' Cells are turned into numbers by FaireNombre before being formatted for SQL.
				POURCENTAGE = FormatNombreSQL(FaireNombre(frm.TabHT(i, 1)))
				MONTANT = FormatNombreSQL(FaireNombre(frm.TabHT(i, 2)))

				DB.SQL = "INSERT INTO DEVIS_PIED (DEVIS_ID, DEVIS_PIED_Type, DEVIS_PIED_Libelle, DEVIS_PIED_Pourcentage, "
				DB.SQL &= "DEVIS_PIED_Montant) VALUES (" & sDevis_ID & ",'" & TYPE_LIGNE & "','" & sLIBELLE & "'," & POURCENTAGE
				DB.SQL &= "," & MONTANT & ")"
				DB.Execute()
			Next

			TYPE_LIGNE = "TOTALHTNET"
			sLIBELLE = "Total HT Net"
			POURCENTAGE = "0"
			MONTANT = FormatNombreSQL(frm.lblTot_HTnet.Text)

			DB.SQL = "INSERT INTO DEVIS_PIED (DEVIS_ID, DEVIS_PIED_Type, DEVIS_PIED_Libelle, DEVIS_PIED_Pourcentage, "
			DB.SQL &= "DEVIS_PIED_Montant) VALUES (" & sDevis_ID & ",'" & TYPE_LIGNE & "','" & sLIBELLE & "'," & POURCENTAGE
			DB.SQL &= "," & MONTANT & ")"
			DB.Execute()

			'							Ligne de TVA
			TYPE_LIGNE = "TOTALTVA"
			' Drops the last two characters of the VAT label, so the label must be at least two
			' characters long. For example, "TVA :" gives "Total TVA".
			sLIBELLE = "Total " & Mid(frm.lblTVA.Text, 1, Len(frm.lblTVA.Text) - 2)
			POURCENTAGE = "0"
			MONTANT = FormatNombreSQL(frm.lblTot_TVA.Text)

			DB.SQL = "INSERT INTO DEVIS_PIED (DEVIS_ID, DEVIS_PIED_Type, DEVIS_PIED_Libelle, DEVIS_PIED_Pourcentage, "
			DB.SQL &= "DEVIS_PIED_Montant) VALUES (" & sDevis_ID & ",'" & TYPE_LIGNE & "','" & sLIBELLE & "'," & POURCENTAGE
			DB.SQL &= "," & MONTANT & ")"
			DB.Execute()

			'									TOTAL TTC
			TYPE_LIGNE = "TOTALTTCBRUT"
			sLIBELLE = "Total TTC"
			POURCENTAGE = "0"
			MONTANT = FormatNombreSQL(frm.lblTot_TTCBrut.Text)

			DB.SQL = "INSERT INTO DEVIS_PIED (DEVIS_ID, DEVIS_PIED_Type, DEVIS_PIED_Libelle, DEVIS_PIED_Pourcentage, "
			DB.SQL &= "DEVIS_PIED_Montant) VALUES (" & sDevis_ID & ",'" & TYPE_LIGNE & "','" & sLIBELLE & "'," & POURCENTAGE
			DB.SQL &= "," & MONTANT & ")"
			DB.Execute()

			'								 DETAIL TTC
			For i As Integer = 1 To frm.TabTTC.Rows - 1
				TYPE_LIGNE = "DETAILTTC"

				sLIBELLE = CStr(frm.TabTTC(i, 0))
				If Len(sLIBELLE) > 50 Then sLIBELLE = Mid(sLIBELLE, 1, 50)
				sLIBELLE = Replace(sLIBELLE, "'", "''")
				POURCENTAGE = FormatNombreSQL(FaireNombre(frm.TabTTC(i, 1)))
				MONTANT = FormatNombreSQL(FaireNombre(frm.TabTTC(i, 2)))

				DB.SQL = "INSERT INTO DEVIS_PIED (DEVIS_ID, DEVIS_PIED_Type, DEVIS_PIED_Libelle, DEVIS_PIED_Pourcentage, "
				DB.SQL &= "DEVIS_PIED_Montant) VALUES (" & sDevis_ID & ",'" & TYPE_LIGNE & "','" & sLIBELLE & "'," & POURCENTAGE
				DB.SQL &= "," & MONTANT & ")"
				DB.Execute()

			Next

			TYPE_LIGNE = "TOTALTTCNET"
			sLIBELLE = "Net à payer"
			POURCENTAGE = "0"
			MONTANT = FormatNombreSQL(frm.lblTot_TTCNet.Text)
			' The same net total is kept as a Decimal for the settlement created below.
			cTotalTTCNet = FaireNombre(frm.lblTot_TTCNet.Text)

			DB.SQL = "INSERT INTO DEVIS_PIED (DEVIS_ID, DEVIS_PIED_Type, DEVIS_PIED_Libelle, DEVIS_PIED_Pourcentage, "
			DB.SQL &= "DEVIS_PIED_Montant) VALUES (" & sDevis_ID & ",'" & TYPE_LIGNE & "','" & sLIBELLE & "'," & POURCENTAGE
			DB.SQL &= "," & MONTANT & ")"
			DB.Execute()

			With frm.TabPIED_TVA
				.BeginInit()

				'							Detail TVA
				For i As Integer = 1 To frm.TabPIED_TVA.Rows - 1

					' Columns 0, 1 and 2 of each VAT row hold the base, the rate and the amount.
					Dim TVA_BASE As String = FormatNombreSQL(frm.TabPIED_TVA(i, 0))
					Dim TVA_TAUX As String = FormatNombreSQL(frm.TabPIED_TVA(i, 1))
					Dim TVA_Montant As String = FormatNombreSQL(frm.TabPIED_TVA(i, 2))

					DB.SQL = "INSERT INTO DEVIS_TVA (DEVIS_ID, DEVIS_TVA_Base, DEVIS_TVA_TxTVA, DEVIS_TVA_Montant) VALUES ("
					DB.SQL &= sDevis_ID & "," & TVA_BASE & "," & TVA_TAUX & "," & TVA_Montant & ")"
					DB.Execute()

				Next
				.EndInit()
			End With

			' TxTVA is only created and released here; nothing in this method uses it.
			TxTVA = Nothing

			DB.Dispose()
			DB = Nothing

			' The cursor is restored only after all database writes have finished.
			frm.Cursor = Cursors.Default
			'----------------------------------------------

			If frm.optACCORD_Accepte.Checked Then
				Dim sLibelleTransaction As String = ""

				sLibelleTransaction = "Devis " & DEVIS_Num & " - " & frm.txtDEVIS_Client_Nom.Text
				If CLIENT_Num <> "" Then
					' CLIENT_Num had its quotes doubled for SQL, so this undoes that for the
					' display label.
					sLibelleTransaction = sLibelleTransaction & " (" & Replace(CLIENT_Num, "''", "'") & ")"
				End If

				Dim c As New clsRegl
				c.InitReglement(sDevis_ID, clsRegl.eReglDet_Document_Type.CLT_Devis, frm.cldDEVIS_Date.Value, sLibelleTransaction, DEVIS_mREGLEMENT_ID, cTotalTTCNet,
								CLIENT_ID, clsRegl.eReglDet_Tiers_Type.Client)
				c = Nothing
			End If

			' Runs only after all rows and any settlement have been written, using the new key.
			Call ChargeDevis(sDevis_ID)
			Call AfficheAction(sDevis_ID)

			Retour = True
		End If

		' The form is disposed whether the dialog was confirmed or cancelled.
		frm.Dispose()
		frm = Nothing

		Return Retour
	End Function
End Class
