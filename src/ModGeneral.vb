Imports System.IO

''' <summary>
''' Fonctions générales : version, dossiers de l'application, boîtes de dialogue communes,
''' pré-saisie, télécopie et sortie du programme.
''' </summary>
Public Module ModGeneral

#Region "Enum"
    ''' <summary>
    ''' Types des références de document (FACT_REF_Type, DEVIS_REF_Type), ceux de
    ''' ModComposition.eCompoReference.
    ''' </summary>
    Public Enum eDocRef
        NUM = eCompoReference.Doc_Num
        Date2 = eCompoReference.Doc_Date
        Mois = eCompoReference.Doc_Mois
        Trimestre = eCompoReference.Doc_Trimestre
        Annee = eCompoReference.Doc_Annee
        Semestre = eCompoReference.Doc_Semestre
    End Enum

    ''' <summary>
    ''' Type de document d'une ligne REGLDet (clsRegl.eReglDet_Document_Type).
    ''' </summary>
    Public Enum eTypeDoc
        FRS = clsRegl.eReglDet_Document_Type.FRS_Facture
    End Enum

    ''' <summary>
    ''' Type de tiers d'une ligne REGLDet (clsRegl.eReglDet_Tiers_Type).
    ''' </summary>
    Public Enum eCompte
        Fournisseur = clsRegl.eReglDet_Tiers_Type.Fournisseur
    End Enum

    ''' <summary>
    ''' Partie d'un ClsItem comparée par PreSaisie.
    ''' </summary>
    Public Enum eCollectionType
        Item_ID
        Item_Libelle
    End Enum
#End Region

    ''' <summary>
    ''' L'utilisateur identifié au démarrage.
    ''' </summary>
    Public UtilisateurEncours As New ClsUtilisateur

#Region "Application"
    Public ReadOnly Property Application_Version() As String
        Get
            Return Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Get
    End Property

    ''' <summary>
    ''' Date de la version installée : celle du fichier du programme.
    ''' </summary>
    Public ReadOnly Property Application_Version_Date() As Date
        Get
            Return File.GetLastWriteTime(Reflection.Assembly.GetExecutingAssembly().Location)
        End Get
    End Property

    ''' <summary>
    ''' Dossier des données de l'application de l'utilisateur, terminé par "\".
    ''' </summary>
    Public Function GetApplication_Data_Folder() As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\PrileTor\"
    End Function

    Public Function GetApplication_Configuration_File_Vista_Ready() As String
        Return GetApplication_Data_Folder() & "Configuration\config.xml"
    End Function

    Public Function GetApplication_Configuration_File() As String
        Return GetApplication_Configuration_File_Vista_Ready()
    End Function

    Public Sub Quitter()
        System.Windows.Forms.Application.ExitThread()
        End
    End Sub

    ''' <summary>
    ''' Répare l'inscription de MAPI par l'outil fixmapi.exe du système, quand il y en a un.
    ''' </summary>
    Public Sub FixeMapi()
        Dim Outil As String = Path.Combine(Environment.SystemDirectory, "fixmapi.exe")
        If File.Exists(Outil) Then Process.Start(Outil).WaitForExit()
    End Sub
#End Region

#Region "Texte"
    ''' <summary>
    ''' Remplace par "_" les caractères interdits dans un nom de fichier : "FA/2024:1" donne
    ''' "FA_2024_1".
    ''' </summary>
    Public Function FormatFichier(ByVal Nom As String) As String
        Dim Caractere As Char
        For Each Caractere In "\/:*?""<>|"
            Nom = Replace(Nom, Caractere, "_")
        Next
        Return Nom
    End Function

    ''' <summary>
    ''' Met la première lettre en majuscule : "janvier" donne "Janvier".
    ''' </summary>
    Public Function Capitalise_Simple(ByVal Texte As String) As String
        Return UCase(Strings.Left(Texte, 1)) & Mid(Texte, 2)
    End Function

    ''' <summary>
    ''' Lettre(s) de colonne d'un classeur vers l'indice de colonne à partir de 0 : "A" donne 0, "Z"
    ''' 25, "AA" 26.
    ''' </summary>
    Public Function XLStoC1(ByVal Colonne As String) As Integer
        Dim i As Integer
        Dim Indice As Integer = 0
        For i = 1 To Len(Colonne)
            Indice = Indice * 26 + Asc(UCase(Mid(Colonne, i, 1))) - Asc("A") + 1
        Next
        Return Indice - 1
    End Function
#End Region

#Region "Boîtes de dialogue"
    ''' <summary>
    ''' Renvoie le dossier choisi terminé par "\", ou Chemin si l'utilisateur annule.
    ''' </summary>
    Public Function SelectFolder(ByVal Chemin As String, ByVal Description As String, ByVal NouveauDossier As Boolean) As String
        Dim Dlg As New FolderBrowserDialog
        Dlg.SelectedPath = Chemin
        Dlg.Description = Description
        Dlg.ShowNewFolderButton = NouveauDossier
        If Dlg.ShowDialog() = DialogResult.OK Then
            Chemin = Dlg.SelectedPath
            If Not Chemin.EndsWith("\") Then Chemin &= "\"
        End If
        Dlg.Dispose()
        Return Chemin
    End Function

    ''' <summary>
    ''' Renvoie la couleur choisie, ou Couleur si l'utilisateur annule.
    ''' </summary>
    Public Function SelectColor(ByVal Couleur As Color) As Color
        Dim Dlg As New ColorDialog
        Dlg.Color = Couleur
        If Dlg.ShowDialog() = DialogResult.OK Then Couleur = Dlg.Color
        Dlg.Dispose()
        Return Couleur
    End Function

    ''' <summary>
    ''' Renvoie la police choisie, ou Police si l'utilisateur annule.
    ''' </summary>
    Public Function SelectFont(ByVal Police As Font) As Font
        Dim Dlg As New FontDialog
        Dlg.Font = Police
        If Dlg.ShowDialog() = DialogResult.OK Then Police = Dlg.Font
        Dlg.Dispose()
        Return Police
    End Function

    ' Les fonctions suivantes renvoient le fichier choisi, ou "" si l'utilisateur annule.
    Public Function SelectImage() As String
        Return Ouvrir("Images (*.bmp;*.jpg;*.jpeg;*.gif;*.png)|*.bmp;*.jpg;*.jpeg;*.gif;*.png")
    End Function

    Public Function SelectZip() As String
        Return Ouvrir("Archives zip (*.zip)|*.zip")
    End Function

    Public Function SelectXls_XLSX() As String
        Return Ouvrir("Classeurs Excel (*.xls;*.xlsx)|*.xls;*.xlsx")
    End Function

    Public Function SelectDoc_Save(ByVal Fichier As String) As String
        Return Enregistrer(Fichier, "Tous les fichiers (*.*)|*.*")
    End Function

    Public Function SelectSavePdf(ByVal Fichier As String) As String
        Return Enregistrer(Fichier, "Fichiers PDF (*.pdf)|*.pdf")
    End Function

    Public Function SelectSaveXLS_XLSX(ByVal Fichier As String) As String
        Return Enregistrer(Fichier, "Classeur Excel 97-2003 (*.xls)|*.xls|Classeur Excel (*.xlsx)|*.xlsx")
    End Function

    Private Function Ouvrir(ByVal Filtre As String) As String
        Dim Dlg As New OpenFileDialog
        Dlg.Filter = Filtre
        Return Choisir(Dlg)
    End Function

    Private Function Enregistrer(ByVal Fichier As String, ByVal Filtre As String) As String
        Dim Dlg As New SaveFileDialog
        Dlg.Filter = Filtre
        Dlg.FileName = Fichier
        Return Choisir(Dlg)
    End Function

    Private Function Choisir(ByVal Dlg As FileDialog) As String
        Dim Fichier As String = ""
        If Dlg.ShowDialog() = DialogResult.OK Then Fichier = Dlg.FileName
        Dlg.Dispose()
        Return Fichier
    End Function
#End Region

#Region "Pré-saisie"
    Private pCollection_CP As Collection
    Private pCollection_Fonction As Collection

    ''' <summary>
    ''' Codes postaux (ID) et villes (Libelle) des clients et des fournisseurs, lus une fois.
    ''' </summary>
    Public ReadOnly Property Collection_CP() As Collection
        Get
            If pCollection_CP Is Nothing Then
                pCollection_CP = New Collection
                Dim DB As New ClsDatabase
                For Each Requete As String In {"SELECT DISTINCT CLIENT_CP, CLIENT_Ville FROM CLIENT WHERE CLIENT_CP<>'' ORDER BY CLIENT_CP",
                                               "SELECT DISTINCT FRS_CP, FRS_Ville FROM FRS WHERE FRS_CP<>'' ORDER BY FRS_CP"}
                    DB.SQL = Requete
                    DB.Reader()
                    Do While DB.Reader_Next
                        pCollection_CP.Add(New ClsItem(DB.Read(0), DB.Read(1)))
                    Loop
                    DB.Reader_Close()
                Next
                DB.Dispose()
            End If
            Return pCollection_CP
        End Get
    End Property

    ''' <summary>
    ''' Fonctions déjà saisies pour les contacts des clients et des fournisseurs, lues une fois.
    ''' </summary>
    Public ReadOnly Property Collection_Fonction() As Collection
        Get
            If pCollection_Fonction Is Nothing Then
                pCollection_Fonction = New Collection
                Dim DB As New ClsDatabase
                For Each Requete As String In {"SELECT DISTINCT CLIENT_CONTACT_Fonction FROM CLIENT_CONTACT WHERE CLIENT_CONTACT_Fonction<>'' ORDER BY CLIENT_CONTACT_Fonction",
                                               "SELECT DISTINCT FRS_CONTACT_Fonction FROM FRS_CONTACT WHERE FRS_CONTACT_Fonction<>'' ORDER BY FRS_CONTACT_Fonction"}
                    DB.SQL = Requete
                    DB.Reader()
                    Do While DB.Reader_Next
                        pCollection_Fonction.Add(CStr(DB.Read(0)))
                    Loop
                    DB.Reader_Close()
                Next
                DB.Dispose()
            End If
            Return pCollection_Fonction
        End Get
    End Property

    ''' <summary>
    ''' Complète le texte saisi par le premier élément de Liste qui commence par lui (sans tenir
    ''' compte de la casse) ; la partie ajoutée reste sélectionnée pour être remplacée par la
    ''' frappe suivante. Les touches d'édition et de déplacement ne complètent pas.
    ''' </summary>
    Public Sub PreSaisie(ByVal Texte As TextBox, ByVal Liste As Collection, ByVal Type As eCollectionType, ByVal e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Delete, Keys.Back, Keys.Shift, Keys.CapsLock, Keys.Left, Keys.Right,
                 Keys.Up, Keys.Down, Keys.ControlKey, Keys.ShiftKey, Keys.Tab
                Exit Sub
        End Select

        Dim Element As ClsItem
        Dim Valeur As String
        Dim Debut As Integer
        For Each Element In Liste
            Valeur = IIf(Type = eCollectionType.Item_ID, Element.ID, Element.Libelle)
            If UCase(Valeur).StartsWith(UCase(Texte.Text)) Then
                Debut = Len(Texte.Text)
                Texte.Text &= Valeur.Substring(Debut)
                Texte.SelectionStart = Debut
                Texte.SelectionLength = Len(Valeur) - Debut
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Met dans Ville la ville du premier code postal connu égal à celui de CP.
    ''' </summary>
    Public Sub GetVilleFromCP(ByVal CP As TextBox, ByVal Ville As TextBox)
        Dim Element As ClsItem
        For Each Element In Collection_CP
            If Element.ID = CP.Text Then
                Ville.Text = Element.Libelle
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "Télécopie"
    ''' <summary>
    ''' Demande le destinataire (prérempli avec Nom et Numero, le serveur avec celui que l'assistant
    ''' de premier lancement a enregistré) puis envoie Document au serveur de télécopie choisi.
    ''' </summary>
    Public Sub Faxer(ByVal Document As String, ByVal Nom As String, ByVal Numero As String)
        Dim Frm As New frmFAX_Destinataire
        Frm.txtDestinataire.Text = Nom
        Frm.txtNumero.Text = Numero
        Frm.txtServeurFax.Text = GetConfigValeur("CONFIG_SERVEUR_FAX")
        If Frm.ShowDialog() = DialogResult.OK Then
            Dim Fax As New FaxService.FaxServer
            Fax.Connect(Frm.txtServeurFax.Text)
            Fax.Send(Document, Frm.txtDestinataire.Text, Frm.txtNumero.Text)
            Fax.Disconnect()
        End If
        Frm.Dispose()
    End Sub
#End Region

End Module
