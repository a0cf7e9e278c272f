' Moves the D5060S configuration and tag data between the device, binary files and this panel's
' controls. Device reads fill ConfigInfo and TagInfo and then push them to the screen through
' VarsToScreen. Device writes first pull the screen through VarsFromScreen and then send
' ConfigInfo and TagInfo. File reads and writes use the same ConfigInfo-then-TagInfo order. The
' General flags Star, ModuleFileName and ReadModule track where the shown data came from.
Imports CommonDll

Partial Public Class Pnl_D5060S_Rev0

    Public Function ReadFromModule() As Boolean
        ' Star is cleared before the screen is refilled, so OnAnyChange ignores the control
        ' changes that VarsToScreen causes.
        General.Star = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()

        If Not ConfigReadFromSerial() Then
            ASCII.MsgError("Communication Error")
            Return False
        End If
        General.ReadModule = True
        Return True
    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object. The chain stops at the first failed
    ''' read, and the screen is updated only after both blocks have been read.
    ''' </summary>
    Public Function ConfigReadFromSerial()
        If Not D5060S.ConfigInfo.Read Then Return False
        If Not D5060S.TagInfo.Read Then Return False
        If Not ReadFromSerial() Then Return False
        Return True
    End Function

    Public Function ConfigWriteToSerial()
        If Not WriteToSerial() Then Return False
        Return True
    End Function

    Public Function ModBusWriteToSerial()
        If Not General.ModbusCfg.WriteSerial Then Return False
        Return True
    End Function

    ''' <summary>
    ''' The command register has no Modbus reset code: the Modbus settings just written are stored
    ''' with the common configuration.
    ''' </summary>
    Public Function MBus_initializtion() As Boolean
        Return D5060S.Command.WriteCommonCfg
    End Function

    Public Function ReadFromSerial() As Boolean
        Me.Enabled = False
        VarsToScreen()
        Me.Enabled = True
        Me.Refresh()
        Return True
    End Function

    Public Function WriteToSerial() As Boolean
        ' The form stays disabled while the two blocks are written and is re-enabled on every
        ' return path.
        Me.Enabled = False
        If Not D5060S.ConfigInfo.Write Then
            Me.Enabled = True
            Return False
        End If
        If Not D5060S.TagInfo.Write Then
            Me.Enabled = True
            Return False
        End If
        Me.Enabled = True

        Return True
    End Function

    ''' <summary>
    ''' Must read in the same order that WriteToFile writes, ConfigInfo first and then TagInfo; any
    ''' exception is reported as False.
    ''' </summary>
    Public Function ReadFromFile(ByVal br As IO.BinaryReader) As Boolean
        Try
            If Not D5060S.ConfigInfo.ReadFromFile(br) Then Return False
            If Not D5060S.TagInfo.ReadFromFile(br) Then Return False

        Catch ex As Exception
            Return False
        End Try
        ReadFromFile = True
    End Function

    Public Function WriteToFile(ByVal bw As IO.BinaryWriter) As Boolean
        Try
            If Not D5060S.ConfigInfo.WriteToFile(bw) Then Return False
            If Not D5060S.TagInfo.WriteToFile(bw) Then Return False
            ' The writer is closed only after both blocks have been written successfully.
            bw.Close()
        Catch ex As Exception
            Return False
        End Try
        MsgBox("File created successful", vbInformation, "Example Instruments " & General.BarrierModel)
        Return True
    End Function

    Public Function WriteToModule() As Boolean
        General.Star = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()
        VarsFromScreen()
        If Not (ConfigWriteToSerial()) Then
            ASCII.MsgError("Communication Error")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Used after a file has filled ConfigInfo and TagInfo. Star is set last so that the screen
    ''' refill is not counted as a user change.
    ''' </summary>
    Public Sub ReadFromFile()
        VarsToScreen()
        MainForm.UpdateTitle()
        General.Star = True
    End Sub

    ''' <summary>
    ''' Sends four store commands in order and stops at the first one that fails, so the later
    ''' blocks are not sent.
    ''' </summary>
    Public Function ModuleEepromStore() As Boolean
        If Not D5060S.Command.WriteInCfg Then Return False
        If Not D5060S.Command.WriteOutCfg Then Return False
        If Not D5060S.Command.WriteAlrmCfg Then Return False
        If Not D5060S.Command.WriteTag Then Return False
        Return True
    End Function

    Public Sub Load_Module()
        General.ModuleFileName = ""
        General.ReadModule = True
        General.Star = True
    End Sub

    Public Sub Load_ModuleD5060S()
        General.D5000ModelIndex = 21
        General.ModuleFileName = ""
        General.ReadModule = True
        General.ClickCloseBtn = False
        General.Star = True
    End Sub
End Class
