' Runs a Modbus RTU slave on SerPort whose memory is the 1000-entry Params array. SlaveInit opens
' the port with CommParams, which must be set before the call, and hooks DataReceived. The handler
' waits for the line to fall silent, reads the whole frame, checks its CRC and passes it to
' decodeComm, which builds the reply and sends it with WriteToSerial. RxBytes carries the frame
' length from the handler to decodeComm, and function codes 03 and 04 both read the same Params
' array.
Imports System.IO.Ports

Public Class ModbusSlave
    Inherits ModbusServices

    Public Params(999) As UInt16
    Private SlaveAddr As Byte
    Private RxBytes As UInt32

    Friend Sub SlaveInit(ByVal ComName As String, ByVal SlaveAddress As Byte)
        ' Closing first lets SlaveInit be called again with new port settings.
        If SerPort.IsOpen Then
            SerPort.Close()
        End If
        SerPort.PortName = ComName
        SerPort.BaudRate = CommParams.BaudRate
        SerPort.Parity = CommParams.Parity
        SerPort.StopBits = CommParams.StopBits
        Try 'Open connection:
            SerPort.Open()
            SerPort.DiscardInBuffer()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error!")
            If SerPort.IsOpen Then SerPort.Close()
            SerPort.Dispose()
            Return
        End Try

        If SerPort IsNot Nothing Then
            ' Zero is the Modbus broadcast address, so it is refused as the slave's own and no
            ' handler is attached.
            If SlaveAddress <> 0 Then
                SlaveAddr = SlaveAddress
                SerPort.ReceivedBytesThreshold = 1
                ' Removing before adding keeps repeated SlaveInit calls from attaching the handler
                ' twice.
                RemoveHandler SerPort.DataReceived, AddressOf DataReceivedHandler
                AddHandler SerPort.DataReceived, AddressOf DataReceivedHandler
            Else
                MsgBox("Slave Address cannot be zero!", MsgBoxStyle.Critical, "Error!")
            End If
        End If
    End Sub

    Private Sub DataReceivedHandler(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)

        ' Time for a full-length frame plus 50 ms; at 9600 baud 8N1 this is 10 × 256 / 9600 × 1000
        ' + 50 = 316.7, stored as 317.
        Dim timeout As Integer = (frameNBits() * longestMsg) / CommParams.BaudRate * 1000 + 50 '[ms]

        Dim rxBuf As New byteArr
        Dim cChrono As New Chrono
        Dim respTime As ULong

        ' Repeats until a whole timeout passes with no change in the pending count, so the frame
        ' is taken only after the line falls silent.
        Do
            RxBytes = SerPort.BytesToRead 'Wait another ReceivedBytesThreshold
            cChrono.chronoStart()
            respTime = 0
            Do While respTime < timeout
                respTime = cChrono.chronoStop
            Loop
        Loop While SerPort.BytesToRead <> RxBytes

        Try
            Dim inBuf(RxBytes - 1) As Byte
            SerPort.Read(inBuf, 0, RxBytes)
            rxBuf.setValue = inBuf
            If rxBuf.CrcVerify Then decodeComm(rxBuf)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error!")
        End Try

    End Sub

    'Decode and answer any request coming from serial port:
    Private Sub decodeComm(ByVal rxBuf As byteArr)
        Dim txBuf As New byteArr
        Dim addr, nRegs As UInt16
        Dim valU16 As UInt16
        ' Requests for other addresses are ignored without a reply.
        If rxBuf.ItemByte(0) <> SlaveAddr Then Exit Sub 'Check Address

        txBuf.AddByte(SlaveAddr)
        Select Case rxBuf.ItemByte(1) 'Check Command Code

            Case Cmd_enum.WriteSingleRegister 'Function 06

                txBuf.AddByte(Cmd_enum.WriteSingleRegister)

                'GetParameters
                addr = rxBuf.ItemUshort(2)
                ' Request bytes are address, code, register at 2–3 and value at 4–5; an
                ' out-of-range register ends with no reply, otherwise the reply echoes register
                ' and value.
                If Not RegsInRange(addr, 1) Then Exit Sub
                txBuf.AddUshort(addr) '---> Place in message buffer
                valU16 = rxBuf.ItemUshort(4)
                txBuf.AddUshort(valU16) '

                ' The register number indexes Params directly, with no offset.
                Params(addr) = valU16 'Save parameter/s value/s into Slave's memory

            Case Cmd_enum.WriteMultipleRegisters 'Function 16
                txBuf.AddByte(Cmd_enum.WriteMultipleRegisters)

                addr = rxBuf.ItemUshort(2)
                txBuf.AddUshort(addr) '---> Place in message buffer, first parameter address,

                nRegs = rxBuf.ItemUshort(4)
                txBuf.AddUshort(nRegs) 'and number of parameters

                Dim nWritten As Integer = 0
                ' The number written comes from the frame length, not the count field: a request
                ' is 9 + 2n bytes, so 15 bytes gives (15 - 10) \ 2 + 1 = 3; shorter frames count
                ' as zero.
                If RxBytes >= 10 Then nWritten = (CInt(RxBytes) - 10) \ 2 + 1
                If Not RegsInRange(addr, nWritten) Then Exit Sub

                ' Data runs from byte 7, after the byte count, to just before the two CRC bytes;
                ' for 15 bytes i takes 7, 9 and 11.
                For i As Integer = 7 To RxBytes - 3 Step 2 'Add all parameters in position 7 on
                    Params(addr + (i - 7) / 2) = rxBuf.ItemUshort(i) 'Save parameter/s value/s into Slave's memory
                Next


            Case Cmd_enum.ReadHoldingRegisters 'Function 03

                txBuf.AddByte(Cmd_enum.ReadHoldingRegisters)

                addr = rxBuf.ItemUshort(2)
                nRegs = rxBuf.ItemUshort(4)
                ' The reply byte count must fit one byte, so at most 127 registers; e.g. 10
                ' registers gives byte count 20, then Params(addr) to Params(addr + 9).
                If Not RegsInRange(addr, nRegs) OrElse 2 * CInt(nRegs) > Byte.MaxValue Then Exit Sub
                txBuf.AddByte(2 * nRegs)

                For i As Integer = 3 To 3 + (nRegs - 1)
                    txBuf.AddUshort(Params(addr + (i - 3)))
                Next

            Case Cmd_enum.ReadInputRegisters 'Function 04

                txBuf.AddByte(Cmd_enum.ReadInputRegisters)

                addr = rxBuf.ItemUshort(2)
                nRegs = rxBuf.ItemUshort(4)
                If Not RegsInRange(addr, nRegs) OrElse 2 * CInt(nRegs) > Byte.MaxValue Then Exit Sub
                txBuf.AddByte(2 * nRegs)

                For i As Integer = 3 To 3 + (nRegs - 1)
                    txBuf.AddUshort(Params(addr + (i - 3)))
                Next

            Case Cmd_enum.Diagnostics

                txBuf.AddByte(Cmd_enum.Diagnostics)

                Dim subFunc As UInt16 = rxBuf.ItemUshort(2)

                Select Case subFunc
                    Case diagSubFuncs.LoopBack 'Sub Function 0

                        txBuf.AddUshort(diagSubFuncs.LoopBack)
                        ' Echoes every byte after the sub-function up to, but not including, the
                        ' CRC.
                        For ncBytes As Integer = 4 To RxBytes - 3
                            txBuf.AddByte(rxBuf.ItemByte(ncBytes))
                        Next
                    Case Else
                        Exit Sub
                End Select

            ' Coil writes, code 7 and any other code get no reply.
            Case Cmd_enum.WriteSingleCoil
                Exit Sub
            Case 7
                Exit Sub
            Case Else
                Exit Sub
        End Select

        ' Only cases that did not leave early reach this point, so every reply sent carries a CRC.
        txBuf.CrcAppend()
        WriteToSerial(txBuf)

    End Sub

    Private Function RegsInRange(ByVal first As Integer, ByVal count As Integer) As Boolean
        ' Integer arguments keep first + count from wrapping; e.g. first 998 passes with count 2
        ' (1000 = Params.Length) but not with count 3.
        Return first >= 0 AndAlso count >= 0 AndAlso first + count <= Params.Length
    End Function

End Class
