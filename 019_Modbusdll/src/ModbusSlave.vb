' Acts as a Modbus RTU slave serving 1000 16-bit registers held in Params. SlaveInit opens the
' port and attaches DataReceivedHandler. That handler waits until incoming bytes stop arriving,
' reads the whole frame and passes it to decodeComm only if the CRC checks. For this slave's
' address, decodeComm answers functions 3, 4, 6 and 16 and loop-back diagnostics, with both
' register reads using the same Params array, and replies through WriteToSerial.
Imports System.IO.Ports
Public Class ModbusSlave
    Inherits ModbusServices
    Public Params(0 To 999) As UInt16

    Dim SlaveAddr As Byte
    Dim RxBytes As UInteger
    Private Sub DataReceivedHandler(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs)
        ' A frame counts as complete once the received count stays unchanged for the time needed
        ' to send longestMsg plus 50 ms. Each pass busy-waits that long with Chrono and repeats
        ' while more bytes keep arriving.
        Dim SlaveTxDurationMs As Integer = frameNBits() * longestMsg / CommParams.BaudRate * 1000 + 50
        Dim rxBuf As New byteArr
        Dim myChrono As New Chrono
        Dim dur As UInt64
        Do
            RxBytes = SerPort.BytesToRead
            myChrono.chronoStart()
            dur = 0
            While dur < SlaveTxDurationMs
                dur = myChrono.chronoStop
            End While
        Loop While SerPort.BytesToRead <> RxBytes

        Try
            ' RxBytes holds the settled count, and decodeComm later uses it to size the write and
            ' loop-back payloads.
            Dim local As Byte() = New Byte(RxBytes - 1) {}
            SerPort.Read(local, 0, RxBytes)
            rxBuf.setValue = local
            If rxBuf.CrcVerify = True Then
                decodeComm(rxBuf)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error!")
        End Try
    End Sub
    Public Sub SlaveInit(ByVal ComName As String, ByVal SlaveAddress As Byte)
        If SerPort.IsOpen Then SerPort.Close()
        SerPort.PortName = ComName
        SerPort.BaudRate = CommParams.BaudRate
        SerPort.Parity = CommParams.Parity
        SerPort.StopBits = CommParams.StopBits
        Try
            SerPort.Open()
            SerPort.DiscardInBuffer()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error!")
            If SerPort.IsOpen Then SerPort.Close()
            SerPort.Dispose()
            Return
        End Try
        If Not SerPort Is Nothing Then
            ' Address 0 is refused and no handler is attached. Removing the handler before adding
            ' it keeps a repeated SlaveInit from subscribing it twice.
            If SlaveAddress <> 0 Then
                SlaveAddr = SlaveAddress
                SerPort.ReceivedBytesThreshold = 1
                RemoveHandler SerPort.DataReceived, AddressOf DataReceivedHandler
                AddHandler SerPort.DataReceived, AddressOf DataReceivedHandler
            Else
                MsgBox("Slave Address cannot be zero!", MsgBoxStyle.Critical, "Error!")
            End If
        End If
    End Sub
    ''' <summary>
    ''' True when Params(first) through Params(first + count - 1) all exist; for example, first 998
    ''' with count 3 reaches 1001 &gt; 1000 and fails.
    ''' </summary>
    Private Function RegisterRangeValid(ByVal first As Integer, ByVal count As Integer) As Boolean
        Return first >= 0 AndAlso count >= 0 AndAlso first + count <= Params.Length
    End Function
    ''' <summary>
    ''' Builds the address, the function code with bit 7 set, and the code; decodeComm appends the
    ''' CRC, and code 2 is used for out-of-range registers.
    ''' </summary>
    Private Function ExceptionReply(ByVal func As Byte, ByVal code As Byte) As byteArr
        Dim reply As New byteArr
        reply.AddByte(SlaveAddr)
        reply.AddByte(CByte(func Or &H80))
        reply.AddByte(code)
        Return reply
    End Function
    Private Sub decodeComm(ByVal rxBuf As byteArr)
        Dim Index1 As UInt16
        Dim Data As UInt16
        Dim Index2 As UInt16
        Dim nWords As Integer
        Dim txBuf As New byteArr
        ' Frames addressed to any other slave get no reply.
        If rxBuf.ItemByte(0) = SlaveAddr Then
            txBuf.AddByte(SlaveAddr)
            Select Case rxBuf.ItemByte(1)
                Case 6 ' Write Single
                    txBuf.AddByte(6)

                    ' The wire address is used directly as the Params index, so a master's
                    ' addrParam of 1, sent as 0, lands in Params(0).
                    Index1 = rxBuf.ItemUshort(2) ' 2&3
                    txBuf.AddUshort(Index1) ' 2&3

                    Data = rxBuf.ItemUshort(4) ' 4&5
                    txBuf.AddUshort(Data) ' 4&5

                    If RegisterRangeValid(Index1, 1) Then
                        Params(Index1) = Data
                    Else
                        txBuf = ExceptionReply(6, 2)
                    End If
                Case 16 ' Write Multiple

                    txBuf.AddByte(16)

                    Index1 = rxBuf.ItemUshort(2) '2&3
                    txBuf.AddUshort(Index1) '2&3

                    Index2 = rxBuf.ItemUshort(4) '4&5
                    txBuf.AddUshort(Index2)

                    ' The register count comes from the frame length: a 9 + 2n byte frame gives
                    ' (RxBytes - 8) \ 2 = n. For example, 13 bytes give 2 registers, read from
                    ' offsets 7 and 9.
                    nWords = Math.Max(0, (CInt(RxBytes) - 8) \ 2)
                    If RegisterRangeValid(Index1, nWords) Then
                        For i = 7 To CInt(RxBytes) - 3 Step 2 '6&7 ; 8&9 etc.
                            Params(CInt(Index1 + (i - 7) / 2)) = rxBuf.ItemUshort(i)
                        Next
                    Else
                        txBuf = ExceptionReply(16, 2)
                    End If

                Case 3 ' Read Holding Registers
                    txBuf.AddByte(3)

                    Index1 = rxBuf.ItemUshort(2) '2&3
                    Index2 = rxBuf.ItemUshort(4) '4&5
                    ' The byte count must fit in one byte, so at most 127 registers are returned
                    ' per request.
                    If RegisterRangeValid(Index1, Index2) AndAlso 2 * CInt(Index2) <= Byte.MaxValue Then
                        txBuf.AddByte(CByte(2 * Index2))
                        For i = 3 To (3 + (Index2 - 1))
                            txBuf.AddUshort(Params(Index1 + (i - 3)))
                        Next i
                    Else
                        txBuf = ExceptionReply(3, 2)
                    End If

                Case 4 ' Read Input Registers
                    txBuf.AddByte(4)

                    Index1 = rxBuf.ItemUshort(2) '2&3
                    Index2 = rxBuf.ItemUshort(4) '4&5
                    If RegisterRangeValid(Index1, Index2) AndAlso 2 * CInt(Index2) <= Byte.MaxValue Then
                        txBuf.AddByte(CByte(2 * Index2))
                        For i = 3 To (3 + (Index2 - 1))
                            txBuf.AddUshort(Params(Index1 + (i - 3)))
                        Next i
                    Else
                        txBuf = ExceptionReply(4, 2)
                    End If

                Case 8 ' Diagnostics
                    txBuf.AddByte(8)

                    ' Only sub-function 0 is answered. Any other sub-function gets no reply.
                    Select Case rxBuf.ItemUshort(2) 'SubFunction
                        Case 0 ' Return query data (Loop-Back)
                            txBuf.AddUshort(0)
                            ' Copies the data bytes after the sub-function word, stopping before
                            ' the CRC.
                            For i = 4 To CInt(RxBytes) - 3
                                txBuf.AddByte(rxBuf.ItemByte(i))
                            Next
                        Case Else
                            Exit Sub
                    End Select
                ' Unsupported functions get no reply.
                Case Else ' others not supported
                    Exit Sub
            End Select


            txBuf.CrcAppend()
            WriteToSerial(txBuf)


        End If
    End Sub

End Class
