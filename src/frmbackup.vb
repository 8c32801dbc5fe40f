Imports System.IO

''' <summary>
''' Lets the user set up backups of the database file and the shared folder, run a backup now, and
''' restore from a local archive or from the FTP server. Saved settings are loaded into the check
''' boxes, period list and destination when the form opens, and written back only by the validate
''' button. A backup builds a dated zip in the chosen folder, or in the temp folder when file backup
''' is off, then can upload it as "backup.zip". Both restore paths go through Restaurer, which sets
''' mRestaurationOk; the caller reads that flag afterwards to decide whether to ask for a restart.
''' </summary>
Public Class frmbackup
    ''' <summary>
    ''' Result of the last Restaurer call: reset to False before extraction and set True only after
    ''' both extraction steps succeed, so callers must read it right after Restaurer returns.
    ''' </summary>
    Private mRestaurationOk As Boolean

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub cmdEmplacement_Load(ByVal Sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdEmplacement_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmdEmplacement.Click
        Dim Rep As String
        ' The dialog opens at the current destination; an empty result, as on cancel, leaves the
        ' text box as it was.
        Rep = SelectFolder(Me.txtDestination.Text, "Veuillez sélectionner la destination de vos sauvegardes par défaut", True)
        If Rep <> "" Then Me.txtDestination.Text = Rep
    End Sub

    Private Sub frmbackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Config As ClsConfigXML

        Me.AllarexGroupBox1.SendToBack()

        ' When this registration check fails, no saved settings are loaded and the controls keep
        ' their designer defaults.
        If ModLicence.CheckRegistration03 = False Then Exit Sub

        Config = New ClsConfigXML
        ' Only a stored "1" checks the box; any other stored string leaves it unchecked.
        Me.chkBackup.Checked = CType(IIf(Config.GetValue("backup", "isbackup") = "1", True, False), Boolean)
        Me.chkBackupFichier.Checked = CType(IIf(Config.GetValue("backup", "isfichier") = "1", True, False), Boolean)
        ' The internet option can only be on when IsSerialInternet allows it, and it is editable
        ' only while backups as a whole are on.
        If IsSerialInternet() = True Then
            Me.chkBackupInternet.Checked = CType(IIf(Config.GetValue("backup", "isinternet") = "1", True, False), Boolean)
            Me.chkBackupInternet.Enabled = Me.chkBackup.Checked
        Else
            Me.chkBackupInternet.Checked = False
            Me.chkBackupInternet.Enabled = False
        End If
        Dim destination As String = Config.GetValue("backup", "destination")
        Me.cmbPeriodicite.SelectedItem = Config.GetValue("backup", "periode")
        Me.txtDestination.Text = destination
        Config = Nothing
    End Sub

    Private Sub chkBackup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBackup.CheckedChanged
        Dim bState As Boolean = Me.chkBackup.Checked
        Me.cmbPeriodicite.Enabled = bState
        Me.chkBackupFichier.Enabled = bState
        ' The internet box is disabled first and re-enabled only when backups are on and
        ' IsSerialInternet is True, so turning backups off always locks it.
        Me.chkBackupInternet.Enabled = False
        If bState = True Then
            If IsSerialInternet() = True Then
                Me.chkBackupInternet.Enabled = True
            End If
            ' The destination controls follow the file-backup box, but only while backups as a
            ' whole are on.
            If Me.chkBackupFichier.Checked = True Then
                Me.txtDestination.Enabled = True
                Me.cmdEmplacement.Enabled = True
            Else
                Me.txtDestination.Enabled = False
                Me.cmdEmplacement.Enabled = False
            End If
        Else
            Me.txtDestination.Enabled = False
            Me.cmdEmplacement.Enabled = False
        End If
    End Sub

    Private Sub chkBackupFichier_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBackupFichier.CheckedChanged
        Dim bState As Boolean
        bState = Me.chkBackupFichier.Checked
        Me.txtDestination.Enabled = bState
        Me.cmdEmplacement.Enabled = bState
    End Sub

    Private Sub cmdFermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFermer.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes every setting as shown, including those of disabled controls; check boxes are stored
    ''' as "1" or "0", matching what the Load handler reads.
    ''' </summary>
    Private Sub cmdValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValider.Click
        Dim Config As New ClsConfigXML
        Config.SetValue("backup", "isbackup", CStr(IIf(Me.chkBackup.Checked = True, "1", "0")))
        Config.SetValue("backup", "isfichier", CStr(IIf(Me.chkBackupFichier.Checked = True, "1", "0")))
        Config.SetValue("backup", "isinternet", CStr(IIf(Me.chkBackupInternet.Checked = True, "1", "0")))
        Config.SetValue("backup", "destination", Me.txtDestination.Text)
        Config.SetValue("backup", "periode", CStr(Me.cmbPeriodicite.SelectedItem))
        Config = Nothing
        Me.Close()
    End Sub

    Private Sub cmdSauvegarder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSauvegarder.Click
        Dim FileName As String
        Dim DestPath As String
        Dim Bck As Integer
        Dim Config As ClsConfigXML
        ' The status label is cleared and DoEvents lets it repaint before the long synchronous
        ' work below.
        Me.lblAvancement.Text = ""
        Me.lblAvancement.ForeColor = Color.Black
        Application.DoEvents()
        ' The on-screen box is checked, not the saved setting, so an unsaved change is enough to
        ' allow a run.
        If Me.chkBackup.Checked <> True Then
            MsgBox("Veuillez activer les sauvegardes sur ce poste avant d'effectuer une sauvegarde !")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        Bck = 0
        Config = New ClsConfigXML
        Me.lblAvancement.Text = "Initialisation de la sauvegarde..."
        Application.DoEvents()
        'DetermineFileName
        If Me.chkBackupFichier.Checked = True Then
            If Directory.Exists(Me.txtDestination.Text) = False Then
                MsgBox("Le chemin de destinatation de la sauvegarde est incorrect !")
                Me.lblAvancement.Text = ""
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            DestPath = txtDestination.Text
            ' A trailing backslash is added so that plain concatenation with the file name gives a
            ' valid path.
            If DestPath.EndsWith("\") = False Then DestPath = DestPath & "\"
        Else
            DestPath = Path.GetTempPath()
        End If
        Dim Log As ClsDatabase
        Log = New ClsDatabase("")
        ' The history entry is written before the zip is built, so it exists even when compression
        ' fails.
        Call AjouterHistorique("", "Création d'une sauvegarde", 0, 0, Log)
        Log.Dispose()
        Log = Nothing
        ' The counter grows until the name is free: if the dated names ending _000.zip and
        ' _001.zip exist, Bck stops at 2 and the new file ends with _002.zip.
        Do While File.Exists(DestPath & FormatDateBackup(Now) & "_" & Bck.ToString.PadLeft(3, CType("0", Char)) & ".zip") = True
            Bck = Bck + 1
        Loop
        FileName = DestPath & FormatDateBackup(Now) & "_" & Bck.ToString.PadLeft(3, CType("0", Char)) & ".zip"
        'Create a zip file
        Me.lblAvancement.Text = "Compression de la sauvegarde..."
        Application.DoEvents()
        Try
            Dim Zip As clsZip
            ' The archive holds the database file plus the whole shared folder, which is what
            ' Restaurer extracts back.
            Zip = New clsZip(FileName, "<ZIP_PASSWORD>")
            'Add the databse to the zip file
            Zip.AddFile(BDPath, "")
            'Add All xml file
            Zip.AddFolder(SharedPath, "")
            Zip.CreateZip()
        Catch ex As Exception
            Me.lblAvancement.Text = "Impossible d'effectuer la sauvegarde : " & ex.Message
            Me.lblAvancement.ForeColor = Color.Red
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' And evaluates both sides, so IsSerialInternet is called even when the box is unchecked.
        If Me.chkBackupInternet.Checked = True And IsSerialInternet() = True Then
            Me.lblAvancement.Text = "Copie de la sauvegarde sur internet..."
            Application.DoEvents()
            'Connect to ftp
            Try
                Dim Ftp As FtpConnection
                Ftp = New FtpConnection
                ' The login comes from GetPcId(False) and GetFtpPassword; the server name is read
                ' from the saved "server" setting.
                Ftp.Username = GetPcId(False)
                Ftp.Password = GetFtpPassword()
                Ftp.Port = CStr(21)
                Ftp.HostName = Config.GetValue("backup", "server")
                Ftp.Source = FileName
                ' The remote name is fixed, so each upload targets the same "backup.zip", which
                ' MenuItem2 later downloads.
                Ftp.Destination = "backup.zip"
                If Ftp.UploadFile() = False Then
                    Me.lblAvancement.Text = "Impossible d'effectuer le transfert !"
                    Me.lblAvancement.ForeColor = Color.Red
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                Ftp = Nothing
            Catch ex As Exception
                Me.lblAvancement.Text = "Impossible de copier la sauvegarde vers internet : " & ex.Message
                Me.lblAvancement.ForeColor = Color.Red
                Me.Cursor = Cursors.Default
                ' In temp-folder mode the zip is removed so no stray archive is left; errors
                ' during deletion are ignored.
                If Me.chkBackupFichier.Checked = False Then
                    Try
                        System.IO.File.Delete(FileName)
                    Catch exDel As Exception

                    End Try
                End If
                Exit Sub
            End Try
        End If

        ' Only reached after a successful upload or when internet backup is off; in temp mode the
        ' zip has no further use.
        If Me.chkBackupFichier.Checked = False Then
            Me.lblAvancement.Text = "Suppression des fichiers temporaires..."
            Application.DoEvents()
            Try
                System.IO.File.Delete(FileName)
            Catch ex As Exception

            End Try
        End If
        ' The last-backup stamp is written only on this success path.
        Config.SetValue("backup", "lastbackup", FormatDate(Now))
        Config = Nothing
        Me.Cursor = Cursors.Default
        Me.lblAvancement.Text = "Sauvegarde terminée !"
    End Sub

    Private Sub cmdRestaurer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestaurer.Click
        ' The menu opens just below the button, centered: for a 120 by 30 button the point is (60,
        ' 30).
        Me.mnuRestaurer.Show(Me.cmdRestaurer, New Point(Me.cmdRestaurer.Width \ 2, Me.cmdRestaurer.Height))
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim File As String
        ' SelectZip returns an empty string when nothing is chosen, and then no restore is run.
        File = SelectZip()
        Me.Cursor = Cursors.WaitCursor
        If File <> "" Then
            Restaurer(File)
            If mRestaurationOk = True Then
                MsgBox("Pour terminer la restauration des données vous devez redémarrer le logiciel.")
                ' ExitThread followed by End stops the whole process, so the restored files are
                ' only opened again after a restart.
                Application.ExitThread()
                End
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Restaurer(ByVal Fichier As String)
        ' On an empty name the method returns before mRestaurationOk is reset, so the flag keeps
        ' its previous value.
        If Fichier = "" Then Exit Sub
        Me.lblAvancement.Text = "Restauration physique..."
        Application.DoEvents()
        ' Del has two slots and only index 1 is set to the database file name; the same array is
        ' passed to ExtractAll and then used to extract that one entry into the database's own
        ' folder.
        Dim Zip As clsZip, Del(1) As String
        Zip = New clsZip(Fichier, "<ZIP_PASSWORD>")
        Del(1) = "basedonnee.mdb"
        mRestaurationOk = False
        Try
            Zip.ExtractAll(SharedPath, Del)
            Zip.Extract(Del(1), Path.GetDirectoryName(BDPath))
            mRestaurationOk = True
        Catch ex As Exception
            MsgBox("Impossible d'effectuer la restauration. Assurez-vous que tous les utilisateurs ne sont pas connectés au logiciel : " & vbCrLf & "Erreur : " & ex.Message)
            Exit Sub
        End Try
        Dim Log As ClsDatabase
        Log = New ClsDatabase("")
        Call AjouterHistorique("", "Restauration d'une sauvegarde", 0, 0, Log)
        Log.Dispose()
        Log = Nothing
    End Sub

    ''' <summary>
    ''' Downloads "backup.zip" from the configured server into a unique temp file, restores from it,
    ''' then deletes the temp file whatever the result.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim FileName As String
        Dim DestPath As String
        Dim Bck As Integer
        Dim Config As ClsConfigXML
        Me.lblAvancement.Text = ""
        Me.lblAvancement.ForeColor = Color.Black
        Application.DoEvents()

        If IsSerialInternet() <> True Then
            MsgBox("Votre licence ne permet pas sauvegarder vos données sur internet !")
            Exit Sub
        End If

        ' Any error reading or converting the expiry info is swallowed and the download goes
        ' ahead.
        Try
            If CType(GetSerialInfo(eSerialInfo.Internet_Expire), Date) > Now Then
                MsgBox("Votre licence ne permet pas sauvegarder vos données sur internet !")
                Exit Sub
            End If
        Catch ex As Exception

        End Try

        Me.Cursor = Cursors.WaitCursor

        Bck = 0
        Me.lblAvancement.Text = "Initialisation de la restauration..."
        Application.DoEvents()
        DestPath = Path.GetTempPath()
        ' Uses the same naming loop as a backup, so the download never overwrites an existing temp
        ' archive.
        Do While File.Exists(DestPath & FormatDateBackup(Now) & "_" & Bck.ToString.PadLeft(3, CType("0", Char)) & ".zip") = True
            Bck = Bck + 1
        Loop
        FileName = DestPath & FormatDateBackup(Now) & "_" & Bck.ToString.PadLeft(3, CType("0", Char)) & ".zip"
        Me.lblAvancement.Text = "Téléchargement de la sauvegarde..."
        Application.DoEvents()
        Config = New ClsConfigXML

        Dim Ftp As FtpConnection
        Ftp = New FtpConnection
        Ftp.Username = GetPcId(False)
        Ftp.Password = GetFtpPassword()
        Ftp.Port = CStr(21)
        Ftp.HostName = Config.GetValue("backup", "server")
        Ftp.Source = "backup.zip"
        Ftp.Destination = FileName
        ' On a failed download the method stops before Restaurer, so mRestaurationOk is not
        ' changed.
        If Ftp.DownloadFile() = False Then
            Me.lblAvancement.Text = "Impossible d'effectuer le transfert !"
            Me.lblAvancement.ForeColor = Color.Red
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Config = Nothing
        Ftp = Nothing
        Restaurer(FileName)
        Try
            System.IO.File.Delete(FileName)
        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Default
        ' Unlike the local restore, only ExitThread is called here, with no End after it.
        If mRestaurationOk = True Then
            MsgBox("Pour terminer la restauration des données vous devez redémarrer le logiciel.")
            Application.ExitThread()
        End If
    End Sub

    Private Sub cmdValider_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValider.Load

    End Sub

    Private Sub mnuRestaurer_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestaurer.Popup

    End Sub

    Private Sub cmdSauvegarder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSauvegarder.Load

    End Sub

End Class
