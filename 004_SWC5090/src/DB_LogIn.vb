' Implements the login dialog that lets the user continue as observer or administrator, where only
' administrator needs a password. The typed password goes through Cyber.Encrypt, its bytes are
' joined as decimal text, and the result is passed to GetHash and compared with AdminPwd. The
' dialog shares state with Mform and module-level variables: SessionRole, retry, retryActive,
' pwdEnabled and timeOut. On success it enables the main menu and starts the inactivity timer. A
' third failed attempt locks Mform through a 60-second countdown.
Imports CommonDll
Imports System.Windows.Forms
Public Class DB_LogIn

    Private Sub CB_ShowPassword_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CB_ShowPassword.CheckedChanged
        ' Flips the current masking instead of reading Checked, so each change of the checkbox
        ' toggles the mask.
        TXT_PWD.UseSystemPasswordChar = Not (TXT_PWD.UseSystemPasswordChar)
    End Sub

    Private Sub DB_LogIn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the Form location
        Dim posx As Long
        Dim posy As Long
        ' Centres the dialog over Mform: with Mform at x=100 and width 800 and a dialog width of
        ' 300, posx = 100 + (400 - 150) = 350.
        posx = Mform.Location.x + (Mform.Width / 2 - Me.size.Width / 2)
        posy = Mform.Location.y + (Mform.Height / 2 - Me.size.Height / 2)
        ' Setting SelectedIndex fires CB_USER_SelectedIndexChanged, which disables the password
        ' box and sets SessionRole, so the enum values must match the combo item order.
        CB_USER.SelectedIndex = SessionRoleEnum.observer
        Mform.LBL_ADMIN_MODE.Visible = False
        Me.Location = New Point(posx, posy)

        timeOut = True
    End Sub

    Public Sub RestartwithRetry()
        ' Forces the administrator role and re-runs the check against whatever text is already in
        ' TXT_PWD.
        SessionRole = SessionRoleEnum.administrator
        CB_USER.SelectedIndex = SessionRoleEnum.administrator
        pwdCheck()
    End Sub

    Private Function pwdCheck() As Boolean
        Dim EncryptedPwd As Byte()
        Dim HashInput As String = ""
        If TXT_PWD.Text = "" Then
            MsgBox("INVALID PASSWORD" & vbCrLf & "PASSWORD IS EMPTY" & vbCrLf & "PASSWORD ATTEMPT " & retry & " of 3." & vbCrLf & "PLEASE VERIFY THEN RETRY", MsgBoxStyle.Information, "INVALID PASSWORD")
            Mform.IniFileWrite()
            Return (False)
        End If
        EncryptedPwd = Cyber.Encrypt(TXT_PWD.Text.Trim)
        ' Each byte is appended as decimal digits with no separator, so bytes 12 and 3 give "123".
        For i As UShort = 0 To EncryptedPwd.Count - 1
            HashInput &= EncryptedPwd(i)
        Next
        HashedInsertedPwd = GetHash(HashInput)
        HashedIniFilePwd = AdminPwd
        If HashedInsertedPwd <> HashedIniFilePwd Then
            MsgBox("INVALID PASSWORD" & vbCrLf & "PASSWORD ATTEMPT " & retry & " of 3." & vbCrLf & "PLEASE VERIFY THEN RETRY", MsgBoxStyle.Information, "INVALID PASSWORD")


            Mform.IniFileWrite()
            Return (False)
        End If
        Return (True)
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If SessionRole = SessionRoleEnum.administrator Then
            ' retry numbers the current attempt from 1 and is the count shown in the error
            ' messages.
            If retry = 0 Then
                retry = 1
            End If
            If Not pwdCheck() Then
                ' Attempts 1 and 2 fail and raise retry to 2 and then 3, so a failure while retry
                ' is 3 starts the lockout and the count restarts at 1.
                If retry = 3 Then
                    minute_retry()
                    TXT_PWD.Clear()
                    CB_USER.SelectedIndex = SessionRoleEnum.administrator
                    retry = 1
                    Exit Sub
                End If
                retry += 1
                TXT_PWD.Clear()
            Else
                Mform.BT_Read.Enabled = True
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                retry = 1
                TmStart()
                Me.Close()
            End If
        Else
            ' The observer path skips the password entirely.
            Mform.BT_Read.Enabled = True
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            TmStart()
            TXT_PWD.Clear()
            Me.Close()
        End If
    End Sub

    Private Sub BTN_EXIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_EXIT.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Mform.ResetLogin
        Me.Close()
    End Sub
    Private Sub TmStart()
        ' Unlocks the main menu, reconfigures it for the session and starts the inactivity timer.
        Mform.MN_Main.Enabled = True
        pwdEnabled = True
        Mform.MenuStripCfg
        Mform.TM_TimeOut.Enabled = True
        Mform.TM_TimeOut.start

    End Sub

    Public Sub minute_retry()
        Dim counter As Int16 = 60
        Mform.Enabled = False
        LBL_TIME.Text = counter
        PNL_Retry.BringToFront()
        PNL_Retry.Visible = True
        Refresh()
        Mform.ShowInTaskbar = False
        retryActive = True
        ' Blocks for about 60 one-second sleeps, and DoEvents keeps the dialog repainting while
        ' Mform stays disabled and hidden from the taskbar.
        While counter > 0
            Application.DoEvents()
            System.Threading.Thread.Sleep(1000)
            counter -= 1
            LBL_TIME.Text = counter
            Refresh()
        End While
        Mform.ShowInTaskbar = True
        Mform.Enabled = True
        PNL_Retry.SendToBack()
        PNL_Retry.Visible = False
        ' After the countdown, Mform is reset and the ini file is rewritten with the cleared retry
        ' state.
        Mform.resetAfterTimeOut(False)
        retryActive = False
        retry = 1
        Mform.IniFileWrite()
    End Sub

    Private Sub CB_USER_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_USER.SelectedIndexChanged

        ' Any index other than observer is treated as administrator and enables password entry.
        If CB_USER.SelectedIndex = SessionRoleEnum.observer Then

            TXT_PWD.Enabled = False
            CB_ShowPassword.Enabled = False
            SessionRole = SessionRoleEnum.observer

        Else

            TXT_PWD.Enabled = True
            CB_ShowPassword.Enabled = True
            SessionRole = SessionRoleEnum.administrator

        End If

    End Sub


End Class
