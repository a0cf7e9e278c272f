''' <summary>
''' Holds a growing byte frame used for both requests and replies. Bytes and 16-bit values are
''' appended high byte first, and a CRC over the content can be appended or checked against the last
''' two bytes. Reads by offset return 0 instead of failing when out of range. ModbusMaster and
''' ModbusSlave build each frame with AddByte and AddUshort followed by CrcAppend, and check
''' received frames with CrcVerify before reading their fields.
''' </summary>
Friend Class byteArr
    Private bArr() As Byte
    Friend ReadOnly Property getValue() As Byte()
        Get
            getValue = bArr
        End Get
    End Property

    Friend WriteOnly Property setValue() As Byte()
        Set(ByVal value As Byte())
            bArr = value
        End Set
    End Property
    Friend Sub AddByte(ByVal byt As Byte)
        If bArr Is Nothing Then
            ReDim bArr(0) ' start with 0 , grow by 1 byte per item: 1st item has index 0 etc.
        Else
            ' Each append copies the array into one a byte longer, so building an n-byte frame
            ' costs n reallocations.
            ReDim Preserve bArr(bArr.Length) ' grow (one byte each time) to handle the byte to be added.
        End If
        bArr(bArr.Length - 1) = byt
    End Sub
    Friend Sub AddUshort(ByVal ush As UShort)
        ' Stores big-endian: 0x1234 becomes 0x12 followed by 0x34.
        Dim lb As Byte = ush And &HFF
        Dim hb As Byte = CByte((ush >> 8) And &HFF)
        AddByte(hb)
        AddByte(lb)
    End Sub
    Private Function CrcCompute(ByVal _from As Integer, _
                                ByVal _to As Integer) As UShort
        Dim indice As Integer
        Dim ucCRCHi, ucCRCLo As UInt16

        Dim vCrc() As UShort = New UShort() {0, 49600, 33217, 16385, 451, 49155, 32770, 16834, 454, 49158, _
                                32775, 16839, 5, 49605, 33220, 16388, 460, 49164, 32781, 16845, _
                                15, 49615, 33230, 16398, 10, 49610, 33227, 16395, 457, 49161, _
                                32776, 16840, 472, 49176, 32793, 16857, 27, 49627, 33242, 16410, _
                                30, 49630, 33247, 16415, 477, 49181, 32796, 16860, 20, 49620, _
                                33237, 16405, 471, 49175, 32790, 16854, 466, 49170, 32787, 16851, _
                                17, 49617, 33232, 16400, 496, 49200, 32817, 16881, 51, 49651, _
                                33266, 16434, 54, 49654, 33271, 16439, 501, 49205, 32820, 16884, _
                                60, 49660, 33277, 16445, 511, 49215, 32830, 16894, 506, 49210, _
                                32827, 16891, 57, 49657, 33272, 16440, 40, 49640, 33257, 16425, _
                                491, 49195, 32810, 16874, 494, 49198, 32815, 16879, 45, 49645, _
                                33260, 16428, 484, 49188, 32805, 16869, 39, 49639, 33254, 16422, _
                                34, 49634, 33251, 16419, 481, 49185, 32800, 16864, 416, 49248, _
                                32865, 16801, 99, 49571, 33186, 16482, 102, 49574, 33191, 16487, _
                                421, 49253, 32868, 16804, 108, 49580, 33197, 16493, 431, 49263, _
                                32878, 16814, 426, 49258, 32875, 16811, 105, 49577, 33192, 16488, _
                                120, 49592, 33209, 16505, 443, 49275, 32890, 16826, 446, 49278, _
                                32895, 16831, 125, 49597, 33212, 16508, 436, 49268, 32885, 16821, _
                                119, 49591, 33206, 16502, 114, 49586, 33203, 16499, 433, 49265, _
                                32880, 16816, 80, 49552, 33169, 16465, 403, 49235, 32850, 16786, _
                                406, 49238, 32855, 16791, 85, 49557, 33172, 16468, 412, 49244, _
                                32861, 16797, 95, 49567, 33182, 16478, 90, 49562, 33179, 16475, _
                                409, 49241, 32856, 16792, 392, 49224, 32841, 16777, 75, 49547, _
                                33162, 16458, 78, 49550, 33167, 16463, 397, 49229, 32844, 16780, _
                                68, 49540, 33157, 16453, 391, 49223, 32838, 16774, 386, 49218, _
                                32835, 16771, 65, 49537, 33152, 16448}

        ucCRCHi = &HFFFF
        ' An end offset beyond the data yields 0 rather than a CRC.
        If _to >= bArr.Length Then
            CrcCompute = 0
        Else
            For indice = _from To _to ' pour chacun des octets dans la trame...
                ' For each byte, the byte is combined with the high half of the running value to
                ' pick a table entry, which is then combined with the running value shifted left
                ' by 8; the UInt16 shift drops the old high byte.
                ucCRCLo = bArr(indice) Xor (ucCRCHi >> 8)
                ucCRCHi = vCrc(ucCRCLo) Xor (ucCRCHi << 8)
            Next
            CrcCompute = ucCRCHi
        End If
    End Function
    Friend Sub CrcAppend()
        If bArr.Length > 0 Then
            ' The CRC covers every byte so far and is appended high byte first by AddUshort, which
            ' is the order CrcVerify reads back.
            Dim wCrc As UInt16 = CrcCompute(0, bArr.Length - 1)
            AddUshort(wCrc)
        End If
    End Sub
    Friend Function CrcVerify() As Boolean
        If bArr.Length < 3 Then
            CrcVerify = False
        Else
            ' Recomputes over everything except the last two bytes and compares with those two
            ' read as high then low; an 8-byte frame, for example, is checked over offsets 0..5.
            If CrcCompute(0, bArr.Length - 3) = (256 * bArr(bArr.Length - 2) + bArr(bArr.Length - 1)) Then
                CrcVerify = True
            Else
                CrcVerify = False
            End If
        End If
    End Function
    Friend Function ItemByte(ByVal id As Integer) As Byte
        ' Only offsets below Length - 1 are read; the final byte and anything past it give 0.
        If id < bArr.Length - 1 Then
            ItemByte = bArr(id)
        Else
            ItemByte = 0
        End If
    End Function
    Friend Function ItemUshort(ByVal id As Integer) As UInt16
        ' Reads bytes id and id + 1 as high then low; id must be below Length - 2, otherwise 0 is
        ' returned.
        If id < bArr.Length - 2 Then
            ItemUshort = bArr(id + 1) + 256 * bArr(id)
        Else
            ItemUshort = 0
        End If
    End Function
End Class
