''' <summary>
''' Dialog for switching the admin password on or off and for changing it, sharing pwdEnabled, pwd,
''' AdminPwd, retry and the main form Mform with the rest of the program. OK either disables
''' protection, storing the encrypted "default" string, or runs checkPwd and then Validate_password
''' before storing the trimmed new password. EncryptPwd turns the encrypted bytes into AdminPwd,
''' writes the admin INI file and rebuilds the main menu.
''' </summary>
Public Class DB_Change_pwd

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        ' An unchecked box skips all field checks, so protection can be turned off without the old
        ' password.
        If CB_PASSWORD_ACTIVATOR.Checked = False Then
            pwdEnabled = False
            EncryptPwd("default")
            Mform.LBL_ADMIN_MODE.Visible = False
        Else
            ' checkPwd runs first, so empty fields are rejected before the old password is
            ' encrypted and compared.
            If Not checkPwd() Then Exit Sub
            If Not Validate_password() Then Exit Sub
            pwdEnabled = True
            retry = 1
            ' Both passwords are trimmed, so leading and trailing spaces never count.
            EncryptPwd(TXT_NEW_PASSWORD.Text.Trim())

        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub EncryptPwd(ByVal _pwd As String)
        Dim x As UShort = 0

        pwd = CommonDll.Cyber.Encrypt(_pwd)

        AdminPwd = ""
        ' Each byte is appended as decimal text with no separator; for example, bytes 12 and 7
        ' give "127".
        For x = 0 To pwd.Count - 1
            AdminPwd &= pwd(x)
        Next

        ' The menu is rebuilt after the INI write so it reflects the new pwdEnabled value.
        Mform.IniAdminFileWrite()
        Mform.MenuStripCfg()
    End Sub
    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DB_Change_pwd_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Centres the dialog on Mform; for example, Mform at x 100, width 800 and dialog width 300
        ' gives 100 + 400 - 150 = 350.
        Dim x As Long = Mform.Location.x + ((Mform.Width / 2) - (Me.Size.Width / 2))
        Dim y As Long = Mform.Location.y + ((Mform.Height / 2) - (Me.Size.Height / 2))
        Me.Location = New Point(x, y)
        CB_PASSWORD_ACTIVATOR.Checked = pwdEnabled
    End Sub

    Private Sub CB_ShowPassword_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CB_ShowPassword.CheckedChanged
        ' This toggles rather than copying Checked, so the three boxes stay in step only if they
        ' start alike.
        TXT_OLD_PASSWORD.UseSystemPasswordChar = Not TXT_OLD_PASSWORD.UseSystemPasswordChar
        TXT_NEW_PASSWORD.UseSystemPasswordChar = Not TXT_NEW_PASSWORD.UseSystemPasswordChar
        TXT_CONF_PASSWORD.UseSystemPasswordChar = Not TXT_CONF_PASSWORD.UseSystemPasswordChar
    End Sub

    Private Function checkPwd() As Boolean
        ' The fields are tested untrimmed, so a password of only spaces passes here.
        If TXT_OLD_PASSWORD.Text = "" Then
            MsgBox("OLD PASSWORD FIELD IS EMPTY." & vbCrLf & "PLEASE VERIFY THEN RETRY.", MsgBoxStyle.Information, "INVALID PASSWORD")
            checkPwd = False
            Exit Function
        ElseIf TXT_NEW_PASSWORD.Text = "" Then
            MsgBox("NEW PASSWORD FIELD IS EMPTY." & vbCrLf & "PLEASE VERIFY THEN RETRY.", MsgBoxStyle.Information, "INVALID PASSWORD")
            checkPwd = False
            Exit Function
        ElseIf TXT_CONF_PASSWORD.Text = "" Then
            MsgBox("CONFIGURATION PASSWORD FIELD IS EMPTY." & vbCrLf & "PLEASE VERIFY THEN RETRY.", MsgBoxStyle.Information, "INVALID PASSWORD")
            checkPwd = False
            Exit Function

        End If
        checkPwd = True
    End Function

    Private Sub PasswordActivator()
        If Not CB_PASSWORD_ACTIVATOR.Checked And pwdEnabled = True Then

        End If
    End Sub

    Private Function Validate_password() As Boolean

        Dim x As UShort = 0
        Dim ArrI() As Byte = Nothing
        Dim PWDStr As String = ""


        ' The old password is encoded exactly as in EncryptPwd, then passed through GetHash before
        ' it is compared with AdminPwd.
        ArrI = CommonDll.Cyber.Encrypt(TXT_OLD_PASSWORD.Text.Trim())
        For x = 0 To ArrI.Count - 1
            PWDStr &= ArrI(x)
        Next

        If Not AdminPwd = GetHash(PWDStr) Then
            MsgBox("OLD PASSWORD IS INCORRECT." & vbCrLf & "PLEASE VERIFY THEN RETRY.", MsgBoxStyle.Information, "PASSWORD LENGTH")
            Validate_password = False
            Exit Function
        End If


        If TXT_CONF_PASSWORD.Text.Trim() <> TXT_NEW_PASSWORD.Text.Trim() Then
            MsgBox("PASSWORD MISMATCHES" & vbCrLf & "PLEASE VERIFY THEN RETRY", MsgBoxStyle.Information, "PASSWORD MISMATCHES")
            Validate_password = False
            Exit Function

        End If

        Validate_password = True


    End Function
End Class
