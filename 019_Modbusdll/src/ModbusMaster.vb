' Builds Modbus RTU request frames for a serial master, sends them and checks the replies, turning
' register and coil values to and from .NET types. Each request method fills a byteArr with the
' slave address, the function code, a wire address equal to the caller's addrParam minus one, and
' a payload. It then appends the CRC, writes the frame with WriteToSerial and reads a reply of
' known length with ReadFromSerial. The reply is accepted only if its CRC matches and the echoed
' fields agree. After every exchange, respTime is reduced by slaveTxDuration's estimate of the
' slave's own send time and clamped at zero. The typed helpers sit on top of WriteSingle,
' WriteMultiple and Read, and the 32-bit ones follow the Endian value that MasterInit sets.
Imports System.IO.Ports
Public Class ModbusMaster
    Inherits ModbusServices

    Public Enum Endianness ' Store first the LSB or the MSB?
        Little
        Big
    End Enum

    ''' <summary>
    ''' Word order for 32-bit values, set only by MasterInit; until then it holds the enum's zero
    ''' value, Little.
    ''' </summary>
    Dim Endian As Endianness

    ' specific slave functions

    Private Function slaveTxDuration(ByVal Cmd As Cmd_enum, _
                                     ByVal Subf As diagSubFuncs, _
                                     ByVal nData As Integer) As Double ' in milliseconds
        Dim nBits As Integer
        Dim nbyte As Integer

        ' Estimates in milliseconds how long the slave takes to send its reply: the reply's byte
        ' count times frameNBits(), divided by the baud rate. nbyte starts at 2 for address and
        ' function code, each case adds its payload, and 2 more bytes are added for the CRC.
        ' Example: ReadHoldingRegisters with nData = 2 gives 2 + 5 + 2 = 9 bytes; if frameNBits()
        ' were 11 at 9600 baud, that is 99 / 9600 * 1000 ≈ 10.3 ms.
        nBits = frameNBits()
        nbyte = 2

        Select Case Cmd
            Case Cmd_enum.Diagnostics
                Select Case Subf
                    ' Loop-back echoes the sub-function word and every data word, hence 2 + 2 *
                    ' nData; other sub-functions add nothing.
                    Case 0
                        nbyte = nbyte + (2 + 2 * nData)
                    Case Else
                End Select
            ' Write replies echo a 2-byte address and a 2-byte value or quantity, so nData has no
            ' effect for these commands.
            Case Cmd_enum.WriteSingleRegister, Cmd_enum.WriteSingleCoil, Cmd_enum.WriteMultipleCoils, Cmd_enum.WriteMultipleRegisters
                nbyte = nbyte + 4
            ' For bit reads, nData is the number of packed data bytes, not the number of bits,
            ' plus one byte-count byte.
            Case Cmd_enum.ReadCoils, Cmd_enum.ReadDiscreteInputs
                nbyte = nbyte + (1 + nData)
            Case Cmd_enum.ReadHoldingRegisters, Cmd_enum.ReadInputRegisters
                nbyte = nbyte + (1 + 2 * nData)
            Case Else
        End Select
        ' CRC = 2 bytes

        nbyte = nbyte + 2
        ' durée max
        slaveTxDuration = nBits * nbyte / CommParams.BaudRate * 1000

    End Function

    ''' <summary>
    ''' An open failure is shown in a message box and then passed on to the caller.
    ''' </summary>
    Public Sub MasterInit(ByVal ComName As String, ByVal _Endian As Endianness)
        ' Closing first lets MasterInit be called again with another port or settings, since
        ' SerialPort refuses a PortName change while open.
        If SerPort.IsOpen Then SerPort.Close()
        SerPort.PortName = ComName
        SerPort.BaudRate = CommParams.BaudRate
        SerPort.Parity = CommParams.Parity
        SerPort.StopBits = CommParams.StopBits
        Endian = _Endian ' set the endianness
        Try
            SerPort.Open()
            ' Drops bytes already waiting so that the first reply read is not mixed with stale
            ' data.
            SerPort.DiscardInBuffer()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error!")
            If SerPort.IsOpen Then SerPort.Close()
            SerPort.Dispose()
            Throw
        End Try
    End Sub

    Public Function WriteSingle(ByVal addrSlave As Byte, ByVal addrParam As UInt16, _
                           ByVal dataParam As UInt16, ByRef respTime As Double) As Boolean ' respTime is set to 0 if response arrives before timeout,
        ' else it should be = initial (set by caller) - transmission of the command on the slave (calculated here).
        Dim rxBuf As New byteArr
        Dim txBuf As New byteArr
        ' A function 6 request is address, code, register address, value and CRC, 8 bytes in all.
        ' The slave echoes those same 8 bytes, which is why 8 are awaited and each field is
        ' compared.
        txBuf.AddByte(addrSlave)
        txBuf.AddByte(6)
        txBuf.AddUshort(addrParam - 1)
        txBuf.AddUshort(dataParam)
        txBuf.CrcAppend()

        WriteToSerial(txBuf)
        If Not ReadFromSerial(8, rxBuf, respTime) Then
            WriteSingle = False ' Slave did not answer in time.
        Else
            If rxBuf.CrcVerify Then
                If (rxBuf.ItemByte(0) = addrSlave) And (rxBuf.ItemByte(1) = 6) And (rxBuf.ItemUshort(2) = (addrParam - 1)) And (rxBuf.ItemUshort(4) = dataParam) Then
                    WriteSingle = True
                Else
                    WriteSingle = False
                End If
            Else
                WriteSingle = False
            End If
        End If
        ' Removes the slave's estimated send time from the measured response time; Max keeps the
        ' result from going below zero when the estimate is larger.
        respTime = System.Math.Max(0, respTime - slaveTxDuration(Cmd_enum.WriteSingleRegister, diagSubFuncs.LoopBack, 1))
    End Function
    Public Function WriteSingleBit(ByVal addrSlave As Byte, ByVal addrParam As UInt16, _
                               ByVal dataParam As Boolean, ByRef respTime As Double) As Boolean

        Dim rxBuf As New byteArr
        Dim txBuf As New byteArr
        Dim _dataParam As UInt16
        ' Function 5 encodes ON as FF00 and OFF as 0000; _dataParam keeps its default 0 when
        ' dataParam is False.
        If dataParam = True Then
            _dataParam = &HFF00
        End If
        txBuf.AddByte(addrSlave)
        txBuf.AddByte(5)
        txBuf.AddUshort(addrParam - 1)
        txBuf.AddUshort(_dataParam)
        txBuf.CrcAppend()

        WriteToSerial(txBuf)
        If Not ReadFromSerial(8, rxBuf, respTime) Then
            WriteSingleBit = False ' Slave did not answer in time.
        Else
            If rxBuf.CrcVerify Then
                If (rxBuf.ItemByte(0) = addrSlave) And (rxBuf.ItemByte(1) = 5) And (rxBuf.ItemUshort(2) = (addrParam - 1)) And (rxBuf.ItemUshort(4) = _dataParam) Then
                    WriteSingleBit = True
                Else
                    WriteSingleBit = False
                End If
            Else
                WriteSingleBit = False
            End If
        End If
        respTime = System.Math.Max(0, respTime - slaveTxDuration(Cmd_enum.WriteSingleCoil, diagSubFuncs.LoopBack, 1))
    End Function

    Public Function WriteMultiple(ByVal addrSlave As Byte, ByVal addrParam As UInt16, _
                           ByVal dataParams() As UInt16, ByRef respTime As Double) As Boolean

        Dim rxBuf As New byteArr
        Dim txBuf As New byteArr

        ' Allows 1..123 registers; 123 * 2 = 246 data bytes still fits the single byte-count field
        ' written below.
        If dataParams.Length > 123 Or dataParams.Length < 1 Then
            WriteMultiple = False
            Exit Function
        End If

        txBuf.AddByte(addrSlave)
        txBuf.AddByte(16)
        txBuf.AddUshort(addrParam - 1)
        txBuf.AddUshort(dataParams.Length)
        txBuf.AddByte(CByte(2 * dataParams.Length))

        For i = 1 To dataParams.Length
            txBuf.AddUshort(dataParams(i - 1))
        Next

        txBuf.CrcAppend()

        WriteToSerial(txBuf)
        ' The function 16 reply is 8 bytes and echoes the start address and the register count,
        ' not the data.
        If Not ReadFromSerial(8, rxBuf, respTime) Then
            WriteMultiple = False ' Slave did not answer in time.
        Else
            If rxBuf.CrcVerify Then
                If (rxBuf.ItemByte(0) = addrSlave) And (rxBuf.ItemByte(1) = 16) And (rxBuf.ItemUshort(2) = (addrParam - 1)) And (rxBuf.ItemUshort(4) = dataParams.Length) Then
                    WriteMultiple = True
                Else
                    WriteMultiple = False
                End If
            Else
                WriteMultiple = False
            End If
        End If
        respTime = System.Math.Max(0, respTime - slaveTxDuration(Cmd_enum.WriteMultipleRegisters, diagSubFuncs.LoopBack, dataParams.Length))
    End Function
    Public Function WriteMultipleBit(ByVal addrSlave As Byte, ByVal addrParam As UInt16, _
                           ByVal dataParams() As Byte, ByVal nBits As UInt16, ByRef respTime As Double) As Boolean

        Dim rxBuf As New byteArr
        Dim txBuf As New byteArr

        ' Accepts 1..1968 bits, and dataParams must hold exactly ceil(nBits / 8) packed bytes; for
        ' example, 10 bits need 2 bytes.
        If nBits > 1968 Or nBits < 1 Then
            WriteMultipleBit = False
            Exit Function
        End If
        If dataParams.Length <> Math.Ceiling(nBits / 8) Then
            WriteMultipleBit = False
            Exit Function
        End If
        txBuf.AddByte(addrSlave)
        txBuf.AddByte(15)
        txBuf.AddUshort(addrParam - 1)
        txBuf.AddUshort(nBits)

        ' The byte count is followed by the caller's packed bytes, copied unchanged.
        txBuf.AddByte(Math.Ceiling(nBits / 8))
        For i As Integer = 1 To Math.Ceiling(nBits / 8)

            txBuf.AddByte(dataParams(i - 1))

        Next i

        txBuf.CrcAppend()

        WriteToSerial(txBuf)

        ' The 8-byte reply echoes the start address and the bit count, and that count is compared
        ' with nBits.
        If Not ReadFromSerial(8, rxBuf, respTime) Then
            WriteMultipleBit = False ' Slave did not answer in time.
        Else
            If rxBuf.CrcVerify Then
                If (rxBuf.ItemByte(0) = addrSlave) And (rxBuf.ItemByte(1) = 15) And (rxBuf.ItemUshort(2) = (addrParam - 1)) And (rxBuf.ItemUshort(4) = nBits) Then
                    WriteMultipleBit = True
                Else
                    WriteMultipleBit = False
                End If
            Else
                WriteMultipleBit = False
            End If
        End If
        respTime = System.Math.Max(0, respTime - slaveTxDuration(Cmd_enum.WriteMultipleCoils, diagSubFuncs.LoopBack, dataParams.Length))
    End Function

    Public Function Read(ByVal addrSlave As Byte, ByVal addrParam As UInt16, ByVal nParams As Integer, ByVal cmd As Cmd_enum, ByRef rxParams() As UInt16, ByRef respTime As Double) As Boolean

        Dim rxBuf As New byteArr
        Dim txBuf As New byteArr

        ' Limits a read to 1..125 registers so that the reply's 2 * nParams data bytes fit its
        ' byte-count field.
        If nParams > 125 Or nParams < 1 Then
            rxParams = Nothing
            Read = False
            Exit Function
        End If

        txBuf.AddByte(addrSlave)
        ' cmd goes out as the function code, and the check below accepts a reply function of
        ' either 3 or 4.
        txBuf.AddByte(cmd)
        txBuf.AddUshort(addrParam - 1)
        txBuf.AddUshort(nParams)
        txBuf.CrcAppend()

        WriteToSerial(txBuf)
        ' The expected reply is address, function, byte count, 2 * nParams data bytes and 2 CRC
        ' bytes; for example, nParams = 2 gives 9 bytes.
        If Not ReadFromSerial((3 + nParams * 2 + 2), rxBuf, respTime) Then
            Read = False ' Slave did not answer in time.
        Else
            If rxBuf.CrcVerify Then
                If (rxBuf.ItemByte(0) = addrSlave) And _
                    ((rxBuf.ItemByte(1) = 3) Or (rxBuf.ItemByte(1) = 4)) And _
                    (rxBuf.ItemByte(2) = (2 * nParams)) Then
                    ReDim rxParams(nParams - 1)
                    ' Each register takes two bytes starting at offset 3, so i = 3, 5, 7 maps to
                    ' rxParams indexes 0, 1, 2.
                    For i = 3 To (3 + 2 * (nParams - 1)) Step 2
                        rxParams((i - 3) / 2) = rxBuf.ItemUshort(i)
                    Next
                    Read = True
                Else
                    Read = False
                End If
            Else
                Read = False
            End If
        End If
        respTime = System.Math.Max(0, respTime - slaveTxDuration(Cmd_enum.ReadInputRegisters, diagSubFuncs.LoopBack, nParams))
        ' Callers get rxParams = Nothing whenever False is returned.
        If Read = False Then rxParams = Nothing

    End Function

    Public Function ReadBit(ByVal addrSlave As Byte, ByVal addrParam As UInt16, ByVal nParams As UInt16, ByVal cmd As Cmd_enum, ByRef rxParams() As Byte, ByRef respTime As Double) As Boolean
        Dim rxBuf As New byteArr
        Dim txBuf As New byteArr

        ' Allows 1..2000 bits, and cmd must be function 1 or 2; anything else is refused before
        ' the port is used.
        If nParams > 2000 Or nParams < 1 Then
            rxParams = Nothing
            ReadBit = False
            Exit Function
        End If

        If cmd > 2 Or cmd < 1 Then
            rxParams = Nothing
            ReadBit = False
            Exit Function
        End If
        txBuf.AddByte(addrSlave)
        txBuf.AddByte(cmd)
        txBuf.AddUshort(addrParam - 1)
        txBuf.AddUshort(nParams)
        txBuf.CrcAppend()

        WriteToSerial(txBuf)

        ' Reply length is 3 header bytes, ceil(nParams / 8) packed bytes and 2 CRC bytes; for
        ' example, 10 bits give 2 data bytes and a 7-byte reply.
        If Not ReadFromSerial((3 + Math.Ceiling(nParams / 8) + 2), rxBuf, respTime) Then
            ReadBit = False ' Slave did not answer in time.
        Else
            If rxBuf.CrcVerify Then
                If (rxBuf.ItemByte(0) = addrSlave) And _
                    (rxBuf.ItemByte(1) = cmd) And _
                    (rxBuf.ItemByte(2) = Math.Ceiling(nParams / 8)) Then
                    ' rxParams receives the packed bytes unchanged, and unpacking the bits is left
                    ' to the caller.
                    ReDim rxParams(System.Math.Ceiling(nParams / 8) - 1)
                    For i As Integer = 3 To ((3 + Math.Ceiling(nParams / 8)) - 1)
                        rxParams(i - 3) = rxBuf.ItemByte(i)
                    Next
                    ReadBit = True
                Else
                    ReadBit = False
                End If
            Else
                ReadBit = False
            End If
        End If
        ' The estimate receives the packed byte count, matching how slaveTxDuration sizes bit-read
        ' replies.
        respTime = System.Math.Max(0, respTime - slaveTxDuration(cmd, diagSubFuncs.LoopBack, CInt(Math.Ceiling(nParams / 8))))
        If ReadBit = False Then rxParams = Nothing

    End Function

    Public Function Diagnostics(ByVal addrSlave As Byte, ByVal subF As UShort, ByVal dataParams() As UInt16, ByRef rxParams() As UInt16, ByRef respTime As Double) As Boolean


        Dim rxBuf As New byteArr
        Dim txBuf As New byteArr

        ' Only sub-function 0 (loop-back) is sent; any other returns False without touching the
        ' port.
        If subF <> 0 Then
            rxParams = Nothing
            Diagnostics = False
            Exit Function
        Else
            txBuf.AddByte(addrSlave)
            txBuf.AddByte(8)
            txBuf.AddUshort(subF)

            For i = 1 To dataParams.Length
                txBuf.AddUshort(dataParams(i - 1))
            Next

            txBuf.CrcAppend()

            WriteToSerial(txBuf)

            ' The loop-back reply mirrors the request (address, function 8, sub-function word, the
            ' same data words, then CRC), so its length is 4 + 2 * n + 2.
            If Not ReadFromSerial((4 + 2 * dataParams.Length + 2), rxBuf, respTime) Then
                Diagnostics = False ' Slave did not answer in time.
            Else
                If rxBuf.CrcVerify Then
                    If (rxBuf.ItemByte(0) = addrSlave) And _
                        (rxBuf.ItemByte(1) = 8) Then
                        ReDim rxParams(dataParams.Length - 1)
                        ' Echoed words start at offset 4, after the sub-function word, so i = 4, 6
                        ' maps to indexes 0, 1. The echoed data is returned to the caller rather
                        ' than compared with dataParams.
                        For i = 4 To (4 + 2 * (dataParams.Length - 1)) Step 2
                            rxParams((i - 4) / 2) = rxBuf.ItemUshort(i)
                        Next
                        Diagnostics = True
                    Else
                        Diagnostics = False
                    End If
                Else
                    Diagnostics = False
                End If
            End If
            respTime = System.Math.Max(0, respTime - slaveTxDuration(Cmd_enum.Diagnostics, subF, dataParams.Length))
            If Diagnostics = False Then rxParams = Nothing
        End If
    End Function

    ' generic slave functions

    Public Function WriteUShort(ByVal addrSlave As Byte, ByVal addrParam As UInt16, ByVal dataParam As UInt16, ByRef respTime As Double) As Boolean
        Return WriteSingle(addrSlave, addrParam, dataParam, respTime)
    End Function
    Public Function WriteSShort(ByVal addrSlave As Byte, ByVal addrParam As UInt16, ByVal dataParam As Int16, ByRef respTime As Double) As Boolean
        Dim _dataParam As UInt16

        ' Negative values keep their 16 bits in unsigned form by adding 65536; for example, -1
        ' becomes 65535.
        If dataParam >= 0 Then
            _dataParam = dataParam
        Else
            _dataParam = dataParam + 2 ^ 16
        End If
        Return WriteSingle(addrSlave, addrParam, _dataParam, respTime)
    End Function

    Public Function WriteULong(ByVal addrSlave As Byte, ByVal addrParam As UInt16, ByVal dataParam As UInt32, ByRef respTime As Double) As Boolean
        Dim _dataParams(1) As UInt16

        ' Splits the value into two registers written as one block at addrParam. For example,
        ' 0x12345678 becomes {0x1234, 0x5678} for Big and {0x5678, 0x1234} for Little.
        If Endian = Endianness.Big Then
            _dataParams(0) = dataParam >> 16 And 65535   ' MSB
            _dataParams(1) = dataParam And 65535         ' LSB
        Else
            _dataParams(0) = dataParam And 65535         ' LSB
            _dataParams(1) = dataParam >> 16 And 65535   ' MSB
        End If
        Return WriteMultiple(addrSlave, addrParam, _dataParams, respTime)
    End Function
    Public Function WriteSLong(ByVal addrSlave As Byte, ByVal addrParam As UInt16, ByVal dataParam As Int32, ByRef respTime As Double) As Boolean
        Dim _dataParams(1) As UInt16
        Dim myULong As UInt32

        If dataParam >= 0 Then
            myULong = dataParam
        Else
            myULong = dataParam + 2 ^ 32
        End If

        ' The words are cut straight from dataParam with an arithmetic shift and a mask, which
        ' keeps the two's-complement bits. For example, -2 gives a high word of 0xFFFF and a low
        ' word of 0xFFFE, placed in the same order as in WriteULong.
        If Endian = Endianness.Big Then
            _dataParams(0) = dataParam >> 16 And 65535   ' MSB
            _dataParams(1) = dataParam And 65535         ' LSB
        Else
            _dataParams(0) = dataParam And 65535         ' LSB
            _dataParams(1) = dataParam >> 16 And 65535   ' MSB
        End If
        Return WriteMultiple(addrSlave, addrParam, _dataParams, respTime)
    End Function

    Public Function WriteTag(ByVal addrSlave As Byte, ByVal addrParam As UInt16, ByVal dataParam As String, ByRef respTime As Double) As Boolean
        Dim myUshorts(7) As UInt16
        ' Tags longer than 16 characters are refused; shorter ones are padded with spaces so that
        ' exactly 8 registers are written.
        If dataParam.Length > 16 Then
            Return False
        Else
            Dim char1, char2 As Integer
            While dataParam.Length < 16
                dataParam = dataParam & " " ' blank if tag < 16 chars.
            End While
            Dim index As Integer
            index = 0
            ' Each pair of characters forms one register, with the first character in the low
            ' byte; for example, "AB" gives 0x4241, which AddUshort then sends as 'B' before 'A'.
            For i As Integer = 0 To dataParam.Length - 1 Step 2
                char1 = AscW(Mid(dataParam, i + 1, 1)) ' odd position (i+1)
                char2 = AscW(Mid(dataParam, i + 2, 1)) << 8 ' even position
                char2 = char2 + char1
                myUshorts(index) = char2
                index = index + 1
            Next
            Return WriteMultiple(addrSlave, addrParam, myUshorts, respTime)
        End If

    End Function


    ''' <summary>
    ''' Reads one register through Read; on failure, rxParam is cleared to 0.
    ''' </summary>
    Public Function ReadUShort(ByVal addrSlave As Byte, ByVal addrParam As UInt16, ByVal cmd As Cmd_enum, ByRef rxParam As UInt16, ByRef respTime As Double) As Boolean
        Dim rxParams() As UInt16 = Nothing
        If Read(addrSlave, addrParam, 1, cmd, rxParams, respTime) = False Then
            rxParam = Nothing
            Return False
        Else
            rxParam = rxParams(0)
            Return True
        End If
    End Function
    
    Public Function ReadSShort(ByVal addrSlave As Byte, ByVal addrParam As UInt16, ByVal cmd As Cmd_enum, ByRef rxParam As Int16, ByRef respTime As Double) As Boolean
        Dim rxParams() As UInt16 = Nothing

        If Read(addrSlave, addrParam, 1, cmd, rxParams, respTime) = False Then
            rxParam = Nothing
            Return False
        Else
            ' Values 32768..65535 form the negative half; for example, 65535 becomes -1.
            If rxParams(0) >= 2 ^ 15 Then
                rxParam = (rxParams(0)) - 2 ^ 16
            Else
                rxParam = rxParams(0)
            End If
            Return True
        End If
    End Function
    
    Public Function ReadULong(ByVal addrSlave As Byte, ByVal addrParam As UInt16, ByVal cmd As Cmd_enum, ByRef rxParam As UInt32, ByRef respTime As Double) As Boolean
        Dim rxParams() As UInt16 = Nothing
        Dim orderedParams(1) As UInt32

        If Read(addrSlave, addrParam, 2, cmd, rxParams, respTime) = False Then
            rxParam = Nothing
            Return False
        Else

            ' Copying into UInt32 first lets the shift by 16 keep the high word, because shifting
            ' a UInt16 by 16 leaves it unchanged.
            orderedParams(0) = rxParams(0)
            orderedParams(1) = rxParams(1)

            ' Little means the first register holds the low word: registers {0x5678, 0x1234} give
            ' 0x12345678, while Big would give 0x56781234.
            If Endian = Endianness.Little Then
                rxParam = (orderedParams(1) << 16) + orderedParams(0)
            Else
                rxParam = (orderedParams(0) << 16) + orderedParams(1)
            End If

            Return True
        End If

    End Function
    Public Function ReadSLong(ByVal addrSlave As Byte, ByVal addrParam As UInt16, ByVal cmd As Cmd_enum, ByRef rxParam As Int32, ByRef respTime As Double) As Boolean
        Dim rxParams() As UInt16 = Nothing
        Dim orderedParams(1) As UInt32
        Dim myULong As UInt32

        If Read(addrSlave, addrParam, 2, cmd, rxParams, respTime) = False Then
            rxParam = Nothing
            Return False
        Else
            orderedParams(0) = rxParams(0)
            orderedParams(1) = rxParams(1)
            If Endian = Endianness.Little Then
                myULong = (orderedParams(1) << 16) + orderedParams(0)
            Else
                myULong = (orderedParams(0) << 16) + orderedParams(1)
            End If
            ' Unsigned results of 2^31 or more move into the negative range; for example,
            ' 0xFFFFFFFE becomes -2.
            If myULong >= 2 ^ 31 Then
                rxParam = myULong - 2 ^ 32
            Else
                rxParam = myULong
            End If
            Return True
        End If
        
    End Function

    Public Function ReadTag(ByVal addrSlave As Byte, ByVal addrParam As UInt16, ByVal cmd As Cmd_enum, ByRef rxParam As String, ByRef respTime As Double) As Boolean
        Dim myUshorts() As UInt16 = Nothing
        Dim myBytes(1) As Char
        Dim myString As String = ""
        ' Always reads 8 registers, the block size that WriteTag writes.
        If Read(addrSlave, addrParam, 8, cmd, myUshorts, respTime) = False Then
            rxParam = Nothing
            Return False
        Else
            ' Undoes WriteTag's packing by emitting each register's low byte before its high byte,
            ' giving 16 characters with any pad spaces kept.
            For i As Integer = 0 To myUshorts.Length - 1
                myBytes(0) = ChrW(myUshorts(i) >> 8)
                myBytes(1) = ChrW(myUshorts(i) And 255)
                myString = myString & myBytes(1) & myBytes(0) ' even position = LSByte; Odd position = MSByte
            Next
            rxParam = myString
            Return True
        End If

    End Function

End Class
