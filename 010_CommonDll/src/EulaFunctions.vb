Option Explicit On



Public Module EulaFunctions

    ' ===============================================================================================================
    '   Function EulaAcceptDeny()
    '      Description : To show end user license agreement form to accept or deny
    ' ===============================================================================================================
    Public Function EulaAcceptDeny() As Boolean
        ' Shows the agreement with Accept and Deny buttons and returns True only when the user
        ' accepts.
        Dim TmpForm As New FormEula
        Dim Rtn As DialogResult

        TmpForm.ShowMode = FormEula.ShowModes.ModeAcceptDeny
        TmpForm.ShowDialog()
        ' Read the result before Dispose; closing with the title bar button gives Cancel, which
        ' counts as a denial.
        Rtn = TmpForm.DialogResult
        TmpForm.Dispose()
        If Rtn = Windows.Forms.DialogResult.Yes Then
            Return True
        Else
            Return False
        End If

    End Function


    ' ===============================================================================================================
    '   Sub EulaShow()
    '      Description : To show end user license agreement form just to show 
    ' ===============================================================================================================
    Public Sub EulaShow()
        ' View-only display; the dialog result is ignored.
        Dim TmpForm As New FormEula

        TmpForm.ShowMode = FormEula.ShowModes.ModeView
        TmpForm.ShowDialog()
        TmpForm.Dispose()

    End Sub

End Module
