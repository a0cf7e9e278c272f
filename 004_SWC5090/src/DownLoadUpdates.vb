Imports CommonDll
Imports System.Net
Imports System.ComponentModel
'
Module DownloadUpdates
    ''' <summary>
    ''' Local file name the download is saved under. DownLoad sets it and UpdateSoftware launches it
    ''' after the download completes.
    ''' </summary>
    Private fName As String = ""
    ''' <summary>
    ''' Holds the version found by CheckVersion as a digit string. DownLoad reads its first three
    ''' characters to build the file name.
    ''' </summary>
    Private newVersion As String = ""
    ''' <summary>
    ''' Shared result flag. UpdateSoftware and the exit button reset it, CheckVersion and the
    ''' download callback set it, and FormUpdates polls it.
    ''' </summary>
    Public UpdateDone As UpdateDoneTypes = UpdateDoneTypes.UpdateNone
    Public Enum UpdateDoneTypes
        UpdateNone
        UpdateDone
        UpdateError
    End Enum
    '
    Friend Function CheckVersion() As Integer
        Dim updateversion As String = ""
        Dim DownLoader As WebClient = Nothing
        Dim Buffer As Byte() = Nothing
        '
        UpdateDone = UpdateDoneTypes.UpdateError
        '
        Try
            ' The client is disposed on both the success path and the exception path; a failed
            ' request returns -1.
            DownLoader = New WebClient
            Buffer = DownLoader.DownloadData(My.Settings.UpdateServer & "/software/update/swc5090.cfm")
            DownLoader.Dispose()
        Catch ex As System.Exception
            If Not IsNothing(DownLoader) Then DownLoader.Dispose()
            Return -1
        End Try
        '
        If IsNothing(Buffer) Then Return -1
        ' The reply is decoded as UTF-8 and split on '>'. The fourth piece is taken as the
        ' version, so a reply with fewer than three '>' gives -1; for example "a>b>c>123" yields
        ' "123".
        updateversion = System.Text.Encoding.UTF8.GetString(Buffer)
        Dim parts As String() = updateversion.Split(CChar(">"))
        If parts.Length < 4 Then Return -1
        updateversion = parts(3)
        ' Pieces longer than four characters are rejected before conversion.
        If (updateversion.Length > 4) Then
            Return -1
        Else
            Dim ver As Integer
            Try
                ver = CInt(updateversion)
            Catch ex As System.Exception
                Return -1
            End Try
            ' UpdateDone was set to UpdateError on entry and is only cleared here. Every early -1
            ' therefore leaves the error flag for UpdateSoftware to report.
            UpdateDone = UpdateDoneTypes.UpdateNone
            ' The integer is stored as its decimal text, for example 123 becomes "123".
            newVersion = ver
            Return ver
        End If
    End Function
    '
    Friend Sub DownLoad()
        Dim webClientObj As WebClient = Nothing
        Dim uriAddress As New System.Uri("https://www.gallevel.com/inc/inc_getfile.cfm?ID=SWC0004&w=SWC")
        '
        Try
            webClientObj = New WebClient
            '
            Dim currentProxy As IWebProxy = webClientObj.Proxy
            AddHandler webClientObj.DownloadFileCompleted, AddressOf DownloadFileCallback
            AddHandler webClientObj.DownloadProgressChanged, AddressOf DownloadProgressCallback
            '
            FormUpdates.TX_Download.Text = "Connecting Server...please wait..."
            FormMain.StatusProgress.Value = 0
            '
            FormUpdates.TX_Download.Text = "DownLoading Updates..."
            ' Uses the first three characters, so "123" gives "SWC5090_1.2.3.exe" in the current
            ' directory. A shorter version string throws here and is handled by the Catch.
            fName = "SWC5090_" & newVersion(0) & "." & newVersion(1) & "." & newVersion(2) & ".exe"
            ' Returns at once. The outcome arrives in DownloadFileCallback, which also disposes
            ' the client.
            webClientObj.DownloadFileAsync(uriAddress, fName)
            '
        Catch ex As System.Exception
            If Not IsNothing(webClientObj) Then webClientObj.Dispose()
            ASCII.MsgError(ex.Message)
            UpdateDone = UpdateDoneTypes.UpdateError
        End Try
    End Sub
    '
    Private Sub DownloadProgressCallback(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        FormMain.StatusProgress.Style = ProgressBarStyle.Blocks
        FormMain.StatusProgress.Value = CInt(e.ProgressPercentage)
        FormUpdates.Refresh()
    End Sub
    '
    Private Sub DownloadFileCallback(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
        FormMain.StatusProgress.Style = ProgressBarStyle.Blocks
        FormUpdates.TX_Download.Text = ""
        FormMain.StatusProgress.Value = 0
        '
        If IsNothing(e.Error) = False Then
            UpdateDone = UpdateDoneTypes.UpdateError
        Else
            UpdateDone = UpdateDoneTypes.UpdateDone
        End If
        '
        CType(sender, WebClient).Dispose()
    End Sub
    '
    Friend Function UpdateSoftware() As Boolean
        '
        UpdateDone = UpdateDoneTypes.UpdateNone
        '
        Dim formUpdate As New FormUpdates
        ' ShowDialog blocks until the form closes. Meanwhile the form's timers run CheckVersion
        ' and watch UpdateDone.
        formUpdate.ShowDialog()
        formUpdate.Dispose()
        '
        If UpdateDone = UpdateDoneTypes.UpdateError Then ASCII.MsgError("Error retrieving information from GalleVel Server")
        '
        If UpdateDone = UpdateDoneTypes.UpdateDone Then
            ' Starts the downloaded file by its relative name.
            System.Diagnostics.Process.Start(fName)
            Return True
        Else
            Return False
        End If
    End Function
End Module
'
