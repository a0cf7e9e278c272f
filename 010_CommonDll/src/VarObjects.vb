' Wraps each value of a device module in a small object that carries its code on the ASCII serial
' link and on Modbus. The object converts the value to and from decimal text with a fixed number
' of decimals, reads and writes it through the ASCII helpers, and saves it to a binary
' configuration file. Numbers are kept as scaled integers: "12.50" with two display decimals is
' stored as 1250, and only the text conversions place the point. ModuleVars and ModbusVars call
' their members in a fixed order, so the file layout is exactly that order of fields, and a reader
' has to use the writer's order.
Imports Microsoft.VisualBasic
Imports System.Math
Imports System.Convert
Imports System.IO

''' <summary>
''' Holds an Int32-range number in an Int64 field: FromStringFormat clamps it to the Int32 range,
''' while the file stores all 8 bytes.
''' </summary>
Public Class VarInt32

    Public value As Int64
    Public serialcode As Integer
    Public modbuscode As Integer
    '********************************************************************************
    ' new...
    Public Sub New(ByVal serialcode As Integer, ByVal modbuscode As Integer, ByVal initvalue As Int64)
        value = initvalue
        Me.serialcode = serialcode
        Me.modbuscode = modbuscode
    End Sub
    '********************************************************************************
    Public Sub FromStringFormat(ByVal s As String, ByVal ndec_insert As Integer, ByVal ndec_display As Integer)
        Dim v As Int64
        Try
            s = Replace(s, ",", ".")
            Dim t() As String
            t = Split(s, ".")
            ' For ".5" the integer part is empty; using "0" lets ToInt64 parse "050" (with 2
            ' decimals) instead of failing.
            If t(0) = "" Then
                t(0) = "0"
            End If
            If t.Length > 1 Then
                ' The twelve padding zeros give Mid its full ndec_display digits for up to 12
                ' decimals: "1.2" with 3 decimals becomes "1200". Only t(1) is used, so with
                ' "1.2.3" the "3" is dropped.
                t(1) = t(1) & "000000000000"
                t(1) = Mid(t(1), 1, ndec_display)
                s = t(0) & t(1)
            Else
                s = t(0)
                ' With no separator, ndec_display zeros are appended so the scale matches the
                ' branch above: "7" with 2 decimals becomes "700".
                For i = 0 To ndec_display - 1
                    s = s & "0"
                Next
            End If
            v = ToInt64(s)
            ' 10 ^ is a Double power, so CLng rounds the Double product back to an integer; with
            ' ndec_insert 0 the value is unchanged.
            v = CLng(v * 10 ^ ndec_insert)
        Catch ex As Exception
            v = 0
        End Try
        If v > Int32.MaxValue Then v = Int32.MaxValue
        If v < Int32.MinValue Then v = Int32.MinValue
        value = v
    End Sub
    '********************************************************************************
    Public Function ToStringFormat(ByVal ndec_remove As Integer, ByVal ndec_display As Integer) As String
        Dim v, y, z As Int64, s As String

        v = CLng(Round(value / (10 ^ ndec_remove)))
        y = System.Math.Sign(v)
        z = System.Math.Abs(v)
        s = Convert.ToString(z)
        If ndec_display > 0 Then
            Do While s.Length < (ndec_display + 1)
                s = "0" & s
            Loop
            s = Left(s, s.Length - ndec_display) & "." & Mid(s, (s.Length - ndec_display) + 1, ndec_display)
        End If
        If y < 0 Then
            s = "-" & s
        End If
        Return s
    End Function
    '********************************************************************************
    Public Function ReadFromSerial() As Boolean
        Return ASCII.SerialReadInt32(serialcode, value)
    End Function
    '********************************************************************************
    Public Function WriteToSerial() As Boolean
        Return ASCII.SerialWriteInt32(serialcode, value)
    End Function
    '********************************************************************************
    Public Sub ReadFromFile(ByVal br As BinaryReader)
        value = br.ReadInt64
    End Sub
    '********************************************************************************
    Public Sub WriteToFile(ByVal bw As BinaryWriter)
        bw.Write(value)
    End Sub
    '********************************************************************************
End Class
''' <summary>
''' Same fields and steps as VarInt32; both text conversions take an extra Boolean far.
''' </summary>
Public Class VarInt32Test

    Public value As Int64
    Public serialcode As Integer
    Public modbuscode As Integer
    '********************************************************************************
    ' new...
    Public Sub New(ByVal serialcode As Integer, ByVal modbuscode As Integer, ByVal initvalue As Int64)
        value = initvalue
        Me.serialcode = serialcode
        Me.modbuscode = modbuscode
    End Sub
    '********************************************************************************
    Public Sub FromStringFormat(ByVal s As String, ByVal ndec_insert As Integer, ByVal ndec_display As Integer,
                                ByVal far As Boolean)
        ' Same parsing as VarInt32: "3.14" with ndec_display 1 truncates to "31" and, with
        ' ndec_insert 2, stores 3100.
        Dim v As Int64
        Try
            s = Replace(s, ",", ".")
            Dim t() As String
            t = Split(s, ".")
            If t(0) = "" Then
                t(0) = "0"
            End If
            If t.Length > 1 Then
                t(1) = t(1) & "000000000000"
                t(1) = Mid(t(1), 1, ndec_display)
                s = t(0) & t(1)
            Else
                s = t(0)
                For i = 0 To ndec_display - 1
                    s = s & "0"
                Next
            End If
            v = ToInt64(s)
            v = CLng(v * 10 ^ ndec_insert)
        Catch ex As Exception
            v = 0
        End Try
        If v > Int32.MaxValue Then v = Int32.MaxValue
        If v < Int32.MinValue Then v = Int32.MinValue
        value = v
    End Sub
    '********************************************************************************
    Public Function ToStringFormat(ByVal ndec_remove As Integer, ByVal ndec_display As Integer, ByVal far As Boolean) _
        As _
        String
        Dim v, y, z As Int64, s As String

        v = CLng(Round(value / (10 ^ ndec_remove)))
        y = System.Math.Sign(v)
        z = System.Math.Abs(v)
        s = Convert.ToString(z)
        If ndec_display > 0 Then
            Do While s.Length < (ndec_display + 1)
                s = "0" & s
            Loop
            s = Left(s, s.Length - ndec_display) & "." & Mid(s, (s.Length - ndec_display) + 1, ndec_display)
        End If
        If y < 0 Then
            s = "-" & s
        End If
        Return s
    End Function
    '********************************************************************************
    Public Function ReadFromSerial() As Boolean
        Return ASCII.SerialReadInt32(serialcode, value)
    End Function
    '********************************************************************************
    Public Function WriteToSerial() As Boolean
        Return ASCII.SerialWriteInt32(serialcode, value)
    End Function
    '********************************************************************************
    Public Sub ReadFromFile(ByVal br As BinaryReader)
        value = br.ReadInt64
    End Sub
    '********************************************************************************
    Public Sub WriteToFile(ByVal bw As BinaryWriter)
        bw.Write(value)
    End Sub
    '********************************************************************************
End Class
''' <summary>
''' A signed 16-bit register held in an Integer; text input is clamped to -32767..32767, and the
''' file stores 4 bytes.
''' </summary>
Public Class VarInt16

    Public value As Integer
    Public serialcode As Integer
    Public modbuscode As Integer
    '********************************************************************************
    ' new...
    Public Sub New(ByVal serialcode As Integer, ByVal modbuscode As Integer, ByVal initvalue As Integer)
        value = initvalue
        Me.serialcode = serialcode
        Me.modbuscode = modbuscode
    End Sub
    '********************************************************************************
    Public Sub FromStringFormat(ByVal s As String, ByVal ndec As Integer)
        Dim v As Int64
        Try
            s = Replace(s, ",", ".")
            Dim t() As String
            t = Split(s, ".")
            If t(0) = "" Then
                t(0) = "0"
            End If
            If t.Length > 1 Then
                t(1) = t(1) & "000000000000"
                t(1) = Mid(t(1), 1, ndec)
                s = t(0) & t(1)
            Else
                s = t(0)
                For i = 0 To ndec - 1
                    s = s & "0"
                Next
            End If
            v = ToInt64(s)
        Catch ex As Exception
            v = 0
        End Try
        ' The clamp is symmetric at ±Int16.MaxValue, so "-40000" stores -32767.
        If v > Int16.MaxValue Then v = Int16.MaxValue
        If v < -Int16.MaxValue Then v = -Int16.MaxValue
        value = CType(v, Integer)
    End Sub
    '********************************************************************************
    Public Function ToStringFormat(ByVal ndec As Integer) As String
        Dim y, z As Integer, s As String

        y = System.Math.Sign(value)
        z = System.Math.Abs(value)
        s = Convert.ToString(z)
        If ndec > 0 Then
            Do While s.Length < (ndec + 1)
                s = "0" & s
            Loop
            s = Left(s, s.Length - ndec) & "." & Mid(s, (s.Length - ndec) + 1, ndec)
        End If
        If y < 0 Then
            s = "-" & s
        End If
        Return s
    End Function
    '********************************************************************************
    Public Function ToBooleanFlag(ByVal mask As Int16) As Boolean
        If (value And mask) > 0 Then Return True Else Return False
    End Function
    '********************************************************************************
    Public Sub FromBooleanFlag(ByVal flag As Boolean, ByVal mask As Int16)
        If flag Then
            value = value Or mask
        Else
            value = value And (&HFFFF - mask)
        End If
    End Sub
    '********************************************************************************
    Public Function ReadFromSerial() As Boolean
        Return ASCII.SerialReadInt16(serialcode, value)
    End Function
    '********************************************************************************
    Public Function WriteToSerial() As Boolean
        Return ASCII.SerialWriteInt16(serialcode, value)
    End Function
    '********************************************************************************
    Public Sub ReadFromFile(ByVal br As BinaryReader)
        value = br.ReadInt32
    End Sub
    '********************************************************************************
    Public Sub WriteToFile(ByVal bw As BinaryWriter)
        bw.Write(value)
    End Sub
    '********************************************************************************
End Class
''' <summary>
''' A two-dimensional UInt32 table with its two codes; it has no conversion, serial or file members.
''' </summary>
Public Class VarUInt16Mat

    ''' <summary>
    ''' After construction this refers to the same array that was passed as initvalue, so changes
    ''' made through either reference are shared.
    ''' </summary>
    Public value(,) As UInt32
    Public serialcode As Integer
    Public modbuscode As Integer
    '********************************************************************************
    ' new...
    Public Sub New(ByVal serialcode As Integer, ByVal modbuscode As Integer, ByVal initvalue(,) As UInt32)
        '------------
        ReDim value(15, 7)
        '-------------
        value = initvalue
        Me.serialcode = serialcode
        Me.modbuscode = modbuscode
    End Sub
End Class
''' <summary>
''' An unsigned 16-bit register held in a UInt32; text input is clamped to 0..65535, and the file
''' stores 4 bytes.
''' </summary>
Public Class VarUInt16

    Public value As UInt32
    Public serialcode As Integer
    Public modbuscode As Integer
    '********************************************************************************
    ' new...
    Public Sub New(ByVal serialcode As Integer, ByVal modbuscode As Integer, ByVal initvalue As Integer)
        value = initvalue
        Me.serialcode = serialcode
        Me.modbuscode = modbuscode
    End Sub
    '********************************************************************************
    Public Sub FromStringFormat(ByVal s As String, ByVal ndec As Integer)
        Dim v As Int64
        Try
            s = Replace(s, ",", ".")
            Dim t() As String
            t = Split(s, ".")
            If t(0) = "" Then
                t(0) = "0"
            End If
            If t.Length > 1 Then
                t(1) = t(1) & "000000000000"
                t(1) = Mid(t(1), 1, ndec)
                s = t(0) & t(1)
            Else
                s = t(0)
                For i = 0 To ndec - 1
                    s = s & "0"
                Next
            End If
            v = ToInt64(s)
        Catch ex As Exception
            v = 0
        End Try
        If v > UInt16.MaxValue Then v = UInt16.MaxValue
        If v < 0 Then v = 0
        value = CType(v, UInt32)
    End Sub
    '********************************************************************************
    Public Function ToStringFormat(ByVal ndec As Integer) As String
        Dim z As Integer, s As String
        z = Abs(value)
        s = Convert.ToString(z)
        If ndec > 0 Then
            Do While s.Length < (ndec + 1)
                s = "0" & s
            Loop
            s = Left(s, s.Length - ndec) & "." & Mid(s, (s.Length - ndec) + 1, ndec)
        End If
        Return s
    End Function
    '********************************************************************************
    Public Function ToBooleanFlag(ByVal mask As Int16) As Boolean
        If (value And mask) > 0 Then Return True Else Return False
    End Function
    '********************************************************************************
    Public Sub FromBooleanFlag(ByVal flag As Boolean, ByVal mask As Int16)
        If flag Then
            value = value Or mask
        Else
            value = value And (&HFFFFI - mask)
        End If
    End Sub
    '********************************************************************************
    Public Function ReadFromSerial() As Boolean
        Return ASCII.SerialReadUInt16(serialcode, value)
    End Function
    '********************************************************************************
    Public Function WriteToSerial() As Boolean
        Return ASCII.SerialWriteUInt16(serialcode, value)
    End Function
    '********************************************************************************
    Public Sub ReadFromFile(ByVal br As BinaryReader)
        value = br.ReadInt32
    End Sub
    '********************************************************************************
    Public Sub WriteToFile(ByVal bw As BinaryWriter)
        bw.Write(value)
    End Sub
    '********************************************************************************
End Class
''' <summary>
''' Same as VarUInt16, except that FromStringFormat sizes the fraction by ndec_display.
''' </summary>
Public Class VarUInt16Test

    Public value As UInt32
    Public serialcode As Integer
    Public modbuscode As Integer
    '********************************************************************************
    ' new...
    Public Sub New(ByVal serialcode As Integer, ByVal modbuscode As Integer, ByVal initvalue As Integer)
        value = initvalue
        Me.serialcode = serialcode
        Me.modbuscode = modbuscode
    End Sub
    '********************************************************************************
    Public Sub FromStringFormat(ByVal s As String, ByVal ndec_insert As Integer, ByVal ndec_display As Integer)
        Dim v As Int64
        Try
            s = Replace(s, ",", ".")
            Dim t() As String
            t = Split(s, ".")
            If t(0) = "" Then
                t(0) = "0"
            End If
            If t.Length > 1 Then
                t(1) = t(1) & "000000000000"
                t(1) = Mid(t(1), 1, ndec_display)
                s = t(0) & t(1)
            Else
                s = t(0)
                For i = 0 To ndec_display - 1
                    s = s & "0"
                Next
            End If
            v = ToInt64(s)
        Catch ex As Exception
            v = 0
        End Try
        If v > UInt16.MaxValue Then v = UInt16.MaxValue
        If v < 0 Then v = 0
        value = CType(v, UInt32)
    End Sub
    '********************************************************************************
    Public Function ToStringFormat(ByVal ndec As Integer) As String
        Dim z As Integer, s As String
        z = Abs(value)
        s = Convert.ToString(z)
        If ndec > 0 Then
            Do While s.Length < (ndec + 1)
                s = "0" & s
            Loop
            s = Left(s, s.Length - ndec) & "." & Mid(s, (s.Length - ndec) + 1, ndec)
        End If
        Return s
    End Function
    '********************************************************************************
    Public Function ToBooleanFlag(ByVal mask As Int16) As Boolean
        If (value And mask) > 0 Then Return True Else Return False
    End Function
    '********************************************************************************
    Public Sub FromBooleanFlag(ByVal flag As Boolean, ByVal mask As Int16)
        If flag Then
            value = value Or mask
        Else
            value = value And (&HFFFFI - mask)
        End If
    End Sub
    '********************************************************************************
    Public Function ReadFromSerial() As Boolean
        Return ASCII.SerialReadUInt16(serialcode, value)
    End Function
    '********************************************************************************
    Public Function WriteToSerial() As Boolean
        Return ASCII.SerialWriteUInt16(serialcode, value)
    End Function
    '********************************************************************************
    Public Sub ReadFromFile(ByVal br As BinaryReader)
        value = br.ReadInt32
    End Sub
    '********************************************************************************
    Public Sub WriteToFile(ByVal bw As BinaryWriter)
        bw.Write(value)
    End Sub
    '********************************************************************************
End Class
''' <summary>
''' Text of up to 16 characters on the link, padded with spaces when written and trimmed when read;
''' the file holds it as BinaryWriter's length-prefixed string.
''' </summary>
Public Class VarTag

    Public value As String
    Public serialcode As Integer
    Public modbuscode As Integer
    '********************************************************************************
    ' new...
    Public Sub New(ByVal serialcode As Integer, ByVal modbuscode As Integer, ByVal initvalue As String)
        value = initvalue
        Me.serialcode = serialcode
        Me.modbuscode = modbuscode
    End Sub
    '********************************************************************************
    Public Function ReadFromSerialOLD() As Boolean
        Dim w As Integer
        Dim s As String = ""
        For i = 0 To 7
            If Not ASCII.SerialReadInt16(serialcode + i, w) Then Return False
            s &= Chr(w >> 8 And &HFF)
            s &= Chr(w And &HFF)
        Next
        value = Trim(s)
        Return True
    End Function
    '********************************************************************************
    Public Function WriteToSerialOLD() As Boolean
        Dim w, w1, w2 As Integer
        Dim s As String = value & Space(20)
        For i = 0 To 7
            w1 = Asc(Mid(s, 1, 1))
            w2 = Asc(Mid(s, 2, 1))
            w = (w1 << 8) + w2
            s = Right(s, s.Length - 2)
            If Not ASCII.SerialWriteInt16(serialcode + i, w) Then Return False
        Next
        Return True
    End Function
    '********************************************************************************
    Public Function ReadFromSerial() As Boolean
        Dim s As String = ""
        If Not ASCII.SerialReadStr(serialcode, s) Then
            Return False
        Else
            value = Trim(s)
            Return True
        End If
    End Function
    '********************************************************************************
    Public Function WriteToSerial() As Boolean
        ' Always sends exactly 16 characters: "TAG1" becomes "TAG1" plus 12 spaces, and longer
        ' text is cut at 16. Appending Space(20) also keeps Substring from failing on short
        ' values.
        Dim s As String = value & Space(20)
        s = s.Substring(0, 16)
        If Not ASCII.SerialWriteStr(serialcode, s) Then
            Return False
        Else
            Return True
        End If
    End Function
    '********************************************************************************
    Public Sub ReadFromFile(ByVal br As BinaryReader)
        value = br.ReadString
    End Sub
    '********************************************************************************
    Public Sub WriteToFile(ByVal bw As BinaryWriter)
        bw.Write(value)
    End Sub
    '********************************************************************************
End Class
''' <summary>
''' Five identification words at codes 0 to 4; gmcode starts as &amp;H474D and the others as 0.
''' </summary>
Public Class ModuleVars
    Public gmcode, instcode, optcode, hardcode, softcode As VarUInt16
    '--------------------------------------------
    Sub New()
        gmcode = New VarUInt16(0, 0, &H474D)
        instcode = New VarUInt16(1, 1, 0)
        optcode = New VarUInt16(2, 2, 0)
        hardcode = New VarUInt16(3, 3, 0)
        softcode = New VarUInt16(4, 4, 0)
    End Sub
    '--------------------------------------------
    Public Function ReadSerial() As Boolean
        If Not gmcode.ReadFromSerial Then Return False
        If Not instcode.ReadFromSerial Then Return False
        If Not optcode.ReadFromSerial Then Return False
        If Not hardcode.ReadFromSerial Then Return False
        If Not softcode.ReadFromSerial Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Reads files that were written with fewer fields. gmcode is read only when FirstVersion is
    ''' set, and softcode is read when FirstVersion is set or when Version is "115" and the hardcode
    ''' just read is 2. For that reason hardcode has to be read before the test. An error returns
    ''' False, and fields read before it have already changed.
    ''' </summary>
    Public Function OldVersionReadFromFile(ByVal br As BinaryReader, ByVal FirstVersion As Boolean, ByVal Version As String) As Boolean
        Try
            If FirstVersion Then gmcode.ReadFromFile(br)
            instcode.ReadFromFile(br)
            optcode.ReadFromFile(br)
            hardcode.ReadFromFile(br)
            If FirstVersion Or (Version = "115" And hardcode.value = 2) Then softcode.ReadFromFile(br)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Reads the five fields in WriteToFile's order, 4 bytes each, 20 bytes in all.
    ''' </summary>
    Public Function ReadFromFile(ByVal br As BinaryReader) As Boolean
        Try
            gmcode.ReadFromFile(br)
            instcode.ReadFromFile(br)
            optcode.ReadFromFile(br)
            hardcode.ReadFromFile(br)
            softcode.ReadFromFile(br)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' An exception returns False, and part of the record may already have been written.
    ''' </summary>
    Public Function WriteToFile(ByVal bw As BinaryWriter) As Boolean
        Try
            gmcode.WriteToFile(bw)
            instcode.WriteToFile(bw)
            optcode.WriteToFile(bw)
            hardcode.WriteToFile(bw)
            softcode.WriteToFile(bw)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
End Class
''' <summary>
''' The module's Modbus settings read and written over the ASCII link, at codes MODBUS_ADDR to
''' MODBUS_ADDR + 2.
''' </summary>
Public Class ModbusVars
    Public address, baudrate, format As VarUInt16
    '--------------------------------------------
    Sub New()
        ' address starts at 1, and baudrate and format start at 0; each uses one number as both
        ' its serial and its Modbus code.
        address = New VarUInt16(MODBUS_ADDR, MODBUS_ADDR, 1)
        baudrate = New VarUInt16(MODBUS_ADDR + 1, MODBUS_ADDR + 1, 0)
        format = New VarUInt16(MODBUS_ADDR + 2, MODBUS_ADDR + 2, 0)
    End Sub
    '--------------------------------------------
    Public Function ReadSerial() As Boolean
        If Not address.ReadFromSerial Then Return False
        If Not baudrate.ReadFromSerial Then Return False
        If Not format.ReadFromSerial Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Writes address, then baudrate, then format; a failed write stops the sequence, and the later
    ''' settings are not sent.
    ''' </summary>
    Public Function WriteSerial() As Boolean
        If Not address.WriteToSerial Then Return False
        If Not baudrate.WriteToSerial Then Return False
        If Not format.WriteToSerial Then Return False
        Return True
    End Function
    Public Function ReadFromFile(ByVal br As BinaryReader) As Boolean
        Try
            address.ReadFromFile(br)
            baudrate.ReadFromFile(br)
            format.ReadFromFile(br)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    Public Function WriteToFile(ByVal bw As BinaryWriter) As Boolean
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
