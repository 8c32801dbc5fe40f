' Builds and reads ZIP archives with SharpZipLib. Callers queue disk files into a one-based table
' through AddFile, AddFiles or AddFolder, then CreateZip writes every queued file into the archive
' path given to the constructor, using the shared password and compression level. Extract and the
' two ExtractAll overloads reopen that same archive, walk its entries in order with a
' ZipInputStream, create any needed subfolders and overwrite existing files. They skip any entry
' whose target path resolves outside the destination folder, as judged by IsInsideFolder. Each
' operation shows a small progress window while it works.
Option Explicit On

Imports System.IO
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' Compression fichier ZIP
''' </summary>
Public Class clsZip

    ''' <summary>
    ''' CreateZip passes the value as the level but clamps it to 9. None writes at level 0, Standard
    ''' at 5, and Maximum (10) at 9.
    ''' </summary>
    Public Enum eCompression
        None = 0
        Standard = 5
        Maximum = 10
    End Enum

    Private _Password As String
    Private _Zip_File As String
    ''' <summary>
    ''' The default of 6 matches no named member, so Compression can return a value outside the
    ''' enum. CreateZip still uses it as level 6.
    ''' </summary>
    Private _Compression As eCompression = 6
    ''' <summary>
    ''' The table is one-based. Slot 0 is never filled, and NbFiles is both the number of queued
    ''' files and the last valid index.
    ''' </summary>
    Private Files() As sFiles
    Private NbFiles As Integer
    ''' <summary>
    ''' Sets the byte count of the copy buffer in CreateZip and the Maximum of the extraction
    ''' progress bars.
    ''' </summary>
    Private UnByte As Long = 1024

    Public Structure sFiles
        Dim PhysicalFile As String      ' Chemin complet du fichier à mettre dans le Zip
        Dim MappedFile As String        ' Chemin complet mappé, qui sera celui dans le Zip
    End Structure

    ''' <summary>
    ''' Only stores the path and password. The archive is neither opened nor checked until CreateZip
    ''' or an extraction runs.
    ''' </summary>
    Public Sub New(ByVal Zip_File As String, Optional ByVal Password As String = "")
        _Zip_File = Zip_File
        _Password = Password
        NbFiles = 0
        ' ReDim Files(0) creates the single unused slot 0, so the first AddFile writes to index 1.
        ReDim Files(NbFiles)
    End Sub

    ''' <summary>
    ''' Nom du fichier zip
    ''' </summary>
    Public ReadOnly Property ZipFile() As String
        Get
            Return _Zip_File
        End Get

    End Property

    ''' <summary>
    ''' Mode de compression
    ''' </summary>
    Public Property Compression() As eCompression
        Get
            Return _Compression
        End Get

        Set(ByVal value As eCompression)
            _Compression = value
        End Set
    End Property

    ''' <summary>
    ''' Mot de passe de la sauvegarde
    ''' </summary>
    Public Property Password() As String
        Get
            Return _Password
        End Get

        Set(ByVal value As String)
            _Password = value
        End Set
    End Property

    ''' <summary>
    ''' Ajoute un fichier a zipper
    ''' </summary>
    ''' <param name="PhysicalFile">Chemin physique du fichier</param>
    ''' <param name="MappedFile">Chemin mappé dans le Zip</param>
    Public Sub AddFile(ByVal PhysicalFile As String, Optional ByVal MappedFile As String = "")

        ' Each call grows the array by one slot and copies the existing entries, then fills the
        ' new last slot.
        NbFiles += 1
        ReDim Preserve Files(NbFiles)

        If MappedFile = "" Then
            ' Keeps the text after the last backslash, so "C:\Data\a.txt" is stored as "a.txt".
            ' With no backslash, LastIndexOf gives -1, +1 gives 0, and the whole string is used.
            MappedFile = PhysicalFile.Substring(PhysicalFile.LastIndexOf("\") + 1)
        End If

        ' Maj de la table
        Files(NbFiles).PhysicalFile = PhysicalFile
        ' Names are not checked for duplicates, so two files with the same MappedFile are both
        ' queued.
        Files(NbFiles).MappedFile = MappedFile

    End Sub

    ''' <summary>
    ''' Ajoute un dossier à zipper
    ''' </summary>
    ''' <param name="Folder">chemin du dossier</param>
    ''' <param name="MappedPath">Chemin Mappé dans le Zip</param>
    Public Sub AddFolder(ByVal Folder As String, Optional ByVal MappedPath As String = "")

        Dim Folders() As String
        Dim s As String

        ' Appends a backslash so that later concatenation gives "sub\name". An empty MappedPath
        ' stays empty, which puts the folder's own files at the archive root.
        If MappedPath <> "" Then
            If MappedPath.EndsWith("\") = False Then MappedPath = MappedPath & "\"
        End If
        ' Queues this folder's files first, then recurses into each subfolder with the mapped path
        ' extended by the subfolder's name. AddFolder("C:\D", "bak") maps C:\D\x.txt to
        ' "bak\x.txt", and C:\D\S\y.txt to "bak\S\y.txt" through the recursive call with "bak\S".
        AddFiles(Folder, MappedPath)
        Folders = Directory.GetDirectories(Folder)

        For Each s In Folders
            AddFolder(s, MappedPath & s.Substring(s.LastIndexOf("\") + 1))
        Next s

    End Sub

    ''' <summary>
    ''' Charge les fichiers d'un dossier
    ''' </summary>
    ''' <param name="Folder">Chemin physique du dossier</param>
    ''' <param name="MappedPath">Chemin Mappé dans le Zip</param>
    Public Sub AddFiles(ByVal Folder As String, Optional ByVal MappedPath As String = "")

        Dim Fichiers() As String
        Dim s As String

        ' GetFiles lists only the folder's immediate files. AddFolder provides the recursion.
        Fichiers = Directory.GetFiles(Folder)

        If MappedPath <> "" Then
            If MappedPath.EndsWith("\") = False Then MappedPath = MappedPath & "\"
        End If
        For Each s In Fichiers
            ' Path.GetFileName strips the directory part, so only the file's own name is appended
            ' to the mapped prefix.
            AddFile(s, MappedPath & Path.GetFileName(s))
        Next s
    End Sub

    ''' <summary>
    ''' Crée le fichier Zip
    ''' </summary>
    Public Sub CreateZip()

        Dim ProgressBar As frmProgession
        Dim MyStream As FileStream
        Dim Stream As FileStream
        Dim ZipStream As ZipOutputStream
        Dim Entry As ZipEntry
        Dim Buffer() As Byte
        Dim ReadSize As Integer
        Dim i As Integer

        ProgressBar = New frmProgession
        ProgressBar.ProgressBar.Minimum = 0
        ' Value runs from 1 to NbFiles in the loop, so a Maximum of NbFiles + 1 keeps every
        ' assignment in range.
        ProgressBar.ProgressBar.Maximum = NbFiles + 1
        ProgressBar.ProgressBar.Value = 0
        ProgressBar.Show()

        Try

            ' File.Create replaces any existing archive at this path.
            MyStream = File.Create(_Zip_File)

            ' In VB the bound is the upper index, so this buffer holds 1025 bytes.
            Buffer = New [Byte](UnByte) {}

            ReadSize = 1

            ZipStream = New ZipOutputStream(MyStream)
            ' Starts at 1 because slot 0 of the table is never used.
            For i = 1 To NbFiles
                ProgressBar.ProgressBar.Value = i
                Stream = New FileStream(Files(i).PhysicalFile, FileMode.Open, FileAccess.Read)
                Entry = New ZipEntry(Files(i).MappedFile)
                ' A zero-length file gets no entry at all, so it is left out of the archive. Its
                ' stream is still closed below.
                If Stream.Length > 0 Then
                    ZipStream.Password = _Password
                    ZipStream.PutNextEntry(Entry)
                    ' The clamp turns Maximum (10) into 9 and passes 0, 5 and the default 6
                    ' through unchanged.
                    ZipStream.SetLevel(Math.Min(CInt(_Compression), 9))
                    Dim pos As Integer = 0
                    Try
                        ' Read can return fewer bytes than the buffer holds, so pos advances by
                        ' the count actually read until it reaches the file's Length.
                        Do While pos < Stream.Length
                            ReadSize = Stream.Read(Buffer, 0, Buffer.Length)
                            ZipStream.Write(Buffer, 0, ReadSize)
                            pos += ReadSize
                        Loop
                    Catch ex As Exception
                        Throw ex
                    End Try
                End If
                Stream.Close()
            Next i
            ' Finish writes the archive's closing directory records. Close then releases the
            ' output.
            ZipStream.Finish()
            ZipStream.Close()

        Catch ex As Exception
            ' Any failure is shown in a message box and is not rethrown, so the caller returns
            ' normally even when the archive is incomplete.
            If Stream IsNot Nothing Then Stream.Close()
            If MyStream IsNot Nothing Then MyStream.Close()
            MsgBox("Impossible de compresser la sauvegarde : " & ex.Message)
        End Try

        ' Runs after both the success path and the error path, so the progress window is always
        ' removed.
        ProgressBar.Close()
        ProgressBar.Dispose()
        ProgressBar = Nothing

    End Sub

    ''' <summary>
    ''' Extraction d'un fichier du Zip
    ''' </summary>
    ''' <param name="FileToExtract">Fichier à extraire</param>
    ''' <param name="Folder">Dossier ou le fichier sera placé</param>
    Public Sub Extract(ByVal FileToExtract As String, ByVal Folder As String)

        Dim Stream As ZipInputStream
        Dim Entry As ZipEntry
        Dim Trouvé As Boolean = False

        ' An empty entry name or destination makes the method return without opening the archive.
        If FileToExtract = "" Then Exit Sub
        If Folder = "" Then Exit Sub

        ' The trailing backslash lets the later concatenations form paths like Folder\name.
        If Folder.EndsWith("\") = False Then Folder = Folder & "\"

        ' Existe ?
        Dim ProgressBar As Form = Nothing
        Dim aStream As FileStream = Nothing
        ' The archive is opened before the Try, so a missing or unreadable archive throws straight
        ' to the caller without the cleanup below.
        Stream = New ZipInputStream(File.OpenRead(_Zip_File))
        Try
        Stream.Password = _Password

        ' Entries are read in sequence and the names are compared without regard to case. On a
        ' match the stream sits at that entry's data, so the Read loop below returns only its
        ' bytes.
        Entry = Stream.GetNextEntry()
        Do Until Entry Is Nothing
            If LCase(Entry.Name) = LCase(FileToExtract) Then
                Trouvé = True
                Exit Do
            End If
            Entry = Stream.GetNextEntry()
        Loop

        ' The method returns silently when the name is absent or would resolve outside Folder.
        If Trouvé = False OrElse IsInsideFolder(Folder, Folder & FileToExtract) = False Then
            Stream.Close()
            Exit Sub
        End If

        ' Création des sous répertoire
        Dim ss() As String
        Dim LeDossier As String
        Dim i As Integer

        ' Splits only on backslash and creates each missing prefix folder in turn. For
        ' "a\b\c.txt", ss is {a, b, c.txt}, so Folder\a\ and then Folder\a\b\ are created, and the
        ' last element is treated as the file.
        ss = FileToExtract.Split("\")
        For i = 0 To ss.Length - 2
            If Directory.Exists(Folder & String.Join("\", ss, 0, i + 1)) = False Then
                LeDossier = Folder
                For x As Integer = 0 To i
                    LeDossier &= ss(x) & "\"
                Next
                Directory.CreateDirectory(LeDossier)
            End If
        Next i

        ' S'il existe, on le tue
        If File.Exists(Folder & FileToExtract) Then
            Try
                File.Delete(Folder & FileToExtract)
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' The progress window is built in code: a plain Form with a single ProgressBar docked to
        ' fill it.
        ProgressBar = New Form
        ' Met en place une UI graphique simple
        Dim theProgressBar As New ProgressBar

        ' Adjust the form's properties
        ProgressBar.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        ProgressBar.ClientSize = New System.Drawing.Size(450, 18)
        ProgressBar.ControlBox = False
        ProgressBar.FormBorderStyle = FormBorderStyle.FixedToolWindow
        ProgressBar.ShowInTaskbar = False
        ProgressBar.StartPosition = FormStartPosition.CenterScreen
        ProgressBar.Text = "Traitement en cours"
        ProgressBar.TopMost = True
        ProgressBar.ResumeLayout(False)

        ' and adjust the ProgressBar's properties
        With theProgressBar
            .Dock = DockStyle.Fill
            .Location = New System.Drawing.Point(0, 0)
            .Name = "ProgressBar"
            .Size = New System.Drawing.Size(450, 18)
            .TabIndex = 0
        End With

        theProgressBar.Minimum = 0
        ' The bar counts 2049-byte chunks rather than a percentage. It wraps to 0 after 1024
        ' chunks, so it shows activity only.
        theProgressBar.Maximum = UnByte
        theProgressBar.Value = 0

        ' Add the ProgressBar to the Controls collection
        ' and show our progress bar dialog
        ProgressBar.Controls.Add(theProgressBar)
        ProgressBar.Show()


        ' Exctraction du fichier
        Dim iSize As Integer = 2048
        ' The declared bound 2048 gives a 2049-byte array, and Read is asked for its full Length.
        Dim Contenu(iSize) As Byte
        aStream = File.Create(Folder & FileToExtract)
        Do
            ' Read returns 0 once the current entry's data is exhausted, which ends the loop.
            iSize = Stream.Read(Contenu, 0, Contenu.Length)
            If iSize > 0 Then
                aStream.Write(Contenu, 0, iSize)
                theProgressBar.Value += 1
                If theProgressBar.Value = UnByte Then
                    theProgressBar.Value = 0
                End If
            Else
                Exit Do
            End If
        Loop

        aStream.Close()
        ProgressBar.Close()
        ProgressBar.Dispose()
        ProgressBar = Nothing

        Stream.Close()
        Catch
            ' Closes whatever is open, then rethrows with a bare Throw, which keeps the original
            ' exception and stack for the caller.
            If aStream IsNot Nothing Then aStream.Close()
            If ProgressBar IsNot Nothing Then ProgressBar.Dispose()
            Stream.Close()
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Extraction de tous les fichiers
    ''' </summary>
    ''' <param name="Folder">Dossier ou seront placés les fichiers</param>
    Public Sub ExtractAll(ByVal Folder As String)

        Dim s As String
        Dim Stream As ZipInputStream
        Dim ProgressBar As Form = Nothing
        Dim aStream As FileStream = Nothing

        If Folder = "" Then Exit Sub

        If Folder.EndsWith("\") = False Then Folder = Folder & "\"

        ' As in Extract, an error while opening the archive escapes before the Try.
        Stream = New ZipInputStream(File.OpenRead(_Zip_File))
        Try
        Stream.Password = _Password

        Dim Entry As ZipEntry

        Entry = Stream.GetNextEntry()

        ' Met en place une UI graphique simple
        ProgressBar = New Form

        Dim theProgressBar As New ProgressBar

        ' Adjust the form's properties
        ProgressBar.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        ProgressBar.ClientSize = New System.Drawing.Size(450, 18)
        ProgressBar.ControlBox = False
        ProgressBar.FormBorderStyle = FormBorderStyle.FixedToolWindow
        ProgressBar.ShowInTaskbar = False
        ProgressBar.StartPosition = FormStartPosition.CenterScreen
        ProgressBar.Text = "Traitement en cours"
        ProgressBar.TopMost = True
        ProgressBar.ResumeLayout(False)

        ' and adjust the ProgressBar's properties
        With theProgressBar
            .Dock = DockStyle.Fill
            .Location = New System.Drawing.Point(0, 0)
            .Name = "ProgressBar"
            .Size = New System.Drawing.Size(450, 18)
            .TabIndex = 0
        End With

        theProgressBar.Minimum = 0
        theProgressBar.Maximum = UnByte
        theProgressBar.Value = 0

        ' Add the ProgressBar to the Controls collection
        ' and show our progress bar dialog
        ProgressBar.Controls.Add(theProgressBar)
        ProgressBar.Show()

        Do Until Entry Is Nothing

            s = Entry.Name
            ' Resets the activity bar at the start of each entry.
            theProgressBar.Value = 0

            ' An entry whose resolved path leaves Folder is skipped. GetNextEntry must still be
            ' called before Continue, or the loop would test the same entry forever.
            If IsInsideFolder(Folder, Folder & s) = False Then
                Entry = Stream.GetNextEntry()
                Continue Do
            End If

            Dim ss() As String
            Dim LeDossier As String

            ' Splits on both separators, since entry names may use "/" or "\". For "docs/a/b.txt",
            ' Folder\docs\ and Folder\docs\a\ are created in turn.
            ss = s.Split("\"c, "/"c)
            LeDossier = Folder
            For i As Integer = 0 To ss.Length - 2
                LeDossier = LeDossier & ss(i)
                If LeDossier.EndsWith("\") = False Then
                    LeDossier = LeDossier & "\"
                End If
                If Directory.Exists(LeDossier) = False Then
                    Directory.CreateDirectory(LeDossier)
                End If
            Next

            If File.Exists(Folder & s) Then
                Try
                    File.Delete(Folder & s)
                Catch ex As Exception
                    Throw ex
                End Try
            End If

            ' Extraction du fichier
            Dim iSize As Integer = 2048
            Dim Contenu(iSize) As Byte
            ' The entry is written at Folder & s with its name unchanged. Any forward slashes are
            ' left to the path APIs to interpret.
            aStream = File.Create(Folder & s)

            Do
                iSize = Stream.Read(Contenu, 0, Contenu.Length)
                If iSize > 0 Then
                    aStream.Write(Contenu, 0, iSize)
                    theProgressBar.Value += 1
                    If theProgressBar.Value = UnByte Then
                        theProgressBar.Value = 0
                    End If
                Else
                    Exit Do
                End If
            Loop

            aStream.Close()

            ' Moves to the next entry. The current entry's data has already been read to its end
            ' by the loop above.
            Entry = Stream.GetNextEntry()

        Loop

        ProgressBar.Close()
        ProgressBar.Dispose()
        ProgressBar = Nothing

        Stream.Close()
        Catch
            If aStream IsNot Nothing Then aStream.Close()
            If ProgressBar IsNot Nothing Then ProgressBar.Dispose()
            Stream.Close()
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Extraction de tous les fichiers
    ''' </summary>
    ''' <param name="Folder">Dossier ou seront placés les fichiers</param>
    ''' <param name="ExcludeFiles">Liste des fichiers à exclure</param>
    Public Sub ExtractAll(ByVal Folder As String, ByVal ExcludeFiles() As String)

        Dim s As String
        Dim Stream As ZipInputStream
        Dim ProgressBar As Form = Nothing
        Dim aStream As FileStream = Nothing

        If Folder = "" Then Exit Sub

        If Folder.EndsWith("\") = False Then Folder = Folder & "\"

        Stream = New ZipInputStream(File.OpenRead(_Zip_File))
        Try
        Stream.Password = _Password

        Dim Entry As ZipEntry

        Entry = Stream.GetNextEntry()

        ' Met en place une UI graphique simple
        ProgressBar = New Form

        Dim theProgressBar As New ProgressBar

        ' Adjust the form's properties
        Dim Exclu As Boolean = False
        ProgressBar.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        ProgressBar.ClientSize = New System.Drawing.Size(450, 18)
        ProgressBar.ControlBox = False
        ProgressBar.FormBorderStyle = FormBorderStyle.FixedToolWindow
        ProgressBar.ShowInTaskbar = False
        ProgressBar.StartPosition = FormStartPosition.CenterScreen
        ProgressBar.Text = "Traitement en cours"
        ProgressBar.TopMost = True
        ProgressBar.ResumeLayout(False)

        ' and adjust the ProgressBar's properties
        With theProgressBar
            .Dock = DockStyle.Fill
            .Location = New System.Drawing.Point(0, 0)
            .Name = "ProgressBar"
            .Size = New System.Drawing.Size(450, 18)
            .TabIndex = 0
        End With

        theProgressBar.Minimum = 0
        theProgressBar.Maximum = UnByte
        theProgressBar.Value = 0

        ' Add the ProgressBar to the Controls collection
        ' and show our progress bar dialog
        ProgressBar.Controls.Add(theProgressBar)
        ProgressBar.Show()

        Do Until Entry Is Nothing

            s = Entry.Name
            theProgressBar.Value = 0

            Dim i As Integer

            Exclu = False
            ' Exclusion needs an exact, case-insensitive match on the full entry name, path
            ' included. A bare file name matches only entries at the archive root.
            For i = 0 To ExcludeFiles.Length - 1
                If LCase(s) = LCase(ExcludeFiles(i)) Then
                    Exclu = True
                    Exit For
                End If
            Next i

            ' The containment check runs only for entries not already excluded. Either way, the
            ' entry is skipped below.
            If Exclu = False AndAlso IsInsideFolder(Folder, Folder & s) = False Then
                Exclu = True
            End If

            If Exclu = False Then

                Dim ss() As String
                Dim LeDossier As String

                ss = s.Split("\"c, "/"c)
                LeDossier = Folder
                For i = 0 To ss.Length - 2
                    LeDossier = LeDossier & ss(i)
                    If LeDossier.EndsWith("\") = False Then
                        LeDossier = LeDossier & "\"
                    End If
                    If Directory.Exists(LeDossier) = False Then
                        Directory.CreateDirectory(LeDossier)
                    End If
                Next

                If File.Exists(Folder & s) Then
                    Try
                        File.Delete(Folder & s)
                    Catch ex As Exception
                        Throw ex
                    End Try
                End If

                ' Extraction du fichier
                Dim iSize As Integer = 2048
                Dim Contenu(iSize) As Byte
                aStream = File.Create(Folder & s)

                Do
                    iSize = Stream.Read(Contenu, 0, Contenu.Length)
                    If iSize > 0 Then
                        aStream.Write(Contenu, 0, iSize)
                        theProgressBar.Value += 1
                        If theProgressBar.Value = UnByte Then
                            theProgressBar.Value = 0
                        End If
                    Else
                        Exit Do
                    End If
                Loop

                aStream.Close()

            End If
            ' Runs for both extracted and skipped entries. GetNextEntry moves past an excluded
            ' entry's unread data.
            Entry = Stream.GetNextEntry()

        Loop

        ProgressBar.Close()
        ProgressBar.Dispose()
        ProgressBar = Nothing

        Stream.Close()
        Catch
            If aStream IsNot Nothing Then aStream.Close()
            If ProgressBar IsNot Nothing Then ProgressBar.Dispose()
            Stream.Close()
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Vérifie que le chemin cible reste dans le dossier de destination
    ''' </summary>
    Private Shared Function IsInsideFolder(ByVal Folder As String, ByVal Target As String) As Boolean
        ' GetFullPath resolves "." and ".." segments, so a target such as C:\Out\..\x.txt becomes
        ' C:\x.txt and fails the prefix test against C:\Out\.
        Dim Base As String = Path.GetFullPath(Folder)
        If Base.EndsWith(Path.DirectorySeparatorChar) = False Then Base = Base & Path.DirectorySeparatorChar
        Dim Full As String = Path.GetFullPath(Target)
        ' The trailing separator added to Base keeps a sibling folder such as C:\Out2\a.txt from
        ' passing for C:\Out\. The comparison ignores case, as Windows paths do.
        Return Full.StartsWith(Base, StringComparison.OrdinalIgnoreCase)
    End Function

End Class
