Imports System.IO.Ports

''' <summary>
''' Message boxes and the ASCII protocol of the serial modules, 38400 baud 8N1 on MainComPort.
''' Each request and each reply is one line of text ended by a carriage return:
'''   read   "P code"        reply "word"   the 16-bit word at that code, 0 to 65535, in decimal
'''   write  "W code word"   reply "word"   the word the module stored, echoed
'''   a request the module can't serve gets "E"; no reply within ReplyTime fails the exchange.
''' Codes are 16-bit words. An Int32 spans two codes, the low word first. A 16-character tag spans
''' eight codes, two characters a code, the first in the low byte.
''' </summary>
Public Module ASCII

    Const ReplyTime As Integer = 1000 'ms

    Public Sub MsgError(ByVal msg As String)
        MsgBox(msg, MsgBoxStyle.Critical, "Error")
    End Sub

    Public Sub MsgInfo(ByVal msg As String)
        MsgBox(msg, MsgBoxStyle.Information, "Information")
    End Sub

    Public Function MsgYesNo(ByVal msg As String) As Boolean
        Return MsgBox(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Question") = MsgBoxResult.Yes
    End Function

    ''' <summary>
    ''' Creates the port when it is Nothing and opens it at 38400 8N1. False when it can't be
    ''' opened.
    ''' </summary>
    Public Function OpenComPort(ByRef port As SerialPort, ByVal name As String) As Boolean
        Return OpenPort(port, name, Parity.None)
    End Function

    ''' <summary>
    ''' The same for a Modbus RTU port: 38400 8E1.
    ''' </summary>
    Public Function OpenComPortModBus(ByRef port As SerialPort, ByVal name As String) As Boolean
        Return OpenPort(port, name, Parity.Even)
    End Function

    Private Function OpenPort(ByRef port As SerialPort, ByVal name As String, ByVal par As Parity) As Boolean
        Try
            If port Is Nothing Then port = New SerialPort
            If port.IsOpen Then port.Close()
            port.PortName = name
            port.BaudRate = BaudRate
            port.Parity = par
            port.DataBits = 8
            port.StopBits = StopBits.One
            port.Open()
            port.DiscardInBuffer()
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Closes and disposes the port, and leaves it Nothing.
    ''' </summary>
    Public Sub CloseComPort(ByRef port As SerialPort)
        If port Is Nothing Then Exit Sub
        Try
            If port.IsOpen Then port.Close()
            port.Dispose()
        Catch ex As Exception
        End Try
        port = Nothing
    End Sub

    ''' <summary>
    ''' Sends one request and returns in reply the number the module answers. False on no port, no
    ''' reply in time or a reply that is not a number.
    ''' </summary>
    Public Function ExchangeModuleMessage(ByVal port As SerialPort, ByVal msg As String, ByRef reply As Integer) As Boolean
        Dim answer As String = ""
        Try
            If port Is Nothing OrElse Not port.IsOpen Then Return False
            port.DiscardInBuffer()
            port.Write(msg & vbCr)
            Dim timer As Stopwatch = Stopwatch.StartNew
            Do Until answer.EndsWith(vbCr)
                If timer.ElapsedMilliseconds > ReplyTime Then Return False
                If port.BytesToRead > 0 Then answer &= port.ReadExisting Else Threading.Thread.Sleep(1)
            Loop
        Catch ex As Exception
            Return False
        End Try
        Return Integer.TryParse(answer.Trim, reply)
    End Function

    ''' <summary>
    ''' Checks that a Modbus module answers on the port: input register 0 of slave 1 holds 18253.
    ''' </summary>
    Public Function ExchangeModuleMessageModBus(ByVal port As SerialPort) As Boolean
        Dim tx As New byteArr, rx As New byteArr
        tx.AddByte(1)
        tx.AddByte(ModbusServices.Cmd_enum.ReadInputRegisters)
        tx.AddUshort(0)
        tx.AddUshort(1)
        tx.CrcAppend()
        Try
            If port Is Nothing OrElse Not port.IsOpen Then Return False
            port.DiscardInBuffer()
            port.Write(tx.getValue, 0, tx.getValue.Length)
            Dim timer As Stopwatch = Stopwatch.StartNew
            Do While port.BytesToRead < 7
                If timer.ElapsedMilliseconds > ReplyTime Then Return False
                Threading.Thread.Sleep(1)
            Loop
            Dim buf(6) As Byte
            port.Read(buf, 0, 7)
            rx.setValue = buf
        Catch ex As Exception
            Return False
        End Try
        Return rx.CrcVerify AndAlso rx.ItemByte(1) = ModbusServices.Cmd_enum.ReadInputRegisters AndAlso rx.ItemUshort(3) = 18253
    End Function

    Private Function ReadWord(ByVal code As Integer, ByRef word As Integer) As Boolean
        If Not ExchangeModuleMessage(MainComPort, "P " & code, word) Then Return False
        Return word >= 0 And word <= &HFFFF
    End Function

    Private Function WriteWord(ByVal code As Integer, ByVal word As Integer) As Boolean
        Dim echo As Integer
        word = word And &HFFFF
        If Not ExchangeModuleMessage(MainComPort, "W " & code & " " & word, echo) Then Return False
        Return echo = word
    End Function

    Public Function SerialReadUInt16(ByVal code As Integer, ByRef value As UInt32) As Boolean
        Dim w As Integer
        If Not ReadWord(code, w) Then Return False
        value = w
        Return True
    End Function

    Public Function SerialWriteUInt16(ByVal code As Integer, ByVal value As UInt32) As Boolean
        Return WriteWord(code, value And &HFFFFUI)
    End Function

    Public Function SerialReadInt16(ByVal code As Integer, ByRef value As Integer) As Boolean
        Dim w As Integer
        If Not ReadWord(code, w) Then Return False
        value = If(w > Int16.MaxValue, w - &H10000, w)
        Return True
    End Function

    Public Function SerialWriteInt16(ByVal code As Integer, ByVal value As Integer) As Boolean
        Return WriteWord(code, value)
    End Function

    Public Function SerialReadInt32(ByVal code As Integer, ByRef value As Int64) As Boolean
        Dim low, high As Integer
        If Not ReadWord(code, low) OrElse Not ReadWord(code + 1, high) Then Return False
        value = (CLng(high) << 16) Or low
        If value > Int32.MaxValue Then value -= &H100000000L
        Return True
    End Function

    Public Function SerialWriteInt32(ByVal code As Integer, ByVal value As Int64) As Boolean
        Return WriteWord(code, CInt(value And &HFFFF)) AndAlso WriteWord(code + 1, CInt((value >> 16) And &HFFFF))
    End Function

    Public Function SerialReadStr(ByVal code As Integer, ByRef value As String) As Boolean
        Dim w As Integer, s As String = ""
        For i = 0 To 7
            If Not ReadWord(code + i, w) Then Return False
            s &= Chr(w And &HFF) & Chr(w >> 8)
        Next
        value = s
        Return True
    End Function

    Public Function SerialWriteStr(ByVal code As Integer, ByVal value As String) As Boolean
        Dim s As String = value.PadRight(16)
        For i = 0 To 7
            If Not WriteWord(code + i, (Asc(s(2 * i + 1)) << 8) Or Asc(s(2 * i))) Then Return False
        Next
        Return True
    End Function

End Module
