Option Explicit On
Imports System.IO

''' <summary>
''' Modal dialog that loads EULA.rtf from the program folder; ShowMode must be set before ShowDialog
''' because Load reads it.
''' </summary>
Public Class FormEula

    Public Enum ShowModes
        ModeAcceptDeny = 0
        ModeView = 1
    End Enum

    ''' <summary>
    ''' Defaults to view mode, so a caller that never sets ShowMode gets only the Ok button.
    ''' </summary>
    Friend ShowMode As ShowModes = ShowModes.ModeView

    ' ===============================================================================================================
    '    Event Name : FormEula_Load
    '      Argumets : (sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    '   Description : It Handle the laoding of form event
    ' ===============================================================================================================
    Private Sub FormEula_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Load the rtf file
        RT_Eula.LoadFile(Application.StartupPath & "\EULA.rtf")

        'Set Button visibility
        If ShowMode = ShowModes.ModeView Then
            ' In view mode only Ok and Save remain visible.
            BT_Accept.Visible = False
            BT_Deny.Visible = False
        Else
            ' In accept/deny mode Ok is hidden so the only answers are Accept, Deny or closing the
            ' window.
            BT_Ok.Visible = False
        End If

    End Sub

    ' ===============================================================================================================
    '    Event Name : BT_Accept_Click
    '      Argumets : (sender As System.Object, e As System.EventArgs) Handles BT_Accept.Click
    '   Description : It sets the Yes result and close the form
    ' ===============================================================================================================
    Private Sub BT_Accept_Click(sender As System.Object, e As System.EventArgs) Handles BT_Accept.Click

        ' Yes is the only result EulaAcceptDeny treats as acceptance.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()

    End Sub

    ' ===============================================================================================================
    '    Event Name : BT_Deny_Click
    '      Argumets : (sender As System.Object, e As System.EventArgs) Handles BT_Deny.Click
    '   Description : It sets the No result and close the form
    ' ===============================================================================================================
    Private Sub BT_Deny_Click(sender As System.Object, e As System.EventArgs) Handles BT_Deny.Click

        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()

    End Sub

    ' ===============================================================================================================
    '    Event Name : BT_Ok_Click
    '      Argumets : (sender As System.Object, e As System.EventArgs) Handles BT_Ok.Click
    '   Description : It sets the Yes result and close the form
    ' ===============================================================================================================
    Private Sub BT_Ok_Click(sender As System.Object, e As System.EventArgs) Handles BT_Ok.Click

        ' Same result as Accept; in view mode the caller ignores it.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()

    End Sub

    ' ===============================================================================================================
    '    Event Name : BT_Save_Click
    '      Argumets : (sender As System.Object, e As System.EventArgs) Handles BT_Save.Click
    '   Description : It handle the save button click event. It provide Save File dialog to save text
    ' ===============================================================================================================
    Private Sub BT_Save_Click(sender As System.Object, e As System.EventArgs) Handles BT_Save.Click
        Dim TextFile As New SaveFileDialog   'Define object of savefile dialog
        Dim TextStream As StreamWriter
        Dim Results As String

        TextFile.CheckFileExists = False                         'Does it must exists or not
        TextFile.DefaultExt = ".txt"                           'Default file extension
        TextFile.Filter = "All Files (*.*)|*.*"                       'Filter
        TextFile.FilterIndex = 1
        TextFile.OverwritePrompt = True                        'Prompt for overrite if file exists
        TextFile.RestoreDirectory = True                       'Restore the current directory on close
        TextFile.Title = " Save a Copy Of End User License Agreement"

        TextFile.ShowDialog()                                 'Show the dialog

        ' FileName stays empty when the dialog is cancelled, so the empty check stands in for
        ' testing the dialog result.
        Results = TextFile.FileName
        If Results <> "" Then
            TextStream = New StreamWriter(Results)
            ' Writes the plain text of the box, so the RTF formatting is not kept.
            TextStream.Write(RT_Eula.Text)
            TextStream.Close()
            TextStream.Dispose()
        End If

        TextFile.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps focus off the read-only text and on whichever closing button is visible, so Enter and
    ''' Space act on that button.
    ''' </summary>
    Private Sub RT_Eula_GotFocus(sender As System.Object, e As System.EventArgs) Handles RT_Eula.GotFocus
        If BT_Accept.Visible Then
            Me.ActiveControl = BT_Accept
        Else
            Me.ActiveControl = BT_Ok
        End If
    End Sub

End Class
