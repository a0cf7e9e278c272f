Imports System.Windows.Forms
Imports CommonDll

Public Class FormUpdates
    '
    Private Sub FormUpdatesLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        FormMain.StatusProgress.Style = ProgressBarStyle.Marquee
        ' The version check runs on the first Timer1 tick, after the form loads. OnTimer1 disables
        ' the timer, so the check runs once.
        Timer1.Enabled = True
        ' Sets TLS 1.2 process-wide before CheckVersion issues its request.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
    End Sub
    '
    Private Sub OnTimer1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim newVersion As String = ""
        '
        Timer1.Enabled = False
        ' The integer result is kept as text, so an error arrives as "-1".
        newVersion = CheckVersion()
        '
        FormMain.StatusProgress.Style = ProgressBarStyle.Blocks
        '
        ' Return if error
        If newVersion = -1 Then
            ' CheckVersion has left UpdateDone as UpdateError, so UpdateSoftware shows its error
            ' message after the dialog closes.
            Me.Close()
            Return
        End If
        '
        LB_CurrentVersion.Visible = True
        LB_AvaliableVersion.Visible = True
        TX_CurrentVersion.Visible = True
        TX_AvaliableVersion.Visible = True
        TX_CurrentVersion.Text = CommonDll.General.CurrentVersion
        '
        If newVersion <> -1 Then
            ' Three digits display as "1.2.3". Four digits append the last one without a dot, for
            ' example "1234" becomes "1.2.34".
            If newVersion.Length <= 3 Then
                TX_AvaliableVersion.Text = newVersion(0) & "." & newVersion(1) & "." & newVersion(2)
            Else
                TX_AvaliableVersion.Text = newVersion(0) & "." & newVersion(1) & "." & newVersion(2) & newVersion(3)
            End If
        End If
        '
        If newVersion > CommonDll.General.AvailableVersion Then
            BT_Download.Enabled = True
            TX_Download.Text = "A new version is available" & vbCr & "Push button <Update> and log in to our website to download the latest version."
        Else
            TX_Download.Text = "The current version is the latest available" & vbCr & "Push button <Exit> to terminate"
        End If
    End Sub
    '
    Private Sub OnTimer2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Values above zero are UpdateDone and UpdateError, so either outcome closes the form.
        If UpdateDone > 0 Then
            DialogResult = Windows.Forms.DialogResult.Yes
            Me.Close()
        End If
    End Sub
    '
    Private Sub BT_Download_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Download.Click
        ' Opens the software page in the default browser; this form itself downloads nothing.
        System.Diagnostics.Process.Start(My.Settings.UpdateServer & "/?fuseaction=software")
    End Sub
    '
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Exit.Click
        '
        UpdateDone = UpdateDoneTypes.UpdateNone
        '
        Me.Close()
    End Sub
End Class
