Imports System.IO

''' <summary>
''' Stand-in for a signal-conditioning module on a serial line (a device that can't be had here).
''' It opens the far end of a socat pseudo-terminal pair and answers the program's requests as a
''' module would, in one of two protocols:
'''   ascii    the framing of CommonDll's module ASCII: "P code" read, "W code word" write, lines
'''            ended by CR, "E" for what it can't serve; codes 0..4 = 18253, inst, opt, hw, sw.
'''   modbus1  Modbus RTU, slave 1, functions 3, 4, 6 and 16, CRC-16; input registers 0..4 =
'''            18253, sw, inst, opt, hw; 100 = 18253; 300..302 = its Modbus settings (address 1,
'''            38400 baud, even parity 1 stop bit).
'''   modbus2  the same, as the group-2 module (the HART multiplexer): identity in input
'''            registers 100..104 (18253, sw, inst, opt, hw); input registers 0..99 are not served.
''' Codes, holding and input registers share one store of 16-bit words. It stores what is written
''' and returns what is stored; everything else starts at 0.
''' Usage: mono ModuleStandIn.exe PORT ascii|modbus1|modbus2 INST OPT SW HW
''' It prints "ready" once the port is open, and ends when the line goes away.
''' </summary>
Module ModuleStandIn

    Const Signature As UShort = 18253
    ' Bytes of an unfinished request older than this are dropped: the next request starts afresh.
    Const GapMs As Integer = 100

    Dim store(65535) As UShort
    Dim protocol As String

    Function Main(ByVal args() As String) As Integer
        Dim id(3) As UShort
        If args.Length <> 6 OrElse Array.IndexOf({"ascii", "modbus1", "modbus2"}, args(1)) < 0 OrElse
           Not (UShort.TryParse(args(2), id(0)) And UShort.TryParse(args(3), id(1)) And
                UShort.TryParse(args(4), id(2)) And UShort.TryParse(args(5), id(3))) Then
            Console.Error.WriteLine("usage: ModuleStandIn.exe PORT ascii|modbus1|modbus2 INST OPT SW HW")
            Return 2
        End If
        protocol = args(1)
        Dim inst = id(0), opt = id(1), sw = id(2), hw = id(3)
        Select Case protocol
            Case "ascii" : Place(0, Signature, inst, opt, hw, sw)
            Case "modbus1" : Place(0, Signature, sw, inst, opt, hw) : store(100) = Signature
            Case "modbus2" : Place(100, Signature, sw, inst, opt, hw)
        End Select
        If protocol <> "ascii" Then Place(300, 1, 3, 1)

        Dim pending As New List(Of Byte), last As DateTime = DateTime.MinValue
        Dim buf(1023) As Byte
        Using line As New FileStream(args(0), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
            Console.WriteLine("ready")
            Do
                Dim n As Integer
                Try
                    n = line.Read(buf, 0, buf.Length)
                Catch ex As IOException
                    Exit Do
                End Try
                If n <= 0 Then Exit Do
                If (DateTime.Now - last).TotalMilliseconds > GapMs Then pending.Clear()
                last = DateTime.Now
                pending.AddRange(buf.Take(n))
                Dim reply As Byte() = If(protocol = "ascii", AsciiReply(pending), RtuReply(pending))
                If reply IsNot Nothing Then
                    line.Write(reply, 0, reply.Length)
                    line.Flush()
                End If
            Loop
        End Using
        Return 0
    End Function

    Sub Place(ByVal first As Integer, ByVal ParamArray words() As UShort)
        words.CopyTo(store, first)
    End Sub

    ''' <summary>
    ''' Answers each whole line pending; the words are decimal.
    ''' </summary>
    Function AsciiReply(ByVal pending As List(Of Byte)) As Byte()
        Dim reply As String = ""
        Dim cr As Integer = pending.IndexOf(13)
        Do While cr >= 0
            Dim f() As String = Text.Encoding.ASCII.GetString(pending.ToArray, 0, cr).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            pending.RemoveRange(0, cr + 1)
            Dim code, word As UShort
            If f.Length = 2 AndAlso f(0) = "P" AndAlso UShort.TryParse(f(1), code) Then
                reply &= store(code) & vbCr
            ElseIf f.Length = 3 AndAlso f(0) = "W" AndAlso UShort.TryParse(f(1), code) AndAlso UShort.TryParse(f(2), word) Then
                store(code) = word
                reply &= word & vbCr
            Else
                reply &= "E" & vbCr
            End If
            cr = pending.IndexOf(13)
        Loop
        Return If(reply = "", Nothing, Text.Encoding.ASCII.GetBytes(reply))
    End Function

    ''' <summary>
    ''' Answers a whole request frame for slave 1; frames for other slaves or with a wrong CRC get
    ''' no answer, as on a bus.
    ''' </summary>
    Function RtuReply(ByVal pending As List(Of Byte)) As Byte()
        If pending.Count > 0 AndAlso pending(0) <> 1 Then pending.Clear()
        If pending.Count < 4 Then Return Nothing
        Dim fn As Byte = pending(1)
        If fn <> 3 And fn <> 4 And fn <> 6 And fn <> 16 Then
            pending.Clear()
            Return Fault(fn, 1)
        End If
        Dim length As Integer = 8
        If fn = 16 Then length = If(pending.Count < 7, 9, 9 + pending(6))
        If pending.Count < length Then Return Nothing
        Dim frame() As Byte = pending.Take(length).ToArray
        pending.Clear()
        If Crc(frame, length - 2) <> (frame(length - 2) Or (CInt(frame(length - 1)) << 8)) Then Return Nothing
        Dim addr As Integer = (CInt(frame(2)) << 8) Or frame(3)
        Dim count As Integer = (CInt(frame(4)) << 8) Or frame(5)
        Dim reply As New List(Of Byte)(frame.Take(6))
        Select Case fn
            Case 3, 4
                If count < 1 Or count > 125 Then Return Fault(fn, 3)
                If addr + count > 65536 Or (fn = 4 And protocol = "modbus2" And addr < 100) Then Return Fault(fn, 2)
                reply.RemoveRange(2, 4)
                reply.Add(CByte(2 * count))
                For a = addr To addr + count - 1
                    reply.Add(CByte(store(a) >> 8))
                    reply.Add(CByte(store(a) And 255))
                Next
            Case 6
                store(addr) = count
            Case 16
                If count < 1 Or count > 123 Or frame(6) <> 2 * count Then Return Fault(fn, 3)
                If addr + count > 65536 Then Return Fault(fn, 2)
                For i = 0 To count - 1
                    store(addr + i) = (CUShort(frame(7 + 2 * i)) << 8) Or frame(8 + 2 * i)
                Next
        End Select
        Return WithCrc(reply)
    End Function

    Function Fault(ByVal fn As Byte, ByVal code As Byte) As Byte()
        Return WithCrc(New List(Of Byte) From {1, CByte(fn Or 128), code})
    End Function

    Function WithCrc(ByVal frame As List(Of Byte)) As Byte()
        Dim c As Integer = Crc(frame.ToArray, frame.Count)
        frame.Add(CByte(c And 255))
        frame.Add(CByte(c >> 8))
        Return frame.ToArray
    End Function

    ''' <summary>
    ''' The Modbus CRC-16 (polynomial A001 reflected, start FFFF) of the first n bytes; it goes on
    ''' the wire low byte first.
    ''' </summary>
    Function Crc(ByVal data() As Byte, ByVal n As Integer) As Integer
        Dim c As Integer = &HFFFF
        For i = 0 To n - 1
            c = c Xor data(i)
            For b = 1 To 8
                c = If((c And 1) = 1, (c >> 1) Xor &HA001, c >> 1)
            Next
        Next
        Return c
    End Function

End Module
