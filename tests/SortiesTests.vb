Imports System.Linq
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

''' <summary>
''' Sorties d'une facture ou d'un devis enregistré, choisies dans frmFACT_Sortie (AfficheAction) :
''' e-mail (.eml de la boîte d'envoi), fax (fiche de la boîte d'envoi) et fusion avec un modèle.
''' Les fenêtres modales qu'elles ouvrent reçoivent les réponses d'un utilisateur (Repondre).
''' </summary>
Public Class SortiesTests

    Private ReadOnly Dossier As String = Path.Combine(Path.GetTempPath(), "PrileTor-sorties-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Outbox As String = Path.Combine(Dossier, "Outbox")

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Dossier, "Shared", "Pdfs"))
        Environment.SetEnvironmentVariable("PRILETOR_OUTBOX", Outbox)
        BaseDeTest.Nouvelle()
        SharedPath = Path.Combine(Dossier, "Shared") & "\"
    End Sub

    Private Shared Function Client(ByVal Mail As String) As String
        Dim Clt As New ClsClient
        Clt.Ajouter("Dupont Industrie", "5 avenue des Lilas", "1")
        Dim DB As New ClsDatabase
        DB.SQL = "UPDATE CLIENT SET CLIENT_Mail='" & Replace(Mail, "'", "''") & "', CLIENT_Fax='0478112233', CLIENT_CP='69001', CLIENT_Ville='LYON' WHERE CLIENT_ID=" & Clt.ClientEnCours.Client_ID
        DB.Execute()
        DB.Dispose()
        Return Clt.ClientEnCours.Client_ID
    End Function

    ''' <summary>Une facture (T = "FACT") ou un devis (T = "DEVIS") d'une ligne de 300,00 HT.</summary>
    Private Shared Function Document(ByVal T As String, ByVal Num As String, ByVal CLIENT_ID As String) As String
        Dim DB As New ClsDatabase
        DB.SQL = String.Format("INSERT INTO {0} ({0}_Num, {0}_Date, {0}_Libelle, {0}_Type, {0}_mREGLEMENT_ID, TVA_ID, {0}_Remarque, CLIENT_ID, CLIENT_Nom, " &
                               "CLIENT_Adresse, CLIENT_Num, Commentaire_Client, Commentaire_Perso, Info_Legale, PROJET_TYPE_ID, PROJET_TYPE_Nom{3}) VALUES ('{1}', #12/15/2026#, " &
                               "'{0}', 0, 1, -1, '', {2}, 'Dupont Industrie', '5 avenue des Lilas" & vbCrLf & "69001 LYON', 'CLT000001', '', '', '', -1, ''{4})",
                               T, Num, CLIENT_ID, IIf(T = "DEVIS", ", ACCORD, ACCORD_Date", ""), IIf(T = "DEVIS", ", 0, #12/15/2026#", ""))
        Dim ID As String = DB.Insert(T & "_ID", T)
        DB.SQL = "INSERT INTO " & T & "_DETAIL (" & T & "_ID, NumLigne, Type, IsSousTotal, ART_ID, ART_Reference, ART_Libelle, QTE, UNITE_Libelle, PuHT, PuTTC, RemiseHT, " &
                 "RemiseTTC, TxTVA, MontantTVA, MontantHT, MontantTTC, ColPerso, TxRemise, POLICE_NOM, POLICE_TAILLE, POLICE_BOLD, POLICE_ITALIC, POLICE_COLOR) VALUES (" &
                 ID & ", 1, 1, 0, 0, 'CONSEIL', 'Prestation de conseil', 2, 'j', 150, 180, 0, 0, 20, 60, 300, 360, '', 0, 'Arial', 9, 0, 0, '0;0;0')"
        DB.Execute()
        For Each Pied As String() In {({"TOTALHTBRUT", "300"}), ({"TOTALHTNET", "300"}), ({"TOTALTTCBRUT", "360"}), ({"TOTALTTCNET", "360"})}
            DB.SQL = "INSERT INTO " & T & "_PIED (" & T & "_ID, " & T & "_PIED_Type, " & T & "_PIED_Libelle, " & T & "_PIED_Pourcentage, " & T & "_PIED_Montant) VALUES (" &
                     ID & ", '" & Pied(0) & "', '" & Pied(0) & "', 0, " & Pied(1) & ")"
            DB.Execute()
        Next
        DB.Dispose()
        Return ID
    End Function

    ''' <summary>
    ''' Répond comme l'utilisateur, par Piloter, aux fenêtres modales ouvertes pendant Action : dans
    ''' frmFACT_Sortie ne coche que la sortie Choix puis valide ; valide frmFAX_Destinataire tel
    ''' qu'il s'ouvre ; enregistre le document fusionné sous Fichier ; répond Non aux messages.
    ''' </summary>
    Private Shared Sub Repondre(ByVal Choix As Func(Of frmFACT_Sortie, CheckBox), ByVal Action As Action, Optional ByVal Fichier As String = "")
        Piloter(Function(Fenetre)
                    If TypeOf Fenetre Is frmFACT_Sortie Then
                        Dim Sortie As frmFACT_Sortie = Fenetre
                        For Each Coche As CheckBox In {Sortie.chkFACT_VALIDER_APERCU, Sortie.chkFACT_VALIDER_IMPRIMER_1EX, Sortie.chkFACT_VALIDER_IMPRIMER_2EX,
                                                      Sortie.chkFACT_VALIDER_MAIL, Sortie.chkFACT_VALIDER_FAX, Sortie.chkFACT_VALIDER_PDF, Sortie.chkFACT_VALIDER_Fusion}
                            Coche.Checked = (Coche Is Choix(Sortie))
                        Next
                        Sortie.cmdValider.PerformClick()
                    ElseIf TypeOf Fenetre Is frmFAX_Destinataire Then
                        CType(Fenetre, frmFAX_Destinataire).cmdValider.PerformClick()
                    ElseIf Fenetre.GetType().Name = "DialogForm" Then
                        ' Un fichier qui existe déjà est remplacé, comme si l'utilisateur l'acceptait.
                        CType(Fenetre.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Fenetre), SaveFileDialog).OverwritePrompt = False
                        Fenetre.Controls.OfType(Of ComboBox).First(Function(C) C.Text.Contains(".") AndAlso Not C.Text.Contains("*")).Text = Fichier
                        Fenetre.AcceptButton.PerformClick()
                    Else
                        Return False
                    End If
                    Return True
                End Function, Action, DialogResult.No)
    End Sub

    Private Function Eml() As String
        Return File.ReadAllText(Directory.GetFiles(Outbox, "*.eml").Single())
    End Function

    ''' <summary>La pièce jointe nommée de l'e-mail, décodée.</summary>
    Private Function PieceJointe(ByVal Texte As String, ByVal Nom As String) As Byte()
        Dim Partie As Match = Regex.Match(Texte, "filename=""" & Regex.Escape(Nom) & """\r\n\r\n([A-Za-z0-9+/=\r\n]+)")
        Assert.True(Partie.Success, Nom & " n'est pas joint")
        Return Convert.FromBase64String(Partie.Groups(1).Value)
    End Function

    Private Shared Function EstPdf(ByVal Octets As Byte()) As Boolean
        Return Text.Encoding.ASCII.GetString(Octets, 0, 5) = "%PDF-"
    End Function

    <Fact>
    Public Sub FactureEnvoyeeParMail_AuClientAvecSonPdf()
        Dim Fact_ID As String = Document("FACT", "FACT000042", Client("compta@dupont.example"))

        Repondre(Function(F) F.chkFACT_VALIDER_MAIL, Sub() Call New clsFact().AfficheAction(Fact_ID))

        Dim Texte As String = Eml()
        Assert.Contains("To: compta@dupont.example" & vbCrLf, Texte)
        Assert.Contains("Subject: Facture FACT000042" & vbCrLf, Texte)
        Assert.True(EstPdf(PieceJointe(Texte, "FACT000042.pdf")))
    End Sub

    <Fact>
    Public Sub DevisEnvoyeParMail_ClientSansAdresseValide_MessageSansDestinataire()
        Dim Devis_ID As String = Document("DEVIS", "DEVIS000007", Client("dupont.example"))

        Repondre(Function(F) F.chkFACT_VALIDER_MAIL, Sub() Call New clsDevis().AfficheAction(Devis_ID))

        Dim Texte As String = Eml()
        Assert.DoesNotContain("To:", Texte)
        Assert.Contains("Subject: Devis DEVIS000007" & vbCrLf, Texte)
        Assert.True(EstPdf(PieceJointe(Texte, "DEVIS000007.pdf")))
    End Sub

    ' Le mail de ModMail (notifications du commerce en ligne) quand le serveur SMTP refuse la
    ' connexion : l'échec est dit à l'utilisateur.
    <Fact>
    Public Sub MailSmtp_ServeurQuiRefuse_EchecAffiche()
        SetConfigValeur("CONF_SMTP_SERVEUR", New clsCryptage_String().EncryptData("localhost"))
        SetConfigValeur("SOC_MAIL", "contact@atelier.example")

        Dim Messages = Piloter(Function(F) False, Sub() Mail_Envoyer("Dupont", "compta@dupont.example", "Commande", "Texte"))

        Assert.Single(Messages, Function(M) M.StartsWith("Envoi du mail impossible : "))
    End Sub

    ' Le serveur est celui que l'assistant de premier lancement enregistre (CONFIG_SERVEUR_FAX).
    <Fact>
    Public Sub FactureFaxee_AuNumeroDuClient()
        Dim Fact_ID As String = Document("FACT", "FACT000042", Client("compta@dupont.example"))
        SetConfigValeur("CONFIG_SERVEUR_FAX", "SRV-FAX")

        Repondre(Function(F) F.chkFACT_VALIDER_FAX, Sub() Call New clsFact().AfficheAction(Fact_ID))

        Dim Fiche As String() = File.ReadAllLines(Directory.GetFiles(Outbox, "*_fax.txt").Single())
        Assert.Contains("Numero=0478112233", Fiche)
        Assert.Contains("Destinataire=Dupont Industrie", Fiche)
        Assert.Contains("Serveur=SRV-FAX", Fiche)
        Assert.True(EstPdf(File.ReadAllBytes(Fiche.Single(Function(L) L.StartsWith("Document=")).Substring(9))))
    End Sub

    ''' <summary>
    ''' Le modèle Word (un .doc) de la facture est fusionné et enregistré : chaque champ laisse la
    ''' place à sa valeur, où qu'il soit et autant de fois qu'il apparaît.
    ''' </summary>
    <Fact>
    Public Sub FactureFusionnee_LeDocumentEnregistreTientLesValeurs()
        Dim Fact_ID As String = Document("FACT", "FACT000042", Client("compta@dupont.example"))
        Dim Modele As String = Path.Combine(Dossier, "modele.doc")
        Dim Fusionne As String = Path.Combine(Dossier, "fusion.doc")
        File.WriteAllText(Modele, "%DOC_Libelle% %DOC_NUM% du %DOC_DATE%" & vbCrLf & "%CLIENT_NOM% (%CLIENT_NUM%)" & vbCrLf & "Net : %TOTAL_TTC_NET% - rappel %DOC_NUM%")
        SetConfigValeur("FACT_VALIDER_FUSION_FICHIER1", Modele)
        SetConfigValeur("FACT_VALIDER_FUSION_ACTION1", "Enregistrer")

        Repondre(Function(F) F.chkFACT_VALIDER_Fusion, Sub() Call New clsFact().AfficheAction(Fact_ID), Fusionne)

        Assert.Equal("Facture FACT000042 du 15/12/2026" & vbCrLf & "Dupont Industrie (CLT000001)" & vbCrLf & "Net : 360,00 - rappel FACT000042", File.ReadAllText(Fusionne))
        Assert.Contains("%DOC_NUM%", File.ReadAllText(Modele))
    End Sub

    ' Le modèle texte d'une facture enregistré par-dessus lui-même, plus long que le texte fusionné :
    ' il ne reste que le texte fusionné.
    <Fact>
    Public Sub FactureFusionneeEnTexte_SurLeModeleLuiMeme()
        Dim Fact_ID As String = Document("FACT", "FACT000042", Client("compta@dupont.example"))
        Dim Modele As String = Path.Combine(Dossier, "modele.txt")
        File.WriteAllText(Modele, "%DOC_Libelle% %DOC_NUM%")
        SetConfigValeur("FACT_VALIDER_FUSION_FICHIER1", Modele)

        Repondre(Function(F) F.chkFACT_VALIDER_Fusion, Sub() Call New clsFact().AfficheAction(Fact_ID), Modele)

        Assert.Equal("Facture FACT000042", File.ReadAllText(Modele))
    End Sub

    ''' <summary>
    ''' Les trois casses de %DOC_LIBELLE% ont chacune leur valeur, et %CLIENT_ADRESSE_LIGNE% met
    ''' l'adresse sur une ligne ; un modèle texte passe par la même fusion.
    ''' </summary>
    <Fact>
    Public Sub DevisFusionne_CassesDuLibelleEtAdresseSurUneLigne()
        Dim Devis_ID As String = Document("DEVIS", "DEVIS000007", Client(""))
        Dim Modele As String = Path.Combine(Dossier, "modele.txt")
        Dim Fusionne As String = Path.Combine(Dossier, "fusion.txt")
        File.WriteAllText(Modele, "%DOC_LIBELLE% / %DOC_libelle% / %DOC_Libelle% : %CLIENT_ADRESSE_LIGNE%")
        SetConfigValeur("DEVIS_VALIDER_FUSION_FICHIER1", Modele)

        Repondre(Function(F) F.chkFACT_VALIDER_Fusion, Sub() Call New clsDevis().AfficheAction(Devis_ID), Fusionne)

        Assert.Equal("DEVIS / devis / Devis : 5 avenue des Lilas 69001 LYON", File.ReadAllText(Fusionne))
    End Sub

    ''' <summary>
    ''' L'en-tête de page d'un devis et d'une facture selon le réglage de la mise en page
    ''' (CONFIG_MP_MARGE_HAUT_TYPE) : 1, le nom et l'adresse de la société en haut de la page ; 2, le
    ''' haut laissé blanc pour le papier à en-tête. La page est celle du document que l'aperçu avant
    ''' impression reçoit, rendue par un contrôleur d'aperçu.
    ''' </summary>
    <Fact>
    Public Sub EnTeteDeLaSocieteSelonLeReglage_DevisEtFacture()
        SetConfigValeur("SOC_RAISONSOCIALE", "Menuiserie Martin")
        SetConfigValeur("SOC_ADRESSE", "3 rue des Forges")
        Dim CLIENT_ID As String = Client("")
        Dim Devis_ID As String = Document("DEVIS", "DEVIS000007", CLIENT_ID)
        Dim Fact_ID As String = Document("FACT", "FACT000042", CLIENT_ID)
        Dim Apercus As New Dictionary(Of String, Action) From {{"Devis", Sub() Call New clsDevis().Imprimer(Devis_ID)}, {"Facture", Sub() Call New clsFact().Imprimer(Fact_ID)}}
        For Each Reglage As String In {"1", "2"}
            SetConfigValeur("CONFIG_MP_MARGE_HAUT_TYPE", Reglage)
            For Each Apercu In Apercus
                Dim Encre As Boolean
                Piloter(Function(F)
                            If TypeOf F IsNot frmPrint_Apercu Then Return False
                            Encre = HautDePageEncre(CType(F, frmPrint_Apercu).Apercu.Document)
                            F.Close()
                            Return True
                        End Function, Apercu.Value)
                Assert.True(Encre = (Reglage = "1"), Apercu.Key & ", réglage " & Reglage & " : " & If(Encre, "en-tête imprimé", "haut de page blanc"))
            Next
        Next
    End Sub

    ''' <summary>Vrai si la bande de 10 à 30 mm du haut de la page 1, moitié gauche, porte de l'encre.</summary>
    Private Shared Function HautDePageEncre(ByVal Doc As Drawing.Printing.PrintDocument) As Boolean
        Dim Apercu As New Drawing.Printing.PreviewPrintController
        Doc.PrintController = Apercu
        Doc.Print()
        Dim Page As Drawing.Bitmap = Apercu.GetPreviewPageInfo()(0).Image
        ' L'aperçu dessine la page à 96 points par pouce.
        Dim mm As Single = 96 / 25.4F
        For y As Integer = CInt(10 * mm) To CInt(30 * mm)
            For x As Integer = CInt(10 * mm) To CInt(100 * mm)
                If Page.GetPixel(x, y).GetBrightness() < 0.5 Then Return True
            Next
        Next
        Return False
    End Function

End Class
