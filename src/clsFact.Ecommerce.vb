Partial Public Class clsFact

#Region "Importation"

    Public Sub Ecommerce_Synchroniser(ByVal URL_Xml As String, ByVal IsRetour As Boolean, ByVal Retour_URL As String, ByVal Fermer_Form_Auto As Boolean)

        Cursor.Current = Cursors.WaitCursor

        Dim frmEcom As New frmEcommerce_Synchroniser
        frmEcom.Show()

        Dim sXml As String = ""
        Dim IsErreur As Boolean = False

        'Cheminement :
        ' - Lecture du fichier XML
        ' - Vérification des données (structure du fichier)
        ' - Import dans la BD

        Dim dTmp As New ClsDatabase

        'Déclaration des variables
        'Objets XML
        Dim XmlDoc As System.Xml.XmlElement = Nothing
        Dim Xml2 As System.Xml.XmlElement

        Dim Factures As System.Xml.XmlNodeList
        Dim Facture As System.Xml.XmlElement
        Dim FactureEntete As System.Xml.XmlElement
        Dim FactEnteteClient As System.Xml.XmlElement
        Dim FactRef As System.Xml.XmlElement

        Dim FactActions As System.Xml.XmlElement
        Dim FactActionImpr As System.Xml.XmlElement
        Dim FactActionPDF As System.Xml.XmlElement
        Dim FactActionMail As System.Xml.XmlElement

        'Variables
        Dim i As Integer
        Dim j As Integer
        Dim Libelle As String
        Dim LibelleReq As String
        Dim xDate As Date
        Dim xDateReq As String

        'Données Facture
        Dim FACT_ID As Integer
        Dim FACT_Num As String
        Dim FACT_NumReq As String
        Dim FACT_Type As Integer
        Dim FACT_mREGLEMENT_ID As Integer
        Dim TVA_ID As Integer
        Dim FACT_Remarque As String
        Dim FACT_RemarqueReq As String
        Dim CLIENT_ID As Integer
        Dim CLIENT_Num As String
        Dim CLIENT_NumReq As String
        Dim CLIENT_Civilite As String
        Dim CLIENT_CiviliteReq As String
        Dim CLIENT_Nom As String
        Dim CLIENT_NomReq As String
        Dim CLIENT_Adresse As String
        Dim CLIENT_AdresseReq As String
        Dim CLIENT_CP As String
        Dim CLIENT_CPReq As String
        Dim CLIENT_Ville As String
        Dim CLIENT_VilleReq As String
        Dim CLIENT_Commentaire As String
        Dim CLIENT_CommentaireReq As String
        Dim CLIENT_eMail As String
        Dim CLIENT_eMailReq As String
        Dim CLIENT_Web As String
        Dim CLIENT_WebReq As String
        Dim CLIENT_Telephone As String
        Dim CLIENT_TelephoneReq As String
        Dim CLIENT_Fax As String
        Dim CLIENT_FaxReq As String
        Dim CLIENT_Type As Integer
        Dim CLIENT_Mode_Reglement_ID As Integer
        Dim CLIENT_TVA_Intra As String
        Dim CLIENT_TVA_IntraReq As String
        Dim Commentaire_Client As String
        Dim Commentaire_ClientReq As String
        Dim Commentaire_Perso As String
        Dim Commentaire_PersoReq As String
        Dim Info_Legale As String
        Dim Info_LegaleReq As String

        'données Ref Fact
        Dim FactReferences(-1) As sFact_Reference

        'données Corp Fact
        Dim Corps(-1) As frmFACT_Modifier.sTabCorp_Ligne

        'Déclaration des données par défaut
        Dim DEF_CLIENT_TYPE As Integer
        Dim DEF_FACT_LIBELLE As String
        Dim DEF_FACT_mREGLEMENT As Integer

        Dim i2 As Integer

        'Objets
        Dim arts As clsArt
        Dim StckVari() As clsArt.sART_Stock_Variation

        Dim Fact_TVA() As frmFACT_Modifier.sPied_TVA
        Dim IsExist As Boolean

        Dim tmpRegl As clsRegl

        '------------------------------------------------------------------------------------------
        'Récupération des données par défaut
        '------------------------------------------------------------------------------------------

        '------------------------------------------------------------------------------------------
        'Récupération du type de client par défaut
        '------------------------------------------------------------------------------------------

        'Message d'information à destination de l'utilisateur
        frmEcom.Rapporter("Lecture des données par défaut...", True)

        dTmp.SQL = "SELECT CLIENT_Type_ID "
        dTmp.SQL += "FROM CLIENT_Type "
        dTmp.SQL += "WHERE CLIENT_Type_Defaut=1"
        dTmp.Reader()

        If dTmp.Reader_Next = True Then
            DEF_CLIENT_TYPE = dTmp.Read("CLIENT_Type_ID")
        End If

        dTmp.Reader_Close()

        '------------------------------------------------------------------------------------------
        'Récupération du libellé de facture par défaut
        '------------------------------------------------------------------------------------------
        DEF_FACT_LIBELLE = GetConfigValeur("FACT_LIBELLE_DEFAUT")

        '------------------------------------------------------------------------------------------
        'Récupération du type de réglement par défaut
        '------------------------------------------------------------------------------------------

        dTmp.SQL = "SELECT mREGLEMENT_ID "
        dTmp.SQL += "FROM mREGLEMENT "
        dTmp.SQL += "WHERE mREGLEMENT_Defaut=1"
        dTmp.Reader()

        If dTmp.Reader_Next = True Then
            DEF_FACT_mREGLEMENT = dTmp.Read("mREGLEMENT_ID")
        End If

        dTmp.Reader_Close()

        '------------------------------------------------------------------------------------------
        'Récupération de la police par défaut
        '------------------------------------------------------------------------------------------
        Dim MP_DefFontName As String = Replace(GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME"), "'", "''")
        Dim MP_DefFontSize As String = CInt(GetConfigValeur("CONFIG_MP_DEFAUT_FONTSIZE"))
        Dim MP_DefFontColor As String = GetConfigValeur("CONFIG_MP_DEFAUT_FONTCOLOR")
        Dim MP_DefFontBold As String = GetConfigValeur("CONFIG_MP_DEFAUT_FONTBOLD")
        Dim MP_DefFontItalic As String = GetConfigValeur("CONFIG_MP_DEFAUT_FONTITALIC")

        '------------------------------------------------------------------------------------------
        'Récupération de la TVA
        '------------------------------------------------------------------------------------------
        Dim oTVA As clsTVA
        Dim ColTva As Collection
        oTVA = New clsTVA
        ColTva = oTVA.ChargeCollection
        oTVA = Nothing

        Dim CONF_TVA As String = GetConfigValeur("CONF_TAXE_TVA")

        Dim URL_RetourXml As String = ""
        Dim eCommerce_Commande_Num As String = ""

        '------------------------------------------------------------------------------------------
        'TELECHARGEMENT DU FICHIER XML
        '------------------------------------------------------------------------------------------

        'Message d'information à destination de l'utilisateur
        frmEcom.Rapporter("Initialisation du téléchargement du fichier XML...", True)

        'Définition de l'objet HTTP utilisé pour la récupération du fichier XML
        Dim HTTPReq As New System.Net.WebClient
        'Lancement du téléchargement du fichier XML

        'Message d'information à destination de l'utilisateur
        frmEcom.Rapporter("Téléchargement du fichier XML...", True)

        Try
            HTTPReq.Encoding = System.Text.Encoding.UTF8
            sXml = HTTPReq.DownloadString(URL_Xml)
        Catch ex As Exception

            IsErreur = True

            'Message d'information à destination de l'utilisateur
            frmEcom.Rapporter("Erreur lors du téléchargement du fichier XML : " & ex.Message, True)
            frmEcom.lblActionEnCours.ForeColor = Color.Red

            GoTo suite
        End Try

        If IsErreur = False Then

            If sXml = "" Then
                'Message d'information à destination de l'utilisateur
                frmEcom.Rapporter("Fichier vide...", True)
                GoTo suite
            End If

            '-----------------------------------------------------------------------------------
            'CHARGEMENT DE LA STRUCTURE XML EN MEMOIRE
            '-----------------------------------------------------------------------------------

            'Enregistrement du fichier XML dans un objet pouvant être lu
            Dim XmlData As New System.Xml.XmlDocument
            XmlData.XmlResolver = Nothing

            'Message d'information à destination de l'utilisateur
            frmEcom.Rapporter("Lecture du fichier XML...", True)
            Try
                XmlData.LoadXml(sXml)
            Catch ex As Exception
                IsErreur = True
                'Message d'information à destination de l'utilisateur
                frmEcom.Rapporter("Erreur lecture du fichier XML : " & ex.Message, True)
                frmEcom.lblActionEnCours.ForeColor = Color.Red
                frmEcom.Rapporter(vbCrLf & "Contenu du fichier XML : " & vbCrLf & sXml, False)
                GoTo suite
            End Try

            'RECUPERATION DU NOEUD RACINE
            For i = 0 To XmlData.ChildNodes.Count - 1
                Try
                    If XmlData.ChildNodes.Item(i).Name = "root" Then
                        XmlDoc = XmlData.ChildNodes(i)
                        Exit For
                    End If
                Catch ex As Exception
                    'Message d'information à destination de l'utilisateur
                    frmEcom.Rapporter("Erreur lecture de la racine du XML : " & ex.Message, True)
                    GoTo suite
                End Try
            Next

            If Not IsNothing(XmlDoc) Then

                'Vérification du garde fou : Email de licence
                If Not IsNothing(XmlDoc.Attributes.ItemOf("email")) Then
                    If ModMail.IsMail(XmlDoc.Attributes.ItemOf("email").Value) = True Then
                        'Vérification que l'email correspond à une licence e-commerce
                        If ModLicence.IsSerial_Ecommerce(XmlDoc.Attributes.ItemOf("email").Value) = False Then
                            IsErreur = True
                            'Message d'information à destination de l'utilisateur
                            frmEcom.Rapporter("Email de licence invalide ou expiré ou problème technique", False)
                            GoTo suite
                        End If
                    Else
                        IsErreur = True
                        'Message d'information à destination de l'utilisateur
                        frmEcom.Rapporter("Format de l'email de licence incorrect", False)
                        GoTo suite
                    End If
                Else
                    IsErreur = True
                    'Message d'information à destination de l'utilisateur
                    frmEcom.Rapporter("Aucun email de licence n'apparait dans le fichier", False)
                    GoTo suite
                End If

                'On commence le traitement des données
                '------------------------------------------------------------------------------------------
                'RECUPERATION DE TOUTES LES FACTURES
                '------------------------------------------------------------------------------------------

                'Vérification de l'existence du noeud 'factures'
                If IsNothing(XmlDoc.GetElementsByTagName("factures")(0)) = False Then

                    'Création de l'objet
                    Xml2 = XmlDoc.GetElementsByTagName("factures")(0)

                    'Vérification de l'existence du noeud facture
                    If IsNothing(Xml2.GetElementsByTagName("facture")) = False Then

                        'Sauvegarde de la liste des factures
                        Factures = Xml2.GetElementsByTagName("facture")

                        'Boucle sur toutes les factures
                        For i = 0 To Factures.Count - 1

                            'Récupération de la facture dans le tableau
                            Facture = Factures(i)

                            'Message d'information à destination de l'utilisateur
                            frmEcom.Rapporter("Parsage de la facture n°" & i + 1 & " du fichier", True)

                            '------------------------------------------------------------------------------------------
                            'RECUPERATION DU NUM DE LA COMMANDE
                            '------------------------------------------------------------------------------------------
                            eCommerce_Commande_Num = ""
                            If IsNothing(Facture.Attributes.ItemOf("commande")) = False Then
                                eCommerce_Commande_Num = Facture.Attributes.ItemOf("commande").Value
                                If eCommerce_Commande_Num = "" Then
                                    frmEcom.Rapporter("Pas de numéro de commande...", False)
                                Else
                                    frmEcom.Rapporter("Numero de commande : " & eCommerce_Commande_Num, False)
                                End If
                            Else
                                frmEcom.Rapporter("Pas de numéro de commande...", False)
                            End If


                            '------------------------------------------------------------------------------------------
                            'VERIFICATION DE LA PRESENCE DES DONNEES OBLIGATOIRES DANS LE FICHIER POUR LA FACTURE
                            '------------------------------------------------------------------------------------------

                            'Message d'information à destination de l'utilisateur
                            frmEcom.Rapporter("Vérification de la cohérence de la facture n°" & i + 1, False)

                            '------------------------------------------------------------------------------------------
                            'VERIFICATION DES DONNEES <entete>
                            '------------------------------------------------------------------------------------------

                            'Vérification présence du noeud <entete>
                            If IsNothing(Facture.GetElementsByTagName("entete")) = False Then

                                'Récupération du noeud <entete>
                                FactureEntete = Facture.GetElementsByTagName("entete")(0)

                                'Vérification que le facture entete existe
                                If IsNothing(FactureEntete) = False Then

                                    'Vérification présence du noeud <client>
                                    If IsNothing(FactureEntete.GetElementsByTagName("client")(0)) = False Then

                                        'Récupération du noeud <client>
                                        FactEnteteClient = Facture.GetElementsByTagName("client")(0)

                                        'Vérification présence du noeud <client>
                                        If IsNothing(FactureEntete.GetElementsByTagName("client")) = False Then

                                            'Récupération du noeud client
                                            FactEnteteClient = Facture.GetElementsByTagName("client")(0)

                                            'Vérification présence du noeud <client><nom>
                                            If IsNothing(FactEnteteClient.GetElementsByTagName("nom")) = False Then


                                                If Facture.GetElementsByTagName("nom")(0).InnerText = "" Then
                                                    IsErreur = True
                                                    'Message d'information à destination de l'utilisateur
                                                    frmEcom.Rapporter("Noeud <client><nom> vide", True)
                                                    GoTo suite
                                                End If
                                            Else
                                                IsErreur = True
                                                'Message d'information à destination de l'utilisateur
                                                frmEcom.Rapporter("Pas de noeud <client>", True)
                                                GoTo suite
                                            End If
                                        Else
                                            IsErreur = True
                                            'Message d'information à destination de l'utilisateur
                                            frmEcom.Rapporter("Pas de noeud <client>", True)
                                            GoTo suite
                                        End If
                                    Else
                                        IsErreur = True
                                        'Message d'information à destination de l'utilisateur
                                        frmEcom.Rapporter("Pas de noeud <client>", True)
                                        GoTo suite
                                    End If
                                Else
                                    IsErreur = True
                                    'Message d'information à destination de l'utilisateur
                                    frmEcom.Rapporter("Pas de noeud <entete>", True)
                                    GoTo suite
                                End If
                            Else
                                IsErreur = True
                                'Message d'information à destination de l'utilisateur
                                frmEcom.Rapporter("Pas de noeud <entete>", True)
                                GoTo suite
                            End If

                            '------------------------------------------------------------------------------------------
                            'Lecture des informations <entete>
                            '------------------------------------------------------------------------------------------
                            'Message d'information à destination de l'utilisateur
                            frmEcom.Rapporter("Lecture des données", False)

                            FACT_ID = 0
                            FACT_Num = GetXMLValeur(FactureEntete, "numero", 50)
                            FACT_NumReq = Replace(FACT_Num, "'", "''")

                            xDate = ModDate.FaireDate(GetXMLValeur(FactureEntete, "date", 10))
                            xDateReq = ModDate.FormatDateSQL(xDate)

                            Libelle = GetXMLValeur(FactureEntete, "type_libelle", 20)
                            LibelleReq = Replace(Libelle, "'", "''")
                            FACT_Type = Val(GetXMLValeur(FactureEntete, "type", 1))
                            FACT_mREGLEMENT_ID = Val(GetXMLValeur(FactureEntete, "reglement_web_code", 50))
                            TVA_ID = -1

                            FACT_Remarque = GetXMLValeur(FactureEntete, "remarque", 100)
                            FACT_RemarqueReq = Replace(FACT_Remarque, "'", "''")

                            Commentaire_Client = GetXML_CdataValeur(FactureEntete, "commentaire_client")
                            Commentaire_Perso = GetXML_CdataValeur(FactureEntete, "commentaire_perso")
                            Info_Legale = GetXML_CdataValeur(FactureEntete, "info_legale")
                            Commentaire_ClientReq = Replace(Commentaire_Client, "'", "''")
                            Commentaire_PersoReq = Replace(Commentaire_Perso, "'", "''")
                            Info_LegaleReq = Replace(Info_Legale, "'", "''")

                            '------------------------------------------------------------------------------------------
                            'Lecture des données client
                            '------------------------------------------------------------------------------------------
                            CLIENT_ID = 0
                            CLIENT_Num = GetXMLValeur(FactEnteteClient, "numero", 50)
                            CLIENT_Civilite = GetXMLValeur(FactEnteteClient, "civilite", 20)
                            CLIENT_Nom = GetXMLValeur(FactEnteteClient, "nom", 50)
                            CLIENT_Adresse = GetXMLValeur(FactEnteteClient, "adresse", 255)
                            CLIENT_CP = GetXMLValeur(FactEnteteClient, "cp", 50)
                            CLIENT_Ville = GetXMLValeur(FactEnteteClient, "ville", 50)
                            CLIENT_Commentaire = GetXML_CdataValeur(FactEnteteClient, "commentaire")
                            CLIENT_eMail = GetXMLValeur(FactEnteteClient, "email", 50)
                            CLIENT_Web = GetXMLValeur(FactEnteteClient, "site_internet", 50)
                            CLIENT_Telephone = GetXMLValeur(FactEnteteClient, "tel", 50)
                            CLIENT_Fax = GetXMLValeur(FactEnteteClient, "fax", 50)
                            CLIENT_Type = Val(GetXMLValeur(FactEnteteClient, "type_web_code", 50))
                            CLIENT_Mode_Reglement_ID = Val(GetXMLValeur(FactEnteteClient, "reglement_web_code", 50))
                            CLIENT_TVA_Intra = GetXMLValeur(FactEnteteClient, "tva_intracommunautaire", 50)

                            CLIENT_NumReq = Replace(CLIENT_Num, "'", "''")

                            CLIENT_CiviliteReq = Replace(CLIENT_Civilite, "'", "''")
                            CLIENT_NomReq = Replace(CLIENT_Nom, "'", "''")
                            CLIENT_AdresseReq = Replace(CLIENT_Adresse, "'", "''")
                            CLIENT_CPReq = Replace(CLIENT_CP, "'", "''")
                            CLIENT_VilleReq = Replace(CLIENT_Ville, "'", "''")
                            CLIENT_CommentaireReq = Replace(CLIENT_Commentaire, "'", "''")
                            CLIENT_eMailReq = Replace(CLIENT_eMail, "'", "''")
                            CLIENT_WebReq = Replace(CLIENT_Web, "'", "''")
                            CLIENT_TelephoneReq = Replace(CLIENT_Telephone, "'", "''")
                            CLIENT_FaxReq = Replace(CLIENT_Fax, "'", "''")
                            CLIENT_TVA_IntraReq = Replace(CLIENT_TVA_Intra, "'", "''")

                            '------------------------------------------------------------------------------------------
                            'Vérification Données par défaut
                            '------------------------------------------------------------------------------------------

                            '------------------------------------------------------------------------------------------
                            'Numéro de facture non renseigné, on génère le numéro automatiquement
                            '------------------------------------------------------------------------------------------

                            If FACT_Num = "" Then

                                FACT_Num = GetConfigValeur("CONFIG_COMPO_PREFIXE_FACT")
                                If GetConfigValeur("CONFIG_COMPO_NUMAUTO_FACT") = "1" Then
                                    FACT_Num = FACT_Num & "#NUMAUTO#"
                                End If
                                FACT_Num = FormatCompoLibelle(FACT_Num, CInt(IIf(FACT_Type = "0", CompoDocument.Facture, CompoDocument.Avoir)), xDate)
                                Dim Num As Integer = Souche_GetLast(eSouche.Fact) + 1
                                Souche_Incremente(Num, eSouche.Fact)
                                Dim NumAuto As String = CStr(Num).PadLeft(6, "0")
                                FACT_Num = Replace(FACT_Num, "#NUMAUTO#", NumAuto)

                                FACT_NumReq = Replace(FACT_Num, "'", "''")

                            End If

                            '------------------------------------------------------------------------------------------
                            'Libellé vide
                            '------------------------------------------------------------------------------------------
                            If Libelle = "" Then
                                Libelle = DEF_FACT_LIBELLE
                                LibelleReq = Replace(Libelle, "'", "''")
                            End If
                            '------------------------------------------------------------------------------------------
                            'Mode de règlement non renseigné, on attribut le mode par défaut automatiquement
                            '------------------------------------------------------------------------------------------
                            If FACT_mREGLEMENT_ID > 0 Then
                                dTmp.SQL = "SELECT mREGLEMENT_ID "
                                dTmp.SQL += "FROM mREGLEMENT "
                                dTmp.SQL += "WHERE mREGLEMENT_ID=" & FACT_mREGLEMENT_ID
                                dTmp.Reader()
                                If dTmp.Reader_Next = False Then
                                    frmEcom.Rapporter("Le mode de règlement de la facture n'existe pas, utilisation du type par défaut...", True)
                                    FACT_mREGLEMENT_ID = 0
                                End If
                                dTmp.Reader_Close()
                            Else
                                FACT_mREGLEMENT_ID = 0
                            End If

                            'Activation du réglement par défaut
                            If FACT_mREGLEMENT_ID = 0 Then
                                FACT_mREGLEMENT_ID = DEF_FACT_mREGLEMENT
                            End If

                            '------------------------------------------------------------------------------------------
                            'Mode de règlement client non renseigné, on attribut le mode par défaut automatiquement
                            '------------------------------------------------------------------------------------------
                            If CLIENT_Mode_Reglement_ID > 0 Then
                                dTmp.SQL = "SELECT mREGLEMENT_ID "
                                dTmp.SQL += "FROM mREGLEMENT "
                                dTmp.SQL += "WHERE mREGLEMENT_ID=" & CLIENT_Mode_Reglement_ID
                                dTmp.Reader()
                                If dTmp.Reader_Next = False Then
                                    frmEcom.Rapporter("Le mode de règlement du client n'existe pas, utilisation du type par défaut...", True)
                                    CLIENT_Mode_Reglement_ID = 0
                                End If
                                dTmp.Reader_Close()
                            Else
                                CLIENT_Mode_Reglement_ID = 0
                            End If

                            'Activation du réglement par défaut
                            If CLIENT_Mode_Reglement_ID = 0 Then
                                CLIENT_Mode_Reglement_ID = DEF_FACT_mREGLEMENT
                            End If

                            '------------------------------------------------------------------------------------------
                            'Type de client non renseigné, on attribut le type de client par défaut automatiquement
                            '------------------------------------------------------------------------------------------
                            If CLIENT_Type > 0 Then
                                dTmp.SQL = "SELECT CLIENT_Type_ID "
                                dTmp.SQL += "FROM CLIENT_Type "
                                dTmp.SQL += "WHERE CLIENT_Type_ID=" & CLIENT_Type
                                dTmp.Reader()
                                If dTmp.Reader_Next = False Then
                                    frmEcom.Rapporter("Le type de client n'existe pas, utilisation du type par défaut...", True)
                                    CLIENT_Type = 0
                                End If
                                dTmp.Reader_Close()
                            Else
                                CLIENT_Type = 0
                            End If

                            'Activation du type de client par défaut
                            If CLIENT_Type = 0 Then
                                CLIENT_Type = DEF_CLIENT_TYPE
                            End If

                            '------------------------------------------------------------------------------------------
                            'TRAITEMENT DES DONNEES DU CLIENT
                            '------------------------------------------------------------------------------------------
                            If CLIENT_Num = "" Then
                                CLIENT_Num = GetConfigValeur("CONFIG_COMPO_PREFIXE_CLT")
                                If GetConfigValeur("CONFIG_COMPO_NUMAUTO_CLIENT") = "1" Then
                                    CLIENT_Num = CLIENT_Num & "#NUMAUTO#"
                                End If
                                Dim Num As Integer = Souche_GetLast(eSouche.Client) + 1
                                Souche_Incremente(Num, eSouche.Client)
                                Dim NumAuto As String = CStr(Num).PadLeft(6, "0")
                                CLIENT_Num = Replace(CLIENT_Num, "#NUMAUTO#", NumAuto)

                                CLIENT_NumReq = Replace(CLIENT_Num, "'", "''")
                            End If

                            'Recherche si le client existe dans la BD
                            dTmp.SQL = "SELECT CLIENT_ID FROM CLIENT WHERE CLIENT_Actif=0 AND CLIENT_Num='" & CLIENT_NumReq & "'"
                            dTmp.Reader()
                            If dTmp.Reader_Next = True Then
                                CLIENT_ID = dTmp.Read("CLIENT_ID")
                            End If
                            dTmp.Reader_Close()

                            If CLIENT_ID = 0 Then
                                dTmp.SQL = "INSERT INTO CLIENT (CLIENT_Num, CLIENT_Nom, CLIENT_Adresse, CLIENT_CP, CLIENT_Ville, "
                                dTmp.SQL += "CLIENT_Commentaire, CLIENT_Commentaire_Afficher, CLIENT_Mail, CLIENT_Web, CLIENT_Tel, CLIENT_Fax, CLIENT_Type, "
                                dTmp.SQL += "CLIENT_Etat, CLIENT_Remise, mREGLEMENT_ID, CLIENT_Actif, CLIENT_TVAIntra, CLIENT_Civilite) VALUES ('"
                                dTmp.SQL += CLIENT_NumReq & "','" & CLIENT_NomReq & "','" & CLIENT_AdresseReq
                                dTmp.SQL += "','" & CLIENT_CPReq & "','" & CLIENT_VilleReq & "','" & CLIENT_CommentaireReq & "', 0, "
                                dTmp.SQL += "'" & CLIENT_eMailReq & "','" & CLIENT_WebReq & "','" & CLIENT_TelephoneReq
                                dTmp.SQL += "','" & CLIENT_FaxReq & "'," & CLIENT_Type & "," & 1
                                dTmp.SQL += "," & 0 & "," & CLIENT_Mode_Reglement_ID & "," & 0 & ","
                                dTmp.SQL += "'" & CLIENT_TVA_IntraReq & "','" & CLIENT_CiviliteReq & "')"
                                CLIENT_ID = dTmp.Insert("CLIENT_ID", "CLIENT")
                            Else
                                'Mise à jour des données du client
                                dTmp.SQL = "UPDATE CLIENT SET CLIENT_NUM='"
                                dTmp.SQL += CLIENT_NumReq & "', CLIENT_NOM='" & CLIENT_NomReq & "', CLIENT_ADRESSE='" & CLIENT_AdresseReq
                                dTmp.SQL += "', CLIENT_CP='" & CLIENT_CPReq & "', CLIENT_VILLE='" & CLIENT_VilleReq & "', CLIENT_COMMENTAIRE='" & CLIENT_CommentaireReq
                                dTmp.SQL += "', CLIENT_MAIL='" & CLIENT_eMailReq & "', CLIENT_WEB='" & CLIENT_WebReq & "', CLIENT_TEL='" & CLIENT_TelephoneReq
                                dTmp.SQL += "', CLIENT_FAX='" & CLIENT_FaxReq & "', CLIENT_TYPE=" & CLIENT_Type
                                dTmp.SQL += ", mREGLEMENT_ID=" & CLIENT_Mode_Reglement_ID & ", CLIENT_TVAIntra='" & CLIENT_TVA_IntraReq & "', "
                                dTmp.SQL += "Client_Civilite='" & CLIENT_CiviliteReq & "' "
                                dTmp.SQL += " WHERE CLIENT_ID=" & CLIENT_ID
                                dTmp.Execute()
                            End If

                            '------------------------------------------------------------------------------------------
                            'LECTURE DES REFERENCES
                            '------------------------------------------------------------------------------------------

                            'Message d'information à destination de l'utilisateur
                            frmEcom.Rapporter("Lecture des références", False)

                            'Reinitialisation des données de références
                            ReDim FactReferences(-1)

                            'Vérification de l'existence du noeud 'references'
                            If IsNothing(FactureEntete.GetElementsByTagName("references")) = False Then

                                'Création de l'objet Xml3 à partir du noeud references
                                Dim Xml3 As System.Xml.XmlElement
                                Xml3 = FactureEntete.GetElementsByTagName("references")(0)

                                'Vérification de l'existence du noeud references
                                If IsNothing(Xml3) = False Then

                                    'Vérification de l'existence du noeud reference
                                    If IsNothing(Xml3.GetElementsByTagName("reference")) = False Then

                                        'Récupération de la liste des références
                                        Dim FactReferencesListe As System.Xml.XmlNodeList

                                        FactReferencesListe = Xml3.GetElementsByTagName("reference")

                                        'Boucle sur toutes les références
                                        For j = 0 To FactReferencesListe.Count - 1

                                            FactRef = FactReferencesListe(j)

                                            If FactRef.HasChildNodes = True Then

                                                'Redimensionnement du tableau des références
                                                ReDim Preserve FactReferences(FactReferences.Length)

                                                'Récupération des données de la référence
                                                FactReferences(FactReferences.Length - 1).Fact_Ref_Libelle = GetXMLValeur(FactRef, "libelle", 50)
                                                FactReferences(FactReferences.Length - 1).Fact_Ref_Type = Val(GetXMLValeur(FactRef, "type", 1))
                                                FactReferences(FactReferences.Length - 1).Fact_Ref_Valeur = GetXMLValeur(FactRef, "valeur", 50)
                                                FactReferences(FactReferences.Length - 1).Fact_Ref_Ordre = Val(GetXMLValeur(FactRef, "ordre", 50))

                                                'Vérification de la cohérence de la balise type
                                                If FactReferences(FactReferences.Length - 1).Fact_Ref_Type > 9 Then FactReferences(FactReferences.Length - 1).Fact_Ref_Type = 4
                                                Select Case FactReferences(FactReferences.Length - 1).Fact_Ref_Type
                                                    Case 1
                                                        FactReferences(FactReferences.Length - 1).Fact_Ref_Valeur = FACT_Num
                                                    Case 2
                                                        FactReferences(FactReferences.Length - 1).Fact_Ref_Valeur = FormatDate(xDate)
                                                    Case 3
                                                        FactReferences(FactReferences.Length - 1).Fact_Ref_Valeur = CLIENT_Num
                                                    Case 5
                                                        FactReferences(FactReferences.Length - 1).Fact_Ref_Valeur = CLIENT_TVA_Intra
                                                    Case 8
                                                        FactReferences(FactReferences.Length - 1).Fact_Ref_Valeur = FormatAnnee(xDate)
                                                    Case 6
                                                        FactReferences(FactReferences.Length - 1).Fact_Ref_Valeur = FormatMois(xDate)
                                                    Case 7
                                                        FactReferences(FactReferences.Length - 1).Fact_Ref_Valeur = FormatTrimestre(xDate)
                                                    Case 9
                                                        FactReferences(FactReferences.Length - 1).Fact_Ref_Valeur = FormatSemestreLong(xDate)
                                                End Select
                                            Else
                                                'Message d'information à destination de l'utilisateur
                                                frmEcom.Rapporter("Noeud <reference> vide", False)
                                                'Si problème de contenu sur un noeud reference on passe au suivant sans traitement
                                            End If
                                        Next
                                    Else
                                        'Message d'information à destination de l'utilisateur
                                        frmEcom.Rapporter("Pas de noeud <reference>", False)
                                    End If
                                Else
                                    'Message d'information à destination de l'utilisateur
                                    frmEcom.Rapporter("Pas de noeud <references>", False)
                                End If
                            Else
                                'Message d'information à destination de l'utilisateur
                                frmEcom.Rapporter("Pas de noeud <references>", False)
                            End If

                            '------------------------------------------------------------------------------------------
                            'LECTURE DU CORP DE LA FACTURE
                            '------------------------------------------------------------------------------------------
                            'Message d'information à destination de l'utilisateur
                            frmEcom.Rapporter("Lecture du corp de la facture", False)


                            'Reinitialisation des données de corp de la facture
                            ReDim Corps(-1)

                            'Vérification de l'existence du noeud 'corp'
                            If IsNothing(Facture.GetElementsByTagName("corp")) = False Then

                                'Création de l'objet Xml2 à partir du noeud corp
                                Xml2 = Facture.GetElementsByTagName("corp")(0)

                                'Vérification de l'existence du noeud 'corp'
                                If IsNothing(Xml2) = False Then

                                    Dim FactureLigneCorps As System.Xml.XmlNodeList
                                    Dim FactureLigneCorp As System.Xml.XmlElement

                                    FactureLigneCorps = Xml2.GetElementsByTagName("ligne")
                                    'Boucle sur toutes les lignes de produits
                                    For j = 0 To FactureLigneCorps.Count - 1
                                        FactureLigneCorp = FactureLigneCorps(j)
                                        If IsNothing(FactureLigneCorp) = False Then
                                            'Redimensionnement du tableau des lignes de produits pour ajouter une ligne à la lecture
                                            ReDim Preserve Corps(Corps.Length)

                                            'Création de l'identifiant de l'article à null
                                            Corps(Corps.Length - 1).ART_ID = 0

                                            'Récupération de la désignation de la ligne de produit
                                            Corps(Corps.Length - 1).ART_Nom = GetXMLValeur(FactureLigneCorp, "designation", 255)

                                            'Récupération de la référence de la ligne de produit
                                            Corps(Corps.Length - 1).ART_Num = GetXMLValeur(FactureLigneCorp, "reference", 50)

                                            'Récupération de la valeur de la colonne personalisée
                                            Corps(Corps.Length - 1).ColPerso = Mid(GetXML_CdataValeur(FactureLigneCorp, "colonne_personalisee"), 1, 255)

                                            'Récupération du montant de la ligne de produit (HT)
                                            Corps(Corps.Length - 1).MontantHT = FaireNombre(GetXMLValeur(FactureLigneCorp, "montant_ht", 50))

                                            'Récupération du montant de la ligne de produit (TTC)
                                            Corps(Corps.Length - 1).MontantTTC = FaireNombre(GetXMLValeur(FactureLigneCorp, "montant_ttc", 50))

                                            'Récupération du montant de la ligne de produit (TVA)
                                            Corps(Corps.Length - 1).MontantTVA = FaireNombre(GetXMLValeur(FactureLigneCorp, "montant_tva", 50))

                                            'Récupération du numero de ligne de la ligne de produit
                                            Corps(Corps.Length - 1).NumLigne = Val(GetXMLValeur(FactureLigneCorp, "numero_ligne", 50))

                                            'Création de l'objet police de style à null
                                            Corps(Corps.Length - 1).Police = Nothing

                                            'Création d'une couleur à null
                                            Corps(Corps.Length - 1).Police_Couleur = Nothing

                                            'Récupération du prix unitaire hors taxes de la ligne de produit
                                            Corps(Corps.Length - 1).PUHT = FaireNombre(GetXMLValeur(FactureLigneCorp, "pu_ht", 50))

                                            'Récupération du prix unitaire TTC de la ligne de produit
                                            Corps(Corps.Length - 1).PUTTC = FaireNombre(GetXMLValeur(FactureLigneCorp, "pu_ttc", 50))

                                            'Récupération de la quantité de la ligne de produit
                                            Corps(Corps.Length - 1).Qte = FaireNombre(GetXMLValeur(FactureLigneCorp, "qte", 50))

                                            'Récupération du montant de la remise hors taxes de la ligne de produit
                                            Corps(Corps.Length - 1).RemiseHT = FaireNombre(GetXMLValeur(FactureLigneCorp, "remise_ht", 50))

                                            'Récupération du montant de la remise TTC de la ligne de produit
                                            Corps(Corps.Length - 1).RemiseTTC = FaireNombre(GetXMLValeur(FactureLigneCorp, "remise_ttc", 50))

                                            'Défini la ligne comme n'étant pas un sous-total
                                            Corps(Corps.Length - 1).SousTotal = False

                                            'Récupération du taux de remise de la ligne de produit
                                            Corps(Corps.Length - 1).TxRemise = FaireNombre(GetXMLValeur(FactureLigneCorp, "remise_taux", 50))

                                            'Récupération du pourcentage de TVA de la ligne de produit
                                            Corps(Corps.Length - 1).TxTVA = FaireNombre(GetXMLValeur(FactureLigneCorp, "taux_tva", 50))

                                            'Création de la ligne de produit comme étant de type texte par défaut
                                            Corps(Corps.Length - 1).Type = frmFACT_Modifier.eFact_TypeLigne.Texte

                                            'Récupération de l'unité de la ligne de produit
                                            Corps(Corps.Length - 1).Unite = GetXMLValeur(FactureLigneCorp, "unite", 50)

                                            'Vérification du numéro de la ligne de produit pour voir si c'est un article dans la BD ou saisi manuellement
                                            If Corps(Corps.Length - 1).ART_Num = "" Then

                                                Corps(Corps.Length - 1).Type = frmFACT_Modifier.eFact_TypeLigne.Texte

                                            Else
                                                'Vérification si l'article existe dans la BD donc valide
                                                dTmp.SQL = "SELECT ART_ID "
                                                dTmp.SQL += "FROM ART "
                                                dTmp.SQL += "WHERE ART_Reference='" & Replace(Corps(Corps.Length - 1).ART_Num, "'", "''") & "' "
                                                dTmp.SQL += "AND ART_Actif=0"
                                                dTmp.Reader()
                                                If dTmp.Reader_Next = True Then
                                                    Corps(Corps.Length - 1).ART_ID = dTmp.Read("ART_ID")
                                                    Corps(Corps.Length - 1).Type = frmFACT_Modifier.eFact_TypeLigne.Article
                                                Else
                                                    Corps(Corps.Length - 1).Type = frmFACT_Modifier.eFact_TypeLigne.Texte
                                                End If
                                                dTmp.Reader_Close()

                                            End If

                                        Else
                                            'Message d'information à destination de l'utilisateur
                                            frmEcom.Rapporter("Pas de noeud <ligne>", False)
                                        End If

                                    Next

                                    If FactureLigneCorps.Count = 0 Then
                                        'Message d'information à destination de l'utilisateur
                                        frmEcom.Rapporter("Pas de noeud <ligne>", False)
                                    End If
                                Else
                                    'Message d'information à destination de l'utilisateur
                                    frmEcom.Rapporter("Pas de noeud <corp>", False)
                                End If
                            Else
                                'Message d'information à destination de l'utilisateur
                                frmEcom.Rapporter("Pas de noeud <corp>", False)
                            End If

                            'Note : La colonne PROJET_TYPE_ID est mise à la valeur de -1 car c'est une colonne non renseignable dans la facturation, sert pour gérer la facturation
                            'en fonction des projets

                            'On met les infos client dans la facture
                            dTmp.SQL = "INSERT INTO FACT (FACT_Num, FACT_Date, FACT_Libelle, FACT_Type, FACT_mREGLEMENT_ID, TVA_ID, FACT_Remarque, "
                            dTmp.SQL += "CLIENT_ID, CLIENT_Nom, CLIENT_Adresse, CLIENT_Num, Commentaire_Client, Commentaire_Perso, Info_Legale, PROJET_TYPE_ID, PROJET_TYPE_Nom) "
                            dTmp.SQL += "VALUES ('" & FACT_NumReq & "',#" & xDateReq & "#,'" & LibelleReq & "'," & FACT_Type & "," & FACT_mREGLEMENT_ID
                            dTmp.SQL += "," & TVA_ID & ",'" & FACT_RemarqueReq & "'," & CLIENT_ID & ",'" & CLIENT_NomReq & "','" & CLIENT_AdresseReq & vbCrLf & CLIENT_CPReq & " " & CLIENT_VilleReq
                            dTmp.SQL += "','" & CLIENT_NumReq & "','" & Commentaire_ClientReq & "','" & Commentaire_PersoReq & "','" & Info_LegaleReq & "', " & CStr(-1) & ", '')"
                            FACT_ID = dTmp.Insert("FACT_ID", "FACT")

                            'Insertion des références

                            For j = 0 To FactReferences.Length - 1
                                dTmp.SQL = "INSERT INTO FACT_REF (FACT_ID, FACT_REF_Ordre, FACT_REF_Type, FACT_REF_Libelle, FACT_REF_Valeur) "
                                dTmp.SQL += "VALUES (" & FACT_ID & "," & FactReferences(j).Fact_Ref_Ordre & "," & FactReferences(j).Fact_Ref_Type & ",'" & Replace(FactReferences(j).Fact_Ref_Libelle, "'", "''")
                                dTmp.SQL += "','" & Replace(FactReferences(j).Fact_Ref_Valeur, "'", "''") & "')"
                                dTmp.Execute()
                            Next

                            'Déclaration d'un tableau de modification des stocks
                            ReDim StckVari(-1)
                            Dim xCpt_StckVari As Integer = 0


                            Dim ArtFindInJs As Boolean = False
                            'Ajout des articles dans base corp de facture et Mise à jour du stock
                            For j = 0 To Corps.Length - 1

                                'INSERTION LIGNE DE CORP DE FACTURE
                                dTmp.SQL = "INSERT INTO FACT_DETAIL (FACT_ID, NumLigne, Type, ART_ID, ART_Reference, "
                                dTmp.SQL += "ART_Libelle, Qte, Unite_Libelle, PuHT, PuTTC, RemiseHT, RemiseTTC, TxTVA, "
                                dTmp.SQL += "MontantTVA, MontantHT, MontantTTC, ColPerso, TxRemise, Police_Nom, Police_Taille, "
                                dTmp.SQL += "Police_Bold, Police_Italic, Police_Color, IsSousTotal) VALUES (" & FACT_ID & "," & Corps(j).NumLigne
                                dTmp.SQL += "," & CInt(Corps(j).Type) & "," & Corps(j).ART_ID & ",'" & Replace(Corps(j).ART_Num, "'", "''") & "','" & Replace(Corps(j).ART_Nom, "'", "''") & "',"
                                dTmp.SQL += FormatNombreSQL(Corps(j).Qte) & ",'" & Replace(Corps(j).Unite, "'", "''") & "'," & FormatNombreSQL(Corps(j).PUHT) & "," & FormatNombreSQL(Corps(j).PUTTC) & "," & FormatNombreSQL(Corps(j).RemiseHT)
                                dTmp.SQL += "," & FormatNombreSQL(Corps(j).RemiseTTC) & "," & FormatNombreSQL(Corps(j).TxTVA) & "," & FormatNombreSQL(Corps(j).MontantTVA) & "," & FormatNombreSQL(Corps(j).MontantHT)
                                dTmp.SQL += "," & FormatNombreSQL(Corps(j).MontantTTC) & ",'" & Replace(Corps(j).ColPerso, "'", "''") & "'," & FormatNombreSQL(Corps(j).TxRemise) & ",'" & MP_DefFontName
                                dTmp.SQL += "'," & MP_DefFontSize & "," & MP_DefFontBold & "," & MP_DefFontItalic & ",'"
                                dTmp.SQL += MP_DefFontColor & "'," & 0 & ")"
                                dTmp.Execute()

                                'Vérification si c'est un article pour l'insérer dans le tableau de variation de stock
                                If Not Corps(j).ART_ID = 0 Then

                                    'Ajout du nouvel article dans le tableau
                                    ArtFindInJs = False
                                    For xCpt_StckVari = 0 To StckVari.Length - 1

                                        If Corps(j).ART_ID = StckVari(xCpt_StckVari).ART_ID Then

                                            StckVari(xCpt_StckVari).Qte_Final += Corps(j).Qte
                                            ArtFindInJs = True

                                        End If

                                    Next xCpt_StckVari

                                    If ArtFindInJs = False Then

                                        ReDim Preserve StckVari(StckVari.Length)

                                        StckVari(StckVari.Length - 1).ART_ID = CStr(Corps(j).ART_ID)
                                        StckVari(StckVari.Length - 1).Qte_Initiale = CDec(0)
                                        StckVari(StckVari.Length - 1).Qte_Final += Corps(j).Qte

                                    End If

                                End If

                            Next

                            'Utilisation de la fonction de mise à jour du stock
                            arts = New clsArt()
                            arts.STOCK_Ajuster(StckVari, False)
                            arts = Nothing


                            '------------------------------------------------------------------------------------------
                            'INSERTION DES TOTAUX
                            '------------------------------------------------------------------------------------------
                            Dim FACT_TotalHT As Decimal = CDec(0)
                            Dim FACT_TotalTTC As Decimal = CDec(0)

                            'Boucle sur le corps de la facture
                            For j = 0 To Corps.Length - 1
                                FACT_TotalHT += Corps(j).MontantHT
                            Next

                            'Création des objets de base pour la gestion du total HT brut
                            Dim Pied_Type As String = "TOTALHTBRUT"
                            Dim Pied_Libelle As String = "Total HT Brut"
                            Dim Pied_Pourcentage As String = "0"
                            Dim Pied_Montant As String = FormatNombreSQL(FACT_TotalHT)

                            'Insertion du total HT brut en base de données
                            dTmp.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                            dTmp.SQL += "FACT_PIED_Montant) VALUES (" & FACT_ID & ",'" & Pied_Type & "','" & Pied_Libelle & "'," & Pied_Pourcentage
                            dTmp.SQL += "," & Pied_Montant & ")"
                            dTmp.Execute()

                            'Création des objets de base pour la gestion du pied détail HT
                            Pied_Type = "DETAILHT"
                            Pied_Libelle = "Remise"
                            Pied_Pourcentage = FormatNombreSQL(CDec(0))
                            Pied_Montant = FormatNombreSQL(CDec(0))

                            'Insertion du pied détail de remise HT en base de données
                            dTmp.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                            dTmp.SQL += "FACT_PIED_Montant) VALUES (" & FACT_ID & ",'" & Pied_Type & "','" & Pied_Libelle & "'," & Pied_Pourcentage
                            dTmp.SQL += "," & Pied_Montant & ")"
                            dTmp.Execute()

                            'Création des objets de base pour la gestion du total HT net
                            Pied_Type = "TOTALHTNET"
                            Pied_Libelle = "Total HT Net"
                            Pied_Pourcentage = "0"
                            Pied_Montant = FormatNombreSQL(FACT_TotalHT)

                            'Insertion du total HT net en base de données
                            dTmp.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                            dTmp.SQL += "FACT_PIED_Montant) VALUES (" & FACT_ID & ",'" & Pied_Type & "','" & Pied_Libelle & "'," & Pied_Pourcentage
                            dTmp.SQL += "," & Pied_Montant & ")"
                            dTmp.Execute()

                            dTmp.Dispose()
                            dTmp = Nothing

                            dTmp = New ClsDatabase

                            Dim FACT_TVA_Total As Decimal = CDec(0)
                            ReDim Preserve Fact_TVA(ColTva.Count)

                            For j = 1 To ColTva.Count
                                Fact_TVA(j).Taux = CDec(ColTva.Item(j))
                                Fact_TVA(j).Base_HT = CDec(0)
                                Fact_TVA(j).Base_TTC = CDec(0)
                                Fact_TVA(j).Montant = CDec(0)
                            Next

                            'Pour chaque ligne du corps de facture, on acquerre les infos nécessaires
                            For j = 0 To Corps.Length - 1

                                IsExist = False

                                For i2 = 1 To ColTva.Count

                                    If Corps(j).TxTVA = Fact_TVA(i2).Taux Then

                                        IsExist = True

                                        Fact_TVA(i2).Base_HT += Corps(j).MontantHT
                                        Fact_TVA(i2).Base_TTC += Corps(j).MontantTTC
                                        Fact_TVA(i2).Montant += Corps(j).MontantTVA


                                    End If

                                Next

                                If IsExist = False Then

                                    ColTva.Add(Corps(j).TxTVA)
                                    ReDim Preserve Fact_TVA(ColTva.Count)

                                    Fact_TVA(ColTva.Count).Taux = CDec(ColTva.Item(ColTva.Count))
                                    Fact_TVA(ColTva.Count).Base_HT = Corps(j).MontantHT
                                    Fact_TVA(ColTva.Count).Base_TTC = Corps(j).MontantTTC
                                    Fact_TVA(ColTva.Count).Montant = Corps(j).MontantTVA
                                End If

                            Next

                            '------------------------------------------------------------------------------------------
                            'INSERTION DES DONNNEES DE TVA DE LA FACTURE
                            '------------------------------------------------------------------------------------------

                            'Déclaration du montant total de la TVA à null
                            Dim FACT_TVA_TotalPied As Decimal = CDec(0)

                            'Boucle sur tous les taux de TVA
                            For j = 1 To Fact_TVA.Length - 1

                                'Insertion du tableau des impots en base de données
                                dTmp.SQL = "INSERT INTO FACT_TVA (FACT_ID, FACT_TVA_Base, FACT_TVA_TxTVA, FACT_TVA_Montant) VALUES ("
                                dTmp.SQL += FACT_ID & "," & FormatNombreSQL(Fact_TVA(j).Base_HT) & "," & FormatNombreSQL(Fact_TVA(j).Taux) & "," & FormatNombreSQL(Fact_TVA(j).Montant) & ")"
                                dTmp.Execute()

                                'Ajoute le montant de la TVA au montant total de la TVA de la facture
                                FACT_TVA_TotalPied += Fact_TVA(j).Montant

                            Next

                            'Création du pied pour le total TVA
                            Pied_Type = "TOTALTVA"
                            Pied_Libelle = Replace("Total " & CONF_TVA, "'", "''")
                            Pied_Pourcentage = "0"
                            Pied_Montant = FormatNombreSQL(FACT_TVA_TotalPied)

                            'Insertion du total TVA en base de données
                            dTmp.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                            dTmp.SQL += "FACT_PIED_Montant) VALUES (" & FACT_ID & ",'" & Pied_Type & "','" & Pied_Libelle & "'," & Pied_Pourcentage
                            dTmp.SQL += "," & Pied_Montant & ")"
                            dTmp.Execute()

                            'Ajout du montant de la TVA dans le montant total de la facture
                            FACT_TotalTTC = FACT_TVA_TotalPied + FACT_TotalHT

                            'Création des objets de base pour la gestion du total TTC
                            Pied_Type = "TOTALTTCBRUT"
                            Pied_Libelle = "Total TTC"
                            Pied_Pourcentage = "0"
                            Pied_Montant = FormatNombreSQL(FACT_TotalTTC)

                            'Insertion du total TTC en base de données
                            dTmp.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                            dTmp.SQL += "FACT_PIED_Montant) VALUES (" & FACT_ID & ",'" & Pied_Type & "','" & Pied_Libelle & "'," & Pied_Pourcentage
                            dTmp.SQL += "," & Pied_Montant & ")"
                            dTmp.Execute()

                            'Création des objets de base pour la gestion du pied détail TTC des acomptes
                            Pied_Type = "DETAILTTC"
                            Pied_Libelle = "Acompte"
                            Pied_Pourcentage = FormatNombreSQL(CDec(0))
                            Pied_Montant = FormatNombreSQL(CDec(0))

                            'Insertion pied détail des acomptes TTC en base de données
                            dTmp.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                            dTmp.SQL += "FACT_PIED_Montant) VALUES (" & FACT_ID & ",'" & Pied_Type & "','" & Pied_Libelle & "'," & Pied_Pourcentage
                            dTmp.SQL += "," & Pied_Montant & ")"
                            dTmp.Execute()


                            'Création des objets de base pour la gestion du total net à payer
                            Pied_Type = "TOTALTTCNET"
                            Pied_Libelle = "Net à payer"
                            Pied_Pourcentage = "0"
                            Pied_Montant = FormatNombreSQL(FACT_TotalTTC)

                            'Insertion du total net à payer en base de données
                            dTmp.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                            dTmp.SQL += "FACT_PIED_Montant) VALUES (" & FACT_ID & ",'" & Pied_Type & "','" & Pied_Libelle & "'," & Pied_Pourcentage
                            dTmp.SQL += "," & Pied_Montant & ")"
                            dTmp.Execute()

                            'Archivage de l'historique pour la facture
                            Call AjouterHistorique_Fact(FACT_ID, "Création d'une facture module e-commerce", dTmp)

                            dTmp.Dispose()
                            dTmp = Nothing
                            dTmp = New ClsDatabase

                            Dim RegLibelle As String = "Facture " & FACT_Num & " - " & CLIENT_Nom
                            If CLIENT_Num <> "" Then
                                RegLibelle = RegLibelle & " (" & CLIENT_Num & ")"
                            End If

                            tmpRegl = New clsRegl
                            tmpRegl.InitReglement(FACT_ID, clsRegl.eReglDet_Document_Type.CLT_Facture, xDate, RegLibelle, CStr(FACT_mREGLEMENT_ID), FACT_TotalTTC, CStr(CLIENT_ID), clsRegl.eReglDet_Tiers_Type.Client)
                            tmpRegl = Nothing

                            '------------------------------------------------------------------------------------------
                            'Gestion des actions à la suite de l'import - Impression / PDF / Envoi par mail
                            '------------------------------------------------------------------------------------------
                            If Not IsNothing(Facture.GetElementsByTagName("actions")) Then
                                If Not IsNothing(Facture.GetElementsByTagName("actions")(0)) Then
                                    FactActions = Facture.GetElementsByTagName("actions")(0)

                                    If Not IsNothing(FactActions.GetElementsByTagName("imprimer")) Then
                                        If Not IsNothing(FactActions.GetElementsByTagName("imprimer")(0)) Then
                                            'Récupération du noeud <imprimer>
                                            FactActionImpr = FactActions.GetElementsByTagName("imprimer")(0)
                                            If Not IsNothing(FactActionImpr.GetElementsByTagName("actif")) Then
                                                If Not IsNothing(FactActionImpr.GetElementsByTagName("actif")(0)) Then
                                                    If Val(FactActionImpr.GetElementsByTagName("actif")(0).InnerText) = 1 Then
                                                        If Not IsNothing(FactActionImpr.GetElementsByTagName("copies")) Then
                                                            If Not IsNothing(FactActionImpr.GetElementsByTagName("copies")(0)) Then
                                                                If Val(FactActionImpr.GetElementsByTagName("copies")(0).InnerText) > 0 Then
                                                                    'Impression de la facture
                                                                    'Message d'information à destination de l'utilisateur
                                                                    frmEcom.Rapporter("Impression de la facture", False)
                                                                    For j = 1 To Val(FactActionImpr.GetElementsByTagName("copies")(0).InnerText)
                                                                        Imprimer(FACT_ID, False)
                                                                    Next
                                                                End If
                                                            Else
                                                                'Message d'information à destination de l'utilisateur
                                                                frmEcom.Rapporter("Pas de noeud <imprimer><copies>", False)
                                                            End If
                                                        Else
                                                            'Message d'information à destination de l'utilisateur
                                                            frmEcom.Rapporter("Pas de noeud <imprimer><copies>", False)
                                                        End If
                                                    End If
                                                Else
                                                    'Message d'information à destination de l'utilisateur
                                                    frmEcom.Rapporter("Pas de noeud <imprimer><actif>", False)
                                                End If
                                            Else
                                                'Message d'information à destination de l'utilisateur
                                                frmEcom.Rapporter("Pas de noeud <imprimer><actif>", False)
                                            End If
                                        Else
                                            'Message d'information à destination de l'utilisateur
                                            frmEcom.Rapporter("Pas de noeud <imprimer>", False)
                                        End If
                                    Else
                                        'Message d'information à destination de l'utilisateur
                                        frmEcom.Rapporter("Pas de noeud <imprimer>", False)
                                    End If

                                    If Not IsNothing(FactActions.GetElementsByTagName("pdf")) Then
                                        If Not IsNothing(FactActions.GetElementsByTagName("pdf")(0)) Then
                                            'Récupération du noeud <pdf>
                                            FactActionPDF = FactActions.GetElementsByTagName("pdf")(0)
                                            If Not IsNothing(FactActionPDF.GetElementsByTagName("actif")) Then
                                                If Not IsNothing(FactActionPDF.GetElementsByTagName("actif")(0)) Then
                                                    If Val(FactActionPDF.GetElementsByTagName("actif")(0).InnerText) = 1 Then
                                                        If Not IsNothing(FactActionPDF.GetElementsByTagName("destination")) Then
                                                            If Not IsNothing(FactActionPDF.GetElementsByTagName("destination")(0)) Then
                                                                If System.IO.Directory.Exists(FactActionPDF.GetElementsByTagName("destination").Item(0).InnerText) Then
                                                                    'Sortie PDF de la facture
                                                                    'Message d'information à destination de l'utilisateur
                                                                    frmEcom.Rapporter("Sortie pdf la facture", False)
                                                                    Dim sFichier As String = FactActions.GetElementsByTagName("destination").Item(0).InnerText
                                                                    If Not sFichier.EndsWith("\") Then sFichier = sFichier & "\"
                                                                    sFichier = sFichier & FormatFichier(FACT_Num) & ".pdf"
                                                                    Pdf(FACT_ID, sFichier)
                                                                Else
                                                                    'Message d'information à destination de l'utilisateur
                                                                    frmEcom.Rapporter("Le dossier de destination n'existe pas...", False)
                                                                End If
                                                            Else
                                                                'Message d'information à destination de l'utilisateur
                                                                frmEcom.Rapporter("Pas de noeud <pdf><destination>", False)
                                                            End If
                                                        Else
                                                            'Message d'information à destination de l'utilisateur
                                                            frmEcom.Rapporter("Pas de noeud <pdf><destination>", False)
                                                        End If
                                                    End If
                                                Else
                                                    'Message d'information à destination de l'utilisateur
                                                    frmEcom.Rapporter("Pas de noeud <pdf><actif>", False)
                                                End If
                                            Else
                                                'Message d'information à destination de l'utilisateur
                                                frmEcom.Rapporter("Pas de noeud <pdf><actif>", False)
                                            End If
                                        Else
                                            'Message d'information à destination de l'utilisateur
                                            frmEcom.Rapporter("Pas de noeud <pdf>", False)
                                        End If
                                    Else
                                        'Message d'information à destination de l'utilisateur
                                        frmEcom.Rapporter("Pas de noeud <pdf>", False)
                                    End If

                                    If Not IsNothing(FactActions.GetElementsByTagName("mail")) Then
                                        If Not IsNothing(FactActions.GetElementsByTagName("mail")(0)) Then
                                            'Récupération du noeud <mail>
                                            FactActionMail = FactActions.GetElementsByTagName("mail")(0)
                                            If Not IsNothing(FactActionMail.GetElementsByTagName("actif")) Then
                                                If Not IsNothing(FactActionMail.GetElementsByTagName("actif")(0)) Then
                                                    If Val(FactActionMail.GetElementsByTagName("actif")(0).InnerText) = 1 Then
                                                        'Envoi par mail de la facture
                                                        'Message d'information à destination de l'utilisateur
                                                        frmEcom.Rapporter("Envoi de la facture au client", False)

                                                        Dim MailDestinataire As String = GetXMLValeur(FactActionMail, "destinataire", 255)
                                                        Dim MailObjet As String = GetXMLValeur(FactActionMail, "objet", 255)
                                                        Dim MailMessage As String = GetXML_CdataValeur(FactActionMail, "message")

                                                        If MailDestinataire = "" Then MailDestinataire = CLIENT_eMail

                                                        'On supprime le fichier
                                                        If System.IO.File.Exists(SharedPath & "Pdfs\" & FormatFichier(FACT_Num) & ".pdf") = True Then
                                                            Try
                                                                System.IO.File.Delete(SharedPath & "Pdfs\" & FormatFichier(FACT_Num) & ".pdf")
                                                            Catch ex As Exception
                                                                MsgBox("Impossible de créer le fichier PDF d'exportation : " & ex.Message)
                                                                IsErreur = True
                                                                arts = New clsArt()
                                                                arts.CheckART_Stock_Alerte("0")
                                                                arts = Nothing
                                                                GoTo suite
                                                            End Try
                                                        End If
                                                        'On enregistre le fichier final
                                                        Call Pdf(FACT_ID, SharedPath & "Pdfs\" & FormatFichier(FACT_Num) & ".pdf")
                                                        'On attend que le fichier soit créé sur le disque
                                                        While System.IO.File.Exists(SharedPath & "Pdfs\" & FormatFichier(FACT_Num) & ".pdf") = False
                                                            Application.DoEvents()
                                                        End While
                                                        'On attend que le fichier ne soit plus utilisé
                                                        While Fichier_IsUsed(SharedPath & "Pdfs\" & FormatFichier(FACT_Num) & ".pdf") = True
                                                            Application.DoEvents()
                                                        End While
                                                        'On appel la fonction de création de mail + ajout pièce jointe
                                                        Call Mail_Envoyer(CLIENT_Nom, MailDestinataire, MailObjet, MailMessage, Nothing, SharedPath & "Pdfs\" & FormatFichier(FACT_Num) & ".pdf")
                                                    End If
                                                Else
                                                    'Message d'information à destination de l'utilisateur
                                                    frmEcom.Rapporter("Pas de noeud <mail><actif>", False)
                                                End If
                                            Else
                                                'Message d'information à destination de l'utilisateur
                                                frmEcom.Rapporter("Pas de noeud <mail><actif>", False)
                                            End If
                                        Else
                                            'Message d'information à destination de l'utilisateur
                                            frmEcom.Rapporter("Pas de noeud <mail>", False)
                                        End If
                                    Else
                                        'Message d'information à destination de l'utilisateur
                                        frmEcom.Rapporter("Pas de noeud <mail>", False)
                                    End If
                                Else
                                    'Message d'information à destination de l'utilisateur
                                    frmEcom.Rapporter("Pas de noeud <actions>", False)
                                End If
                            Else
                                'Message d'information à destination de l'utilisateur
                                frmEcom.Rapporter("Pas de noeud <actions>", False)
                            End If

                            'Retour vers le site e-commerce : numéro de commande, numéro de facture et numéro de client
                            If IsRetour = True Then
                                URL_RetourXml = Retour_URL
                                URL_RetourXml &= "?commande=" & System.Web.HttpUtility.UrlEncode(eCommerce_Commande_Num)
                                URL_RetourXml &= "&facture_numero=" & System.Web.HttpUtility.UrlEncode(FACT_Num)
                                URL_RetourXml &= "&client_numero=" & System.Web.HttpUtility.UrlEncode(CLIENT_Num)

                                'Message d'information à destination de l'utilisateur
                                frmEcom.Rapporter("Appel de l'URL : " & URL_RetourXml, False)

                                'Message d'information à destination de l'utilisateur
                                frmEcom.Rapporter("Retour de l'appel de l'URL : " & ModInternet.Telecharger_Fichier(URL_RetourXml), False)
                            End If

                        Next

                    Else
                        'Message d'information à destination de l'utilisateur
                        frmEcom.Rapporter("Pas de facture enregistrées", True)
                        GoTo suite
                    End If
                Else
                    'Message d'information à destination de l'utilisateur
                    frmEcom.Rapporter("Pas de noeud <factures>", True)
                    GoTo suite
                End If
            Else
                'Message d'information à destination de l'utilisateur
                frmEcom.Rapporter("Pas de noeud <root>", True)
                IsErreur = True
                GoTo suite
            End If

            'Libération de la mémoire de l'objet XML
            XmlData = Nothing

        End If

        '------------------------------------------------------------------------------------------
        'REACTIVATION DES ALERTES LIEES AU STOCK
        '------------------------------------------------------------------------------------------

        Dim arts_reactivate As New clsArt
        arts_reactivate.CheckART_Stock_Alerte("0")
        arts_reactivate = Nothing

        '------------------------------------------------------------------------------------------
        'FIN DU TRAITEMENT DES DONNEES GLOBAL POUR TOUTES LES FACTURES
        '------------------------------------------------------------------------------------------

        'Message d'information à destination de l'utilisateur
        frmEcom.Rapporter("Opération terminée !", True)

suite:

        dTmp.Dispose()
        dTmp = Nothing

        Cursor.Current = Cursors.Default

        If IsErreur = True Then
            If GetConfigValeur("CONF_ECOMMERCE_NOTIFICATION") = "1" Then
                Call Mail_Envoyer(GetConfigValeur("CONF_ECOMMERCE_NOTIFICATION_MAIL"), GetConfigValeur("CONF_ECOMMERCE_NOTIFICATION_MAIL"), "Une erreur d'importation dans PrileTor est survenue !", Replace(EncodeHTML(frmEcom.txtRapport.Text), vbLf, "<br>"), Nothing, "")
            End If
        End If

        If IsErreur = True Or Fermer_Form_Auto = False Then
            frmEcom.BringToFront()
            If IsErreur = True Then
                frmEcom.lblActionEnCours.ForeColor = Color.Red
            End If
            frmEcom.cmdAnnuler.Enabled = True
            'On attends que l'utilisateur force la fermeture de la fenetre
            While frmEcom.Visible = True
                Application.DoEvents()
            End While
        End If

        frmEcom.Dispose()
        frmEcom = Nothing

        HTTPReq.Dispose()
        HTTPReq = Nothing

    End Sub

#End Region


End Class
