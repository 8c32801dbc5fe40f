''' <summary>
''' Runs the update sequence for the application as soon as the form is shown: it checks that the
''' update server is reachable, gets the version details, downloads the installer to the temp
''' folder, and then starts it and ends this process. The download runs asynchronously, and its two
''' event handlers report back only by setting the flags below. The Shown handler waits on those
''' flags in a loop that keeps pumping the message queue. The cancel button sets the same cancel
''' flag, so it can stop that wait.
''' </summary>
Public Class frmUPDATER_Progession

#Region " Declarations globales "

    Public Version_Info As New sPrileTor_Version()
    ''' <summary>
    ''' Set by the completion handler, whatever the outcome, so that the wait loop in the Shown
    ''' handler can end.
    ''' </summary>
    Dim Download_Terminer As Boolean = False
    ''' <summary>
    ''' Set by a user cancel or a failed download; it also stops the error message from being shown
    ''' twice.
    ''' </summary>
    Dim Download_Annuler As Boolean = False

    Public Sub DownloadProgressChangedEventHandler(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)
        ' Skips totals that are not positive, which avoids dividing by zero; for example, 512 of
        ' 2048 bytes gives 25.
        If e.TotalBytesToReceive > 0 Then
            Progression.Value = Val((e.BytesReceived * 100) / e.TotalBytesToReceive)
        End If
    End Sub
    Public Sub OnDownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        If e.Cancelled OrElse e.Error IsNot Nothing Then
            ' After a user cancel the flag is already set, so the transfer aborted by CancelAsync
            ' closes quietly with no error message.
            If Not Download_Annuler Then
                Download_Annuler = True
                MsgBox("Un erreur inattendu s'est produite !")
                DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If
        End If
        Download_Terminer = True
    End Sub

#End Region

    Private Sub Mainform_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown

        lblEtat.Text = "Initialisation..."
        If Not Ping("update-server.example", 80) Then
            MsgBox("Le module de mise à jour nécessite une connection à internet active !")
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If

        lblEtat.Text = "Récupération des informations de mise à jour..."
        Version_Info = Web_GetVersion()
        ' A result of Nothing is treated as a failure to get the update information.
        If IsNothing(Version_Info) Then
            MsgBox("Un erreur inattendu s'est produite !")
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If
        lblVersion_Actuelle.Text = Application_Version
        lblVersion_Dispo.Text = Version_Info.Version_Number
        Information.DocumentText = Version_Info.Version_Information

        lblEtat.Text = "Téléchargement de la mise à jour..."
        Progression.Minimum = 0
        Progression.Maximum = 100
        Progression.Value = 0
        Dim WC As New System.Net.WebClient()
        Dim F As String = System.IO.Path.GetTempPath() & "\priletor_update.exe"
        AddHandler WC.DownloadProgressChanged, New System.Net.DownloadProgressChangedEventHandler(AddressOf DownloadProgressChangedEventHandler)
        AddHandler WC.DownloadFileCompleted, New System.ComponentModel.AsyncCompletedEventHandler(AddressOf OnDownloadFileCompleted)
        WC.DownloadFileAsync(New Uri(Version_Info.Download_URL), F)
        ' Pumps the message queue so that progress events and the cancel button still run while
        ' this handler waits on the UI thread.
        While Not Download_Terminer AndAlso Not Download_Annuler
            Application.DoEvents()
        End While
        If Download_Annuler Then
            WC.CancelAsync()
            Exit Sub
        End If

        lblEtat.Text = "Téléchargement terminé..."
        Application.DoEvents()

        lblEtat.Text = "Lancement de la mise à jour de PrileTor..."
        Application.DoEvents()
        ' The quotes keep a startup path that contains spaces as a single argument.
        Process.Start(F, "DESTINATION=""" & Application.StartupPath & """")
        WC.Dispose()
        WC = Nothing
        Application.ExitThread()
        End

    End Sub

    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click
        If MsgBox("Etes-vous sûr de vouloir annuler la mise à jour ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Download_Annuler = True
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub Waiting_Tick(sender As Object, e As EventArgs) Handles Waiting.Tick
        ' Wraps the bar from 100 back to 0 before adding one, so it cycles through 1 to 100.
        If Progression.Value = 100 Then
            Progression.Value = 0
        End If
        Progression.Value += 1
    End Sub

    Private Sub Mainform_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
