' Checks for and launches program updates. Web_Update controls the flow. It works out the
' update-rights expiry from demo mode, the serial information or the registry, and stops if that
' date has passed. Next it checks with Ping that the server answers on port 80 and gets the
' published version from Web_GetVersion as XML. Finally it compares that version with
' Application_Version and opens the modal update form through UPDATER_Afficher, asking first when
' the check is automatic.
Option Strict Off
Imports System.Net.Sockets
Imports System.Web
Imports System.Xml
Imports System.Web.HttpUtility
Imports System.Runtime.InteropServices
Imports System.Net
Public Module ModUpdater

    Public Structure sPrileTor_Version
        Dim Version_Number As String
        Dim Version_Information As String
        Dim Download_URL As String
    End Structure

    '--------------------------
    'Cette fonction permet de savoir si un hote est joignable à un port donné
    '--------------------------
    Public Function Ping(ByVal Host As String, ByVal Port As Integer) As Boolean
		Dim tcpClient As New TcpClient()
		Try
			' With a web proxy set for that host (App.config, defaultProxy), the proxy is the one reached.
			Dim Adresse As New Uri("http://" & Host & ":" & Port & "/")
			If WebRequest.DefaultWebProxy IsNot Nothing Then Adresse = WebRequest.DefaultWebProxy.GetProxy(Adresse)
			' Any failure to connect, resolve the name or build the Uri is caught and gives False.
			tcpClient.Connect(Adresse.Host, Adresse.Port)
			Ping = True
		Catch ex As Exception
			Ping = False
		Finally
			' The client is closed on both the success and failure paths.
			tcpClient.Close()
		End Try
        tcpClient = Nothing
	End Function

    '------------------------
    'Cette fonction retourne le numéro de version du dernier release d'PrileTor sur la webpage
    '------------------------
    Public Function Web_GetVersion() As sPrileTor_Version
        ' This clears all three fields, so a failed download or parse leaves them as Nothing.
        Web_GetVersion = Nothing
        Dim fileResult As String
        Dim wc As WebClient = New WebClient()
        Dim webpage As String = "http://www.exemple-editions.example/download/Get_Version.aspx"
        Try
            fileResult = wc.DownloadString(webpage)
            Dim DocXML As XmlDocument = New XmlDocument()
            ' With no resolver, the parser does not fetch external DTDs or entities named in the
            ' downloaded document.
            DocXML.XmlResolver = Nothing
            DocXML.LoadXml(fileResult)
            ' The document is expected to have a first child whose own first child is an element
            ' holding version_number, version_information and download_url. Only the first match
            ' of each is read.
            With CType(DocXML.FirstChild.FirstChild, XmlElement)
                Web_GetVersion.Version_Number = .GetElementsByTagName("version_number").Item(0).InnerText
                Web_GetVersion.Version_Information = .GetElementsByTagName("version_information").Item(0).InnerText
                Web_GetVersion.Download_URL = .GetElementsByTagName("download_url").Item(0).InnerText
            End With
            DocXML = Nothing
        Catch ex As Exception
            ' Errors are shown in a message box and not rethrown, so the caller receives the
            ' cleared structure.
            MsgBox(ex.Message & " " & ex.Source)
            wc = Nothing
        End Try
        wc = Nothing
    End Function

    '---------------------------------
    'Cette fonction effectue les mises à jours
    '---------------------------------
    Public Function Web_Update(ByVal ShowError As Boolean, Optional ByVal MAJ_Auto As Boolean = False) As Boolean
        ' With this in effect, a runtime error in any later statement moves on to the next
        ' statement instead of leaving the function.
        On Error Resume Next
        Dim MAJ_ExpireDateTime As DateTime = Nothing
		MAJ_ExpireDateTime = Nothing
		If IsDemo() = True Then
			' In demo mode the expiry is always one month ahead, so the expiry check below never
			' stops a demo.
			MAJ_ExpireDateTime = DateAdd(DateInterval.Month, 1, Now)
		Else
			' A serial value beginning with "ERR" falls back to the date stored in the registry. A
			' value of 0 there ends with the licence message, shown only when ShowError is True.
			If GetSerialInfo(eSerialInfo.MAJ_Expire).StartsWith("ERR") = True Then
				If Val(GetRegistryInfo(eParametre.MAJ_Expire)) = 0 Then
					If ShowError = True Then
                        MsgBox("Votre licence comporte un problème, merci de nous contacter.")
					End If
					Return False
				Else
					MAJ_ExpireDateTime = CDate(GetRegistryInfo(eParametre.MAJ_Expire))
				End If
			Else
				MAJ_ExpireDateTime = CDate(GetSerialInfo(eSerialInfo.MAJ_Expire))
			End If
		End If
		' An expired licence ends the function whatever ShowError is, after offering to open the
		' renewal page in the default browser.
		If (Now > MAJ_ExpireDateTime) Then
			Dim msg As String = "Votre licence ne vous permet plus de faire les mises à jour du logiciel." & vbNewLine & vbNewLine
			msg &= "Souhaitez-vous renouveller votre licence maintenant ? " & vbNewLine & vbNewLine
			msg &= "Si vous ne souhaitez plus voir ce message veuillez désactiver les mises à jour automatique dans la configuration du logiciel."
            If MsgBox(msg, MsgBoxStyle.YesNo, "Mises à jour") = MsgBoxResult.Yes Then
				System.Diagnostics.Process.Start("http://www.exemple-editions.example/boutique/renew.aspx")
			End If
			Return False
		End If
		If Ping("exemple-editions.example", 80) = False Then
			If ShowError = True Then
                MsgBox("Impossible de joindre le serveur de Exemple-Editions, veuillez vérifier votre connection à internet ou ressayez plus tard.")
			End If
			Return False
		End If
        Dim MiseA_Jour_Version As String
        Dim Version As sPrileTor_Version = Web_GetVersion()
        If Not IsNothing(Version) Then
            MiseA_Jour_Version = Version.Version_Number
        Else
            MiseA_Jour_Version = Application_Version
        End If
        ' An empty published version is treated as the current one, so an unreadable version file
        ' counts as "already up to date".
        If MiseA_Jour_Version = "" Then
            MiseA_Jour_Version = Application_Version
        End If
		' This is an exact string comparison, so any published version that differs from
		' Application_Version counts as an update.
		If MiseA_Jour_Version = Application_Version Then
			If ShowError = True Then
                MsgBox("Votre version est déja à jour, veuillez ressayer d'ici quelques jours.")
			End If
			Return False
		End If
		' When ShowError is False, the user is asked first. When it is True, the MAJ_Auto flag is
		' saved under MAJ_IS and the updater opens directly.
		If ShowError = False Then
            If MsgBox("Une mise à jour est disponible du logiciel, souhaitez-vous le mettre à jour ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
				UPDATER_Afficher()
			End If
		Else
			SetConfigValeur("MAJ_IS", BoolToInt(MAJ_Auto))
			UPDATER_Afficher()
		End If
	End Function

	'----------------------------
	'Cette fonction affiche l'outil de mise à jour
	'----------------------------
    Private Sub UPDATER_Afficher()
		' The update form is shown modally and disposed as soon as it closes.
		Dim MyFrm As New frmUPDATER_Progession
		MyFrm.ShowDialog()
		MyFrm.Dispose()
		MyFrm = Nothing
	End Sub

End Module
