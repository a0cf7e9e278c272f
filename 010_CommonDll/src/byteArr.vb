''' <summary>
''' Holds a byte buffer used to build and check serial messages. Bytes and 16-bit words are appended
''' one at a time, with words going high byte first. A 16-bit checksum of the buffer is then
''' appended, or checked against the last two bytes of a received buffer. Indexed readers return
''' bytes or words read high byte first, and give 0 instead of failing for positions near or past
''' the end.
''' </summary>
Friend Class byteArr
	' Oggetto che contiene un vettore di BYTE e fornisce proprietà 
	' e metodi per gestirlo

	Private bArr() As Byte       ' raccoglitore dei dati

	Friend Sub AddByte(ByVal byt As Byte)
		' Aggiunge un byte al messaggio
		If bArr Is Nothing Then ReDim bArr(0) Else ReDim Preserve bArr(bArr.Length)
		bArr(bArr.Length - 1) = byt
	End Sub

	Friend Sub AddUshort(ByVal ush As UShort)
		' Aggiunge un ushort al messaggio
		Dim low, high As Byte
		low = ush And 255
		high = (ush >> 8)
		' The high byte goes first: 4660 is stored as 18 then 52. CrcVerify and ItemUshort read
		' words back in this same order.
		AddByte(high)
		AddByte(low)
	End Sub

	Private Function CrcCompute(ByVal _from As Integer, ByVal _to As Integer) As UShort
		Dim crc As UShort
		Dim idx As UShort
		Dim tmp As UShort
		Dim CRCTABLE As UShort() = New UShort() {
		0, 49600, 33217, 16385, 451, 49155, 32770, 16834, _
		454, 49158, 32775, 16839, 5, 49605, 33220, 16388, _
		460, 49164, 32781, 16845, 15, 49615, 33230, 16398, _
		10, 49610, 33227, 16395, 457, 49161, 32776, 16840, _
		472, 49176, 32793, 16857, 27, 49627, 33242, 16410, _
		30, 49630, 33247, 16415, 477, 49181, 32796, 16860, _
		20, 49620, 33237, 16405, 471, 49175, 32790, 16854, _
		466, 49170, 32787, 16851, 17, 49617, 33232, 16400, _
		496, 49200, 32817, 16881, 51, 49651, 33266, 16434, _
		54, 49654, 33271, 16439, 501, 49205, 32820, 16884, _
		60, 49660, 33277, 16445, 511, 49215, 32830, 16894, _
		506, 49210, 32827, 16891, 57, 49657, 33272, 16440, _
		40, 49640, 33257, 16425, 491, 49195, 32810, 16874, _
		494, 49198, 32815, 16879, 45, 49645, 33260, 16428, _
		484, 49188, 32805, 16869, 39, 49639, 33254, 16422, _
		34, 49634, 33251, 16419, 481, 49185, 32800, 16864, _
		416, 49248, 32865, 16801, 99, 49571, 33186, 16482, _
		102, 49574, 33191, 16487, 421, 49253, 32868, 16804, _
		108, 49580, 33197, 16493, 431, 49263, 32878, 16814, _
		426, 49258, 32875, 16811, 105, 49577, 33192, 16488, _
		120, 49592, 33209, 16505, 443, 49275, 32890, 16826, _
		446, 49278, 32895, 16831, 125, 49597, 33212, 16508, _
		436, 49268, 32885, 16821, 119, 49591, 33206, 16502, _
		114, 49586, 33203, 16499, 433, 49265, 32880, 16816, _
		80, 49552, 33169, 16465, 403, 49235, 32850, 16786, _
		406, 49238, 32855, 16791, 85, 49557, 33172, 16468, _
		412, 49244, 32861, 16797, 95, 49567, 33182, 16478, _
		90, 49562, 33179, 16475, 409, 49241, 32856, 16792, _
		392, 49224, 32841, 16777, 75, 49547, 33162, 16458, _
		78, 49550, 33167, 16463, 397, 49229, 32844, 16780, _
		68, 49540, 33157, 16453, 391, 49223, 32838, 16774, _
		386, 49218, 32835, 16771, 65, 49537, 33152, 16448}
		crc = 65535
		' An end index past the buffer returns 0 rather than throwing; _from is not checked.
		If _to >= bArr.Length Then
			Return 0
		End If
		' Each byte is XORed with the high byte of the running value to pick a table entry. That
		' entry is then XORed with the running value shifted left by 8. The running value starts
		' at 65535.
		For i As Integer = _from To _to
			idx = CType((CType(bArr(i), UShort) Xor CType((crc >> 8), UShort)), UShort)
			tmp = CType(CRCTABLE(idx), UShort)
			crc = CType((tmp Xor CType((crc << 8), UShort)), UShort)
		Next
		Return crc
	End Function

	Friend Sub CrcAppend()
		' Aggiunge il messaggio 2 byte contenenti il CRC al fondo della stringa
		Dim crc As UShort
		' An empty buffer gets no checksum appended.
		If bArr.Length > 0 Then
			crc = CrcCompute(0, bArr.Length - 1)
			AddUshort(crc)
		End If
	End Sub

	Friend Function CrcVerify() As Boolean
		' Verifica che il CRC 16 del messaggio sia a posto
		If bArr.Length < 3 Then Return False
		' Calcola il CRC 16 del messaggio, esclusi i 2 byte nel fondo
		If CrcCompute(0, bArr.Length - 3) = (256 * bArr(bArr.Length - 2) + bArr(bArr.Length - 1)) Then
			Return True
		Else
			Return False
		End If
	End Function

	Friend Function ItemByte(ByVal id As Integer) As Byte
		' Restituisce l'ennesimo byte del messaggio
		If id < bArr.Length - 1 Then ItemByte = bArr(id) Else ItemByte = 0
	End Function

	Friend Function ItemUshort(ByVal id As Integer) As UShort
		' Restituisce l'ennesimo UShort del messaggio
		If id < bArr.Length - 2 Then ItemUshort = bArr(id + 1) + 256 * bArr(id) Else ItemUshort = 0
	End Function

	Friend ReadOnly Property getValue() As Byte()
		Get
			' Callers get the buffer array itself, so changes made through it alter the message.
			Return bArr
		End Get
	End Property

	Friend WriteOnly Property setValue() As Byte()
		Set(ByVal Value As Byte())
			' The given array replaces the buffer, and later Add calls append to it.
			bArr = Value
		End Set
	End Property

End Class     ' byteArr
