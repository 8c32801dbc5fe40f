' Stands in for the publisher's update web server (www.exemple-editions.example), from which
' ModUpdater reads the latest version and frmUPDATER_Progession downloads it. A small HTTP server
' (HttpListener) that the program reaches as its HTTP proxy (src/App.config, defaultProxy): it
' answers only requests for the update host, from this machine, and refuses every other host with
' 502, so the licence servers stay refused.
' What it serves comes from a folder holding version.txt:
'   line 1: the version number; line 2: the name of the update file, in the same folder;
'   the following lines: the version information (HTML), shown by the update window.
' GET http://www.exemple-editions.example/download/Get_Version.aspx gives the version XML
' (version_number, version_information, download_url) and download_url points at
' http://www.exemple-editions.example/download/<update file>, which gives the file.
' Start: mono Stubs.exe update-server <folder> [port]   (port 8765 by default)
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading
Imports System.Xml

Public Class UpdateServer
    Public Const Hote As String = "www.exemple-editions.example"
    Public Const PageVersion As String = "/download/Get_Version.aspx"

    Private ReadOnly Dossier As String
    Private ReadOnly Ecoute As New HttpListener()
    Private Boucle As Thread
    Private Minuterie As Timer

    Public ReadOnly Property Port As Integer

    Public Sub New(Dossier As String, Optional Port As Integer = 8765)
        Me.Dossier = Dossier
        Me.Port = Port
    End Sub

    ''' <summary>Starts serving; with DureeMax (seconds) above 0 the server stops by itself after it.</summary>
    Public Sub Start(Optional DureeMax As Integer = 0)
        ' A proxied request names the update host, not this address, so the prefix takes any
        ' host; requests from other machines are refused in Repondre.
        Ecoute.Prefixes.Add("http://*:" & Port & "/")
        Ecoute.Start()
        Boucle = New Thread(AddressOf Ecouter)
        Boucle.IsBackground = True
        Boucle.Start()
        If DureeMax > 0 Then Minuterie = New Timer(Sub(Etat) [Stop](), Nothing, DureeMax * 1000, Timeout.Infinite)
    End Sub

    Public Sub [Stop]()
        SyncLock Ecoute
            If Ecoute.IsListening Then Ecoute.Close()
        End SyncLock
    End Sub

    ''' <summary>Waits until the server has stopped.</summary>
    Public Sub Attendre()
        Boucle.Join()
    End Sub

    Private Sub Ecouter()
        Do
            Dim Contexte As HttpListenerContext
            Try
                Contexte = Ecoute.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            Try
                Repondre(Contexte)
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
                Contexte.Response.Abort()
            End Try
        Loop
    End Sub

    Private Sub Repondre(Contexte As HttpListenerContext)
        Dim Requete As HttpListenerRequest = Contexte.Request
        Dim Reponse As HttpListenerResponse = Contexte.Response
        Dim Chemin As String = Uri.UnescapeDataString(Requete.Url.AbsolutePath)
        Console.WriteLine(Requete.HttpMethod & " " & Requete.RawUrl)

        If Not IPAddress.IsLoopback(Requete.RemoteEndPoint.Address) Then
            Reponse.StatusCode = 403
        ElseIf Not String.Equals(Requete.Url.Host, Hote, StringComparison.OrdinalIgnoreCase) Then
            Reponse.StatusCode = 502
        Else
            Dim Lignes() As String = File.ReadAllLines(Path.Combine(Dossier, "version.txt"), Encoding.UTF8)
            Dim Fichier As String = Lignes(1).Trim()
            If Chemin = PageVersion Then
                ' No declaration: ModUpdater reads the document's first node as the root. WebClient
                ' decodes with the machine's default encoding, so characters beyond ASCII are sent
                ' as character references.
                Dim Xml As New MemoryStream()
                Using Ecrit As XmlWriter = XmlWriter.Create(Xml, New XmlWriterSettings With {.OmitXmlDeclaration = True, .Encoding = Encoding.ASCII})
                    Ecrit.WriteStartElement("priletor")
                    Ecrit.WriteStartElement("version")
                    Ecrit.WriteElementString("version_number", Lignes(0).Trim())
                    Ecrit.WriteElementString("version_information", String.Join(vbCrLf, Lignes, 2, Lignes.Length - 2))
                    Ecrit.WriteElementString("download_url", "http://" & Hote & "/download/" & Uri.EscapeDataString(Fichier))
                    Ecrit.WriteEndElement()
                    Ecrit.WriteEndElement()
                End Using
                Envoyer(Reponse, "text/xml; charset=us-ascii", Xml.ToArray())
            ElseIf Chemin = "/download/" & Fichier Then
                Envoyer(Reponse, "application/octet-stream", File.ReadAllBytes(Path.Combine(Dossier, Fichier)))
            Else
                Reponse.StatusCode = 404
            End If
        End If
        Reponse.Close()
    End Sub

    Private Shared Sub Envoyer(Reponse As HttpListenerResponse, Type As String, Octets As Byte())
        Reponse.ContentType = Type
        Reponse.ContentLength64 = Octets.Length
        Reponse.OutputStream.Write(Octets, 0, Octets.Length)
    End Sub

    ''' <summary>mono Stubs.exe update-server &lt;folder&gt; [port]: serves until the process ends.</summary>
    Public Shared Sub Main(args As String())
        If args.Length < 2 OrElse args(0) <> "update-server" Then
            Console.Error.WriteLine("usage: Stubs.exe update-server <dossier> [port]")
            Environment.ExitCode = 1
            Exit Sub
        End If
        Dim Serveur As New UpdateServer(args(1), If(args.Length > 2, CInt(args(2)), 8765))
        Serveur.Start()
        Console.WriteLine("Serveur de mise à jour (" & Hote & ") sur le port " & Serveur.Port)
        Serveur.Attendre()
    End Sub
End Class
