' Holds program-wide state and helpers: RS-485 and Modbus settings, a baud rate table, SQL text
' that reserves and releases device IDs in T0000_H5700, a connection string built from the
' environment, and byte and word helpers. Module fields are shared by every caller, so values such
' as ComPort, ModeType and ProgramCounter persist between uses. For text, PreparePackedAscii packs
' four characters into three bytes, and DecodePackedAscii with Encode3to4 expands the bytes back
' into characters.
Imports CommonDll

Module GlobalVars
    ''' <summary>
    ''' Pairs a line speed with its position in RS485_BaudRates and a separate code held in value.
    ''' </summary>
    Friend Structure RS485_BaudRate
        Dim BaudRate As UInteger
        Dim Index As UInt16
        Dim value As UInt16
        Friend Sub New(ByVal BRate As UInteger, ByVal _Index As UInt16, ByVal val As UInt16)
            BaudRate = BRate
            Index = _Index
            value = val
        End Sub
    End Structure
    Friend Enum ProductEnum
        HM5700
        TB_D5001_HRT_004
    End Enum
    Friend Const LanlaTia As UInt16 = 18253 'tis is a signature to save in module when we write a new address needed to validate that a new address is wirute

    ''' <summary>
    ''' Rows run in ascending baud order with Index 0 to 6; value is 6 for 1200 and 0 to 5 for the
    ''' rest, so Index and value cannot be used in place of each other.
    ''' </summary>
    Friend RS485_BaudRates() As RS485_BaudRate = {New RS485_BaudRate(1200, 0, 6), New RS485_BaudRate(4800, 1, 0), New RS485_BaudRate(9600, 2, 1), New RS485_BaudRate(19200, 3, 2), New RS485_BaudRate(38400, 4, 3), New RS485_BaudRate(57600, 5, 4), New RS485_BaudRate(115200, 6, 5)}

    Friend Enum ModeTypeEnum
        User
        Debug
    End Enum

    Friend Const BaudRate As UInt64 = 38400UL
    ' --> Address of the slaver
    Friend Const addrSlave As UInt16 = 1
    Friend Const RS485_Addresses As UInt16 = 62
    Friend HMux5700 As New D5700_Vars 'Structure that holds the values needed by the vatious windows forms 
    Friend SQLDbConnection As System.Data.SqlClient.SqlConnection
    Friend ComPort As String = Nothing
    Friend respTime As Double = 0

    Public Const Sql_MinAvailableId_T0000 As String = "SELECT MIN(deviceId) FROM T0000_H5700 WHERE [available] like'1' "
    Public Const Sql_MaxAvailableId_T0000 As String = "SELECT MAX(deviceId) FROM T0000_H5700 WHERE [available] like'1' "
    Public Const Sql_ResetIDStatus As String = "UPDATE [T0000_H5700] SET [available]= 1 WHERE [deviceId] = @0"
    Public Const Sql_ReserveIDStatus As String = "UPDATE [T0000_H5700] SET [available]= 0 WHERE [deviceId] = @0"
    Public Const Sql_UpadteMaxId_T0000 As String = "UPDATE [T0000_H5700] SET [DeviceId] = @0"
    Public Const Sql_InsertRecord_T0000 As String = "UPDATE [T0000_H5700] SET [User] = @0 , [Serial_number] = @1 Where [DeviceId] = @2"
    Public Const Sql_InsertID As String = "INSERT INTO [T0000_H5700] ( [DeviceId])   VALUES (@0)"
    Friend ModBus As New ModbusMaster
    ''' <summary>
    ''' Built once when the module is first used; credentials come from DB_5700_USER and
    ''' DB_5700_PASSWORD and fall back to empty strings when those are unset.
    ''' </summary>
    Friend SQLConnetionString As String = BuildSqlConnectionString()
    Private Function BuildSqlConnectionString() As String
        Dim builder As New System.Data.SqlClient.SqlConnectionStringBuilder()
        builder.DataSource = "sqlserver.example\SQLRD"
        builder.InitialCatalog = "DB_5700"
        builder.UserID = If(Environment.GetEnvironmentVariable("DB_5700_USER"), String.Empty)
        builder.Password = If(Environment.GetEnvironmentVariable("DB_5700_PASSWORD"), String.Empty)
        Return builder.ConnectionString
    End Function
    Friend stps As New List(Of String)
    Friend ProgramCounter As Short = -1

    Friend Skip As Boolean = False
    Friend PrintReport As Integer = 0
    Friend ProductType As ProductEnum
    Friend ModeType As ModeTypeEnum
#Region "Routines"
    Friend Function lowPart8(ByVal ush As UInt16) As Int16
        Return ush And &HFF
    End Function
    Friend Function highPart8(ByVal ush As UInt16) As UInt16
        Return (ush And &HFFFF) >> 8
    End Function
    Friend Function lowPart16(ByVal int As Int32) As Int32
        Return int And &HFFFF
    End Function
    Friend Function highPart16(ByVal int As Int32) As Int32
        ' Keeps the upper 16 bits of int, so &H12345678 gives &H1234.
        Return (int And &HFFFF0000) >> 16
    End Function

    Friend Function getHighPart16(ByVal int As Int32) As Int32
        Return int << 16
    End Function
    Friend Function getHighPart8(ByVal ush As UInt16) As UInt16
        ' Moves the low byte into the high byte and drops the old high byte, so &H12 becomes
        ' &H1200.
        Return ush << 8
    End Function

    Public Function PreparePackedAscii(ByVal str As String, ByVal nBytes As UInt16)
        ' Pads to nBytes*4/3 characters, so nBytes = 6 gives 8 characters; nBytes should be a
        ' multiple of 3 so each group has four characters.
        Dim Ascii As Byte() = System.Text.Encoding.ASCII.GetBytes(str.PadRight((nBytes * 4) / 3, " "))
        Dim totalBytes As Byte()
        Dim retArray As New List(Of Byte)
        Dim var As UInt64 = 0
        Dim index As UInt16 = 0
        For i As UInt16 = 0 To Ascii.Length - 1 Step 4
            ' Keeps the low 6 bits of four characters as one 24-bit value: "ABCD" gives
            ' 01,02,03,04, which is &H0420C4.
            var = (CType(((Ascii(index)) And &H3F) << (18), UInt64)) + ((((Ascii(index + 1)) And &H3F) << 12)) + ((((Ascii(index + 2)) And &H3F) << 6)) + (((Ascii(index + 3)) And &H3F))
            totalBytes = BitConverter.GetBytes(var)
            ReDim Preserve totalBytes(3)
            If BitConverter.IsLittleEndian Then
                ' Reversing the low four bytes puts the value in big-endian order, and k = 1 to 3
                ' emits the three used bytes, giving 04 20 C4.
                Array.Reverse(totalBytes)
                For k = 1 To 3
                    retArray.Add(totalBytes(k))
                Next
            Else
                For k = 0 To 2
                    retArray.Add(totalBytes(k))
                Next
            End If

            index = index + 4
        Next

        Return retArray.ToArray
    End Function
    Public Function getUShort2Store(ByVal ArrByte() As Byte) As UInt16()
        Dim vals(100) As UInt16
        Dim index As UInt16 = 0
        For i As UInt16 = 0 To ArrByte.Count - 1 Step 2

            If i = ArrByte.Count - 1 Then
                Exit For
            End If
            ' Pairs bytes little-endian, so {&H34, &H12} becomes &H1234; a trailing odd byte is
            ' dropped.
            vals(index) = (getHighPart8(ArrByte(i + 1)) + ArrByte(i))

            index += 1
        Next
        ' Trims the 101-slot buffer to the number of words written.
        ReDim Preserve vals(index - 1)
        Return vals
    End Function
    Public Function DecodePackedAscii(ByVal value() As UInt16, ByVal nBytes As UInt16, Optional ByVal index As UInt16 = 0) As String
        Dim outVal As New List(Of Byte)
        If IsNothing(index) Then index = 0
        For i As UInt16 = index To (index + nBytes) - 1
            ' Each word supplies one packed byte; only its low byte is meant to carry data.
            outVal.Add(CType(value(i), Byte))
        Next
        Return System.Text.Encoding.ASCII.GetString(Encode3to4(outVal, CType(nBytes, Short)))

    End Function

    Private Function Encode3to4(ByVal PackedAscii As List(Of Byte), ByVal strLenght As Short) As Byte()
        Dim m As UInt16 = (strLenght * 4) / 3
        Dim vals(m - 1) As Byte
        Dim index As Short = 0

        Dim n As UInt16
        For n = 0 To m - 1 Step 4
            ' Maps output position n to input byte index: n = 0, 4, 8 read from 0, 3, 6.
            index = CShort(n - (n / 4))

            vals(n) = ((PackedAscii(index))) And &H3F And &H7F
            ' Each output character takes six bits from the 24-bit group: 04 20 C4 gives 01, 02,
            ' 03, 04.
            vals(n) = ((PackedAscii(index)) >> (2)) And &H7F
            vals(n + 1) = ((((PackedAscii(index)) << (4)) Or ((PackedAscii(index + 1)) >> (4))) And &H7F)
            vals(n + 2) = ((((PackedAscii(index + 1)) << (2)) Or ((PackedAscii(index + 2)) >> (6))) And &H7F)
            vals(n + 3) = ((PackedAscii(index + 2)) And &H3F)

        Next
        For i As UInt16 = 0 To vals.Count - 1
            ' Rebuilds bit 6 from bit 5: 6-bit codes &H00 to &H1F become &H40 to &H5F ('@' to
            ' '_'), and &H20 to &H3F stay as ' ' to '?', which undoes the &H3F mask in
            ' PreparePackedAscii.
            If (vals(i) And &H20) = 0 Then
                vals(i) = vals(i) Or &H40
            Else
                vals(i) = vals(i) And &HBF
            End If

        Next
        Return (vals)
    End Function

    Public Function IsNumber(ByVal Value As String) As Boolean
        ' Trim any leading "+" or "-".
        If Value Like "[+-]*" Then Value = Mid$(Value, 2)

        ' Check the number.
        Return _
            Not Value Like "*[!0-9.,]*" And _
            Not Value Like "*.*.*" And _
            Not Value Like "*,*,*" And _
            Not Value Like "*.*,*" And _
            Not Value Like "*,*.*" And _
            Len(Value) > 0 And _
            Not Value Like "*." And _
            Not Value Like ".*" And _
            Not Value Like "*," And _
            Not Value Like ",*"
    End Function

    Public Function GetMonthName(ByVal month As Integer)
        Dim ArrMonths As String() = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        ' Expects 1 to 12; any other value is outside the array and throws.
        Return ArrMonths(month - 1)
    End Function

#End Region

End Module
