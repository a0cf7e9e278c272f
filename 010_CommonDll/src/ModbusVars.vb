''' <summary>
''' Describes slave registers as typed objects that can be transferred over Modbus and saved to a
''' binary file. Each Var subclass inherits ModbusMaster and holds a function code, a register
''' address stored as the given address plus one, a response time and a typed value; its Read and
''' Write pass these fields to the inherited master routine for that type. ReadFromFile and
''' WriteToFile go through BinaryReader and BinaryWriter, so a file can be read back only in the
''' order and with the widths it was written. ModuleVars and ModbusVars group descriptors and stop
''' at the first transfer that fails, and Modbus_Vars_H5700 reuses the group logic with other
''' registers.
''' </summary>
Public Class Modbus_Vars

    ''' <summary>
    ''' Five identification registers at input addresses 0 to 4, transferred with slave address 1.
    ''' </summary>
    Public Class ModuleVars
        Public gmCode As New VarUshort(0, 0, ModbusServices.Cmd_enum.ReadInputRegisters, 0)
        Public swCode As New VarUshort(1, 0, ModbusServices.Cmd_enum.ReadInputRegisters, 0)
        Public instCode As New VarUshort(2, 0, ModbusServices.Cmd_enum.ReadInputRegisters, 0)
        Public optCode As New VarUshort(3, 0, ModbusServices.Cmd_enum.ReadInputRegisters, 0)
        Public hwCode As New VarUshort(4, 0, ModbusServices.Cmd_enum.ReadInputRegisters, 0)
        ''' <summary>
        ''' Reads in the order gm, inst, opt, hw, sw and returns False at the first failure, so the
        ''' registers after it are not read.
        ''' </summary>
        Public Function ReadSerial() As Boolean
            If Not gmCode.Read(1) Then Return False
            If Not instCode.Read(1) Then Return False
            If Not optCode.Read(1) Then Return False
            If Not hwCode.Read(1) Then Return False
            If Not swCode.Read(1) Then Return False
            Return True
        End Function
        ''' <summary>
        ''' Each value takes four bytes and the order must match WriteToFile; on an exception the
        ''' fields read before it keep their new values.
        ''' </summary>
        Public Function ReadFromFile(ByVal br As IO.BinaryReader) As Boolean
            Try
                gmCode.ReadFromFile(br)
                instCode.ReadFromFile(br)
                optCode.ReadFromFile(br)
                hwCode.ReadFromFile(br)
                swCode.ReadFromFile(br)
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function
        Public Function WriteToFile(ByVal bw As IO.BinaryWriter) As Boolean
            Try
                gmCode.WriteToFile(bw)
                instCode.WriteToFile(bw)
                optCode.WriteToFile(bw)
                hwCode.WriteToFile(bw)
                swCode.WriteToFile(bw)
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function
    End Class
    Public Class ModbusVars
        ''' <summary>
        ''' The command steers only Read; Write goes through WriteUShort whatever the command is.
        ''' </summary>
        Public address As New VarUshort(300, 0, ModbusServices.Cmd_enum.ReadInputRegisters, 0)
        Public baudrate As New VarUshort(301, 0, ModbusServices.Cmd_enum.ReadInputRegisters, 0)
        Public format As New VarUshort(302, 0, ModbusServices.Cmd_enum.ReadInputRegisters, 0)

        Public Function ReadSerial() As Boolean
            If Not address.Read(1) Then Return False
            If Not baudrate.Read(1) Then Return False
            If Not format.Read(1) Then Return False
            Return True
        End Function
        ''' <summary>
        ''' Sends the three registers one at a time to slave 1 and stops at the first failure.
        ''' </summary>
        Public Function WriteSerial() As Boolean
            If Not address.Write(1) Then Return False
            If Not baudrate.Write(1) Then Return False
            If Not format.Write(1) Then Return False
            Return True
        End Function

        Public Function ReadFromFile(ByVal br As IO.BinaryReader) As Boolean
            Try
                address.ReadFromFile(br)
                baudrate.ReadFromFile(br)
                format.ReadFromFile(br)
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function
        Public Function WriteToFile(ByVal bw As IO.BinaryWriter) As Boolean
            Try
                address.WriteToFile(bw)
                baudrate.WriteToFile(bw)
                format.WriteToFile(bw)
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function
    End Class


    ''' <summary>
    ''' Common descriptor fields; inheriting ModbusMaster gives each descriptor direct access to the
    ''' master transfer routines.
    ''' </summary>
    Public Class Var
        Inherits ModbusMaster
        Public command As ModbusServices.Cmd_enum
        Public paramAddr As UInt16
        Public respTime As Double
    End Class


    Public Class VarUshort
        Inherits Var

        Public value As UInt16

        Public Sub New(ByVal address As UInt16, ByVal initvalue As UInt16, ByVal cmd As ModbusServices.Cmd_enum, Optional ByVal rTime As Double = 0)
            command = cmd
            ' E.g. address 300 is stored as paramAddr 301.
            paramAddr = address + 1
            respTime = rTime
            value = initvalue
        End Sub

        ''' <summary>
        ''' Uses the stored command, so the same descriptor type can read with 03 or 04.
        ''' </summary>
        Public Function Read(ByVal addrSlave As UInt16) As Boolean
            Return ReadUShort(addrSlave, paramAddr, command, value, respTime)
        End Function
        Public Function Write(ByVal addrSlave As UInt16) As Boolean
            Return WriteUShort(addrSlave, paramAddr, value, respTime)
        End Function

        ''' <summary>
        ''' Parses decimal text into a fixed-point count scaled by 10^ndec, cutting extra digits:
        ''' '12,345' with ndec 2 becomes '12' &amp; '34' = 1234, and '7' becomes 700. Text that does
        ''' not parse gives 0.
        ''' </summary>
        Public Sub FromStringFormat(ByVal s As String, ByVal ndec As Integer)
            Dim conv_value As Int64 'Conv_value = value*int value for parameter
            Try
                s = Replace(s, ",", ".") 'Change symbol, troughout all string
                Dim Buf As String() = Split(s, ".")  'Split integer and decimal part 
                ' A text starting with the separator, such as '.5', gets '0' as its integer part.
                If Buf(0) = "" Then Buf(0) = "0"    'Avoid "" condiotion 
                'Two parts decimal and integer exists 
                If Buf.Length > 1 Then
                    ' The zero padding lets Mid take ndec digits even when fewer were typed; '1.5'
                    ' with ndec 2 gives '150'.
                    Buf(1) = Buf(1) & "000000000000" 'Highest precision 12
                    Buf(1) = Mid$(Buf(1), 1, ndec) 'Extract the number of decimal digits
                    s = Buf(0) & Buf(1) 'Concateante integer and decimal part
                Else
                    'No decimal part
                    s = Buf(0)
                    For i As Integer = 0 To ndec - 1
                        s = s & "0" 'Put zero number of time ndec
                    Next
                End If
                conv_value = Convert.ToInt64(s)
            Catch
                conv_value = 0
            End Try
            'Check overflow
            If conv_value > UInt16.MaxValue Then conv_value = UInt16.MaxValue
            If conv_value < UInt16.MinValue Then conv_value = UInt16.MinValue
            value = conv_value 'Assign converted value
        End Sub

        ''' <summary>
        ''' Formats the argument, which shadows the field, as fixed point with ndec decimals: -1234
        ''' with ndec 2 gives '-12.34'.
        ''' </summary>
        Public Function ToStringFormat_Int16(ByVal ndec As Integer, ByRef value As Int16) As String
            Dim sign_v As Integer 'The sign is a integer number
            Dim conv_value As Integer 'Convert value = sign*Int16

            Dim s As String 'The String version of conv_value

            sign_v = Math.Sign(value) 'Extract the sign
            conv_value = Math.Abs(value) 'ABS

            s = Convert.ToString(conv_value) 'Convert number to string

            'If decimal part present
            If ndec > 0 Then
                'If number of digits lower than decimal + 1, pad with leading zeros
                While s.Length < (ndec + 1)
                    ' Padding leaves at least one digit before the point: 5 with ndec 2 becomes
                    ' '005' and then '0.05'.
                    s = "0" & s
                End While
                s = Microsoft.VisualBasic.Left(s, s.Length - ndec) & "." & Microsoft.VisualBasic.Mid(s, s.Length - ndec + 1, ndec)
            End If

            'Put the sign
            If sign_v < 0 Then
                s = "-" & s
            End If

            Return s
        End Function

        ''' <summary>
        ''' The 16-bit value takes four bytes on file as an Int32, matching WriteToFile.
        ''' </summary>
        Public Sub ReadFromFile(ByVal br As IO.BinaryReader)
            value = br.ReadInt32
        End Sub
        Public Sub WriteToFile(ByVal bw As IO.BinaryWriter)
            bw.Write(Convert.ToInt32(value))
        End Sub
    End Class


    Public Class VarUshortArr
        Inherits Var

        Public value As UInt16()
        ''' <summary>
        ''' nParams sets how many registers are requested and how many file entries are read or
        ''' written; value must hold at least that many elements.
        ''' </summary>
        Public nParams As UInt16

        Public Sub New(ByVal address As UInt16, ByVal initvalue As UInt16(), ByVal cmd As ModbusServices.Cmd_enum, ByVal nPrms As UInt16, Optional ByVal rTime As Double = 0)
            command = cmd
            paramAddr = address + 1
            respTime = rTime
            value = initvalue
            nParams = nPrms
        End Sub

        Public Function Read(ByVal addrSlave As UInt16) As Boolean
            Return ReadUShort_Arr(addrSlave, paramAddr, command, nParams, value, respTime)
        End Function

        Public Function Write(ByVal addrSlave As UInt16) As Boolean
            Return WriteMultiple(addrSlave, paramAddr, value, respTime)
        End Function

        Public Sub ReadFromFile(ByVal br As IO.BinaryReader)
            ' Four bytes per element, as in VarUshort.
            For j As UInt16 = 0 To nParams - 1
                value(j) = br.ReadInt32
            Next
        End Sub
        Public Sub WriteToFile(ByVal bw As IO.BinaryWriter)
            For j As UInt16 = 0 To nParams - 1
                bw.Write(Convert.ToInt32(value(j)))
            Next
        End Sub

    End Class


    Public Class VarSshort
        Inherits Var

        Public value As Int16

        Public Sub New(ByVal address As UInt16, ByVal initvalue As Int16, ByVal cmd As ModbusServices.Cmd_enum, Optional ByVal rTime As Double = 0)
            command = cmd
            paramAddr = address + 1
            respTime = rTime
            value = initvalue
        End Sub

        Public Function Read(ByVal addrSlave As UInt16) As Boolean
            Return ReadSShort(addrSlave, paramAddr, command, value, respTime)
        End Function
        Public Function Write(ByVal addrSlave As UInt16) As Boolean
            Return WriteSShort(addrSlave, paramAddr, value, respTime)
        End Function

        Public Sub ReadFromFile(ByVal br As IO.BinaryReader)
            ' Two bytes on file, matching the Int16 written by WriteToFile.
            value = br.ReadInt16
        End Sub
        Public Sub WriteToFile(ByVal bw As IO.BinaryWriter)
            bw.Write(value)
        End Sub

    End Class


    Public Class VarULong
        Inherits Var

        Public value As UInt64

        Public Sub New(ByVal address As UInt16, ByVal initvalue As UInt64, ByVal cmd As ModbusServices.Cmd_enum, Optional ByVal rTime As Double = 0)
            command = cmd
            paramAddr = address + 1
            respTime = rTime
            value = initvalue
        End Sub

        Public Function Read(ByVal addrSlave As UInt16) As Boolean
            Return ReadULong(addrSlave, paramAddr, command, value, respTime)
        End Function
        Public Function Write(ByVal addrSlave As UInt16) As Boolean
            Return WriteULong(addrSlave, paramAddr, value, respTime)
        End Function

        Public Sub ReadFromFile(ByVal br As IO.BinaryReader)
            ' Eight bytes on file, matching WriteToFile.
            value = br.ReadUInt64
        End Sub
        Public Sub WriteToFile(ByVal bw As IO.BinaryWriter)
            bw.Write(value)
        End Sub

    End Class


    Public Class VarSLong
        Inherits Var

        Public value As Int64

        Public Sub New(ByVal address As UInt16, ByVal initvalue As Int64, ByVal cmd As ModbusServices.Cmd_enum, Optional ByVal rTime As Double = 0)
            command = cmd
            paramAddr = address + 1
            respTime = rTime
            value = initvalue
        End Sub

        Public Function Read(ByVal addrSlave As UInt16) As Boolean
            Return ReadSLong(addrSlave, paramAddr, command, value, respTime)
        End Function
        Public Function Write(ByVal addrSlave As UInt16) As Boolean
            Return WriteSLong(addrSlave, paramAddr, value, respTime)
        End Function

        ''' <summary>
        ''' Keeps ndec_display decimals from the text, then multiplies by 10^ndec_insert: '1.5' with
        ''' ndec_display 1 and ndec_insert 2 gives 15 × 100 = 1500. The result is clamped to
        ''' SI32_MIN..SI32_MAX, and text that does not parse gives 0.
        ''' </summary>
        Public Sub FromStringFormat(ByVal s As String, ByVal ndec_insert As Integer, ByVal ndec_display As Integer)
            Dim conv_value As Int64 'Conv_value = value*int value for parameter
            Try
                s = Replace(s, ",", ".") 'Change symbol, troughout all string
                Dim Buf As String() = Split(s, ".")  'Split integer and decimal part 
                If Buf(0) = "" Then Buf(0) = "0"    'Avoid "" condiotion 
                'Two parts decimal and integer exists 
                If Buf.Length > 1 Then
                    Buf(1) = Buf(1) & "000000000000" 'Highest precision 12
                    Buf(1) = Mid$(Buf(1), 1, ndec_display) 'Extract the number of decimal digits
                    s = Buf(0) & Buf(1) 'Concateante integer and decimal part
                Else
                    'No decimal part
                    s = Buf(0)
                    For i As Integer = 0 To ndec_display - 1
                        s = s & "0" 'Put zero number of time ndec
                    Next
                End If
                conv_value = Convert.ToInt64(s)
                conv_value = conv_value * Math.Pow(10, ndec_insert)
            Catch
                conv_value = 0
            End Try
            'Check overflow
            If conv_value > SI32_MAX Then conv_value = SI32_MAX
            If conv_value < SI32_MIN Then conv_value = SI32_MIN
            value = conv_value 'Assign converted value
        End Sub
        Public Function ToStringFormat(ByVal ndec_remove As Integer, ByVal ndec_display As Integer) As String
            Dim sign_v As Int64 'The sign is a integer number
            Dim conv_value As Int64
            Dim s As String 'The String version of conv_value
            ' The rounded quotient is stored back into value before formatting, so value itself
            ' changes on each call; Math.Round takes halves to even, so 1250 with ndec_remove 2
            ' gives 12.
            value = Math.Round(value / Math.Pow(10, ndec_remove))
            sign_v = Math.Sign(value) 'Extract the sign
            conv_value = Math.Abs(value) 'ABS

            s = Convert.ToString(conv_value) 'Convert number to string

            'If decimal part present
            If ndec_display > 0 Then
                'If number of digits lower than decimal + 1, pad with leading zeros
                While s.Length < (ndec_display + 1)
                    s = "0" & s
                End While
                ' With value 123456, ndec_remove 2 and ndec_display 1: 1234.56 rounds to 1235,
                ' shown as '123.5'.
                s = Microsoft.VisualBasic.Left(s, s.Length - ndec_display) & "." & Microsoft.VisualBasic.Mid(s, s.Length - ndec_display + 1, ndec_display)
            End If

            'Put the sign
            If sign_v < 0 Then
                s = "-" & s
            End If

            Return s
        End Function

        Public Sub ReadFromFile(ByVal br As IO.BinaryReader)
            ' Eight bytes on file, matching WriteToFile.
            value = br.ReadInt64
        End Sub
        Public Sub WriteToFile(ByVal bw As IO.BinaryWriter)
            bw.Write(value)
        End Sub
    End Class


    Public Class VarSLongArr
        Inherits Var

        ''' <summary>
        ''' nParams is handed to the master routines as the element count.
        ''' </summary>
        Public value As Int32()
        Public nParams As UInt16

        Public Sub New(ByVal address As UInt16, ByVal initvalue As Int32(), ByVal cmd As ModbusServices.Cmd_enum, ByVal nPrms As UInt16, Optional ByVal rTime As Double = 0)
            command = cmd
            paramAddr = address + 1
            respTime = rTime
            value = initvalue
            nParams = nPrms
        End Sub

        Public Function Read(ByVal addrSlave As UInt16) As Boolean
            Return ReadSLongMult(addrSlave, paramAddr, command, value, nParams, respTime)
        End Function
        Public Function Write(ByVal addrSlave As UInt16) As Boolean
            Return WriteSLongMult(addrSlave, paramAddr, value, nParams, respTime)
        End Function

        Public Sub ReadFromFile(ByVal br As IO.BinaryReader)
            ' Always takes exactly 100 Int32 entries (400 bytes), resizing value to 100 elements
            ' and keeping existing ones; WriteToFile writes value.Count entries, so the two
            ' layouts agree when value holds 100 elements.
            ReDim Preserve value(99)
            For j As UInt16 = 0 To 99
                value(j) = br.ReadInt32
            Next
        End Sub
        Public Sub WriteToFile(ByVal bw As IO.BinaryWriter)
            For j As UInt16 = 0 To value.Count - 1
                bw.Write(value(j))
            Next
        End Sub


    End Class


    Public Class VarTag
        Inherits Var

        Public value As String

        Public Sub New(ByVal address As UInt16, ByVal initvalue As String, ByVal cmd As ModbusServices.Cmd_enum, Optional ByVal rTime As Double = 0)
            command = cmd
            paramAddr = address + 1
            respTime = rTime
            value = initvalue
        End Sub

        Public Function Read(ByVal addrSlave As UInt16) As Boolean
            Return ReadTag(addrSlave, paramAddr, command, value, respTime)
        End Function
        Public Function Write(ByVal addrSlave As UInt16) As Boolean
            Return WriteTag(addrSlave, paramAddr, value, respTime)
        End Function

        Public Sub ReadFromFile(ByVal br As IO.BinaryReader)
            ' BinaryWriter.Write(String) stores a length prefix, which ReadString uses to find
            ' where the text ends.
            value = br.ReadString
        End Sub
        Public Sub WriteToFile(ByVal bw As IO.BinaryWriter)
            bw.Write(value)
        End Sub

    End Class


    Public Class VarBit
        Inherits Var

        ''' <summary>
        ''' value carries the coil bytes for multi-bit transfers, nBits their count, and dataparam
        ''' the state sent by a single-coil write.
        ''' </summary>
        Public value As Byte()
        Public nBits As UInt16
        Public dataparam As Boolean

        Public Sub New(ByVal address As UInt16, ByVal initvalue() As Byte, ByVal cmd As ModbusServices.Cmd_enum, ByVal rTime As Double,
                       ByVal bits As UInt16, ByVal dataprm As Boolean)
            command = cmd
            dataparam = dataprm
            nBits = bits
            paramAddr = address + 1
            respTime = rTime
            value = initvalue
        End Sub

        Public Function Read(ByVal addrSlave As UInt16) As Boolean
            Return ReadBit(addrSlave, paramAddr, nBits, command, value, respTime)
        End Function

        Public Function Write(ByVal addrSlave As UInt16) As Boolean
            ' Only codes 05 and 15 write: 05 sends dataparam alone, 15 sends value with nBits; a
            ' descriptor built with any other command returns False without sending.
            Select Case command
                Case ModbusServices.Cmd_enum.WriteSingleCoil
                    Return WriteSingleBit(addrSlave, paramAddr, dataparam, respTime)
                Case ModbusServices.Cmd_enum.WriteMultipleCoils
                    Return WriteMultipleBit(addrSlave, paramAddr, value, nBits, respTime)
            End Select
            Return False
        End Function

        Public Sub ReadFromFile(ByVal br As IO.BinaryReader, ByVal nByte As UInt16)
            ' Write(Byte()) stores the bytes with no length, so the caller must pass the length
            ' that was written.
            value = br.ReadBytes(nByte)
        End Sub
        Public Sub WriteToFile(ByVal bw As IO.BinaryWriter)
            bw.Write(value)
        End Sub

    End Class


    Public Class VarBitMask
        Inherits Var

        Public value() As Byte
        Public nBits As UInt16
        Public dataparam As Boolean
        ''' <summary>
        ''' ANDed into each element of value; since the elements are bytes, only the low eight bits
        ''' of the mask matter, e.g. &amp;HA5 with mask &amp;H0F keeps &amp;H05.
        ''' </summary>
        Public BitMask As UInt16

        Public Sub New(ByVal address As UInt16, ByVal initvalue() As Byte, ByVal cmd As ModbusServices.Cmd_enum, ByVal rTime As Double,
                       ByVal bits As UInt16, ByVal mask As UInt16, ByVal dataprm As Boolean)
            command = cmd
            dataparam = dataprm
            nBits = bits
            paramAddr = address + 1
            respTime = rTime
            value = initvalue
            BitMask = mask
        End Sub

        Public Function Read(ByVal addrSlave As UInt16) As Boolean
            If Not ReadBit(addrSlave, paramAddr, nBits, command, value, respTime) Then Return False
            ' Indexes value from 0 to nBits - 1, so value must hold at least nBits elements after
            ' ReadBit.
            For i As UInt32 = 0 To nBits - 1
                value(i) = value(i) And BitMask
            Next
            Return True
        End Function

        Public Function Write(ByVal addrSlave As UInt16) As Boolean
            Select Case command
                Case ModbusServices.Cmd_enum.WriteSingleCoil
                    Return WriteSingleBit(addrSlave, paramAddr, dataparam, respTime)
                Case ModbusServices.Cmd_enum.WriteMultipleCoils
                    ' The mask is applied in place before sending, so the masked bytes stay in
                    ' value afterwards.
                    For i As UInt32 = 0 To nBits - 1
                        value(i) = value(i) And BitMask
                    Next
                    Return WriteMultipleBit(addrSlave, paramAddr, value, nBits, respTime)
            End Select
            Return False
        End Function
    End Class


    Public Class VarFloat
        Inherits Var

        Public value As Single

        Public Sub New(ByVal address As UInt16, ByVal initvalue As Single, ByVal cmd As ModbusServices.Cmd_enum, Optional ByVal rTime As Double = 0)
            command = cmd
            paramAddr = address + 1
            respTime = rTime
            value = initvalue
        End Sub

        Public Function Read(ByVal addrSlave As UInt16) As Boolean
            Return ReadFloat(addrSlave, paramAddr, command, value, respTime)
        End Function
        Public Function Write(ByVal addrSlave As UInt16) As Boolean
            Return WriteFloat(addrSlave, paramAddr, value, respTime)
        End Function

        Public Sub ReadFromFile(ByVal br As IO.BinaryReader)
            ' Four bytes on file, matching WriteToFile.
            value = br.ReadSingle
        End Sub
        Public Sub WriteToFile(ByVal bw As IO.BinaryWriter)
            bw.Write(value)
        End Sub

    End Class


    Public Class VarUInt16Mat
        Inherits Var

        Public value(,) As UInt32

        Public Sub New(ByVal address As UInt16, ByVal initvalue(,) As UInt32, ByVal cmd As ModbusServices.Cmd_enum, Optional ByVal rTime As Double = 0)
            command = cmd
            paramAddr = address + 1
            respTime = rTime
            value = initvalue
        End Sub

    End Class
    

End Class


''' <summary>
''' Identity of the group-2 modules (the HART multiplexer) in input registers 100 to 104, in the
''' order of group 1. Input registers 0 to 4 are not served there, so the group-1 read fails on them.
''' </summary>
Public Class Modbus_Vars_H5700
    Public Class ModuleVars
        Inherits Modbus_Vars.ModuleVars
        ''' <summary>
        ''' Replaces the objects built by the base field initialisers, which run before this body;
        ''' the inherited ReadSerial and file methods then use these. Their read order stays gm,
        ''' inst, opt, hw, sw, that is registers 100, 102, 103, 104, 101.
        ''' </summary>
        Public Sub New()
            gmCode = New VarUshort(100, 0, ModbusServices.Cmd_enum.ReadInputRegisters)
            swCode = New VarUshort(101, 0, ModbusServices.Cmd_enum.ReadInputRegisters)
            instCode = New VarUshort(102, 0, ModbusServices.Cmd_enum.ReadInputRegisters)
            optCode = New VarUshort(103, 0, ModbusServices.Cmd_enum.ReadInputRegisters)
            hwCode = New VarUshort(104, 0, ModbusServices.Cmd_enum.ReadInputRegisters)
        End Sub
    End Class
End Class
