''' <summary>
''' Every request follows the same sequence: build the frame, append the CRC, send it, wait for a
''' reply of fixed expected length, check the CRC and the echoed fields, then reduce respTime by the
''' estimated time the reply spends on the wire.
''' </summary>
Public Class ModbusMaster
	Inherits ModbusServices


	''' <summary>
	''' Endian sets only the order of the two registers in 32-bit values. Inside a register, the
	''' high byte is always sent first. It stays Little until MasterInit sets it.
	''' </summary>
	Private Endian As Endianness

	'--------------------------------------------------------------
	Public Sub MasterInit(ByVal ComName As String, ByVal _Endian As Endianness)
		' Inizializza la clase ModbusMaster
		' utilizzando la comunicazione seriale sulla COM indicata
		'
		' ComName: Stringa contenente il nome della COM 
		'          in programma ("COM1", "COM9", eccetera)
		' _Endian: Stile di rappresentazione dei dati 

		If SerPort.IsOpen Then SerPort.Close()
		' The port settings come from CommParams, and slaveTxDuration reads the same baud rate
		' later.
		SerPort.PortName = ComName
		SerPort.BaudRate = CommParams.BaudRate
		SerPort.Parity = CommParams.Parity
		SerPort.StopBits = CommParams.StopBits
		Endian = _Endian
		Try
			SerPort.Open()
			' This discards bytes received before the first request, so stale input cannot be
			' taken as a reply.
			SerPort.DiscardInBuffer()
		Catch ex As Exception
			' The port is released and the exception is passed on to the caller.
			If SerPort.IsOpen Then SerPort.Close()
			SerPort.Dispose()
			Throw
		End Try
	End Sub

	'--------------------------------------------------------------
	Private Function Read(ByVal addrSlave As Byte, Byval addrParam As UShort, ByVal nParams As Integer, _
						  ByVal cmd As Cmd_enum, ByRef rxParams() As UShort, ByRef respTime As Double) As Boolean
		' Legge il contenuto di una serie di registri del device 'slave'
		'
		' addrSlave: indirizzo Modbus del device 'slave' (1-247)
		' addrParam: indirizzo del primo registro da leggere (1-65536)
		'            nei limiti di validita' per il tipo di device 'slave'
		' nParams: numero di parametri da leggere (1-125)
		' cmd: comando da eseguire ("ReadHoldingRegisters" o "ReadInputRegisters")
		' rxParams: vettore in cui vengono restituiti i contenuti
		' respTime: tempo di risposta massimo misurato in millisecondi dall'invio 
		'			del comando al completamento della ricezione della risposta

		Dim bArrTx As byteArr = New byteArr     ' array con bytes da trasmettere
		Dim bArrRx As byteArr = New byteArr     ' array con bytes ricevuti

		'
		' Verifica parametri d'ingresso
		'
		If nParams > 125 Or nParams < 1 Then
			' The count is checked before anything is sent, so a bad count causes no bus traffic.
			' With 125 registers the reply byte count is 250, which still fits in one byte.
			rxParams = Nothing
			Return False
		End If

		'
		' Genera il messaggio con il comando
		'
		bArrTx.AddByte(addrSlave)
		bArrTx.AddByte(cmd)
		' addrParam is 1-based while the address on the wire is 0-based, so register 1 is sent as
		' 0. The same shift appears in every request and in every echo check.
		bArrTx.AddUshort(addrParam - 1)
		bArrTx.AddUshort(nParams)
		bArrTx.CrcAppend()

		'
		' Trasmette il messaggio con il comando sul canale seriale
		'
		WriteToSerial(bArrTx)

		'
		' Riceve la risposta dello 'slave' sul canale seriale
		'
		If Not ReadFromSerial(3 + nParams * 2 + 2, bArrRx, respTime) Then
			' The expected reply length is 3 header bytes, 2 bytes per register and 2 CRC bytes,
			' for example 9 bytes for 2 registers.
			Read = False

		'
		' Verifica che il messaggio ricevuto sia corretto
		'
		ElseIf Not bArrRx.CrcVerify Then
			Read = False

		'
		' Verifica che il messaggio ricevuto sia valido
		'
		ElseIf bArrRx.ItemByte(0) = addrSlave And _
		   (bArrRx.ItemByte(1) = 3 Or bArrRx.ItemByte(1) = 4) And _
		   bArrRx.ItemByte(2) = 2 * nParams Then

			' The reply is accepted only if it comes from the addressed slave, carries function 3
			' or 4, and declares exactly 2*nParams data bytes.
			ReDim rxParams(nParams - 1)
			' Register k starts at byte offset 3+2k, after address, function and byte count. For
			' example, i=5 gives index 1, and the division is exact because i-3 is even.
			For i As Integer = 3 To 3 + 2 * (nParams - 1) Step 2
				rxParams((i - 3) / 2) = bArrRx.ItemUshort(i)
			Next
			Read = True
		Else
			Read = False
		End If

		'
		' Corregge la misura del tempo di risposta, sottraendo l'overhead
		' dovuto al tempo di trasmissione nelle due direzioni
		'
		respTime = Math.Max(0, respTime - slaveTxDuration(Cmd_enum.ReadInputRegisters, diagSubFuncs.LoopBack, nParams))

		' respTime is corrected even when the read failed. slaveTxDuration uses one formula for
		' holding and input registers, so passing ReadInputRegisters fits both commands. On
		' failure the caller always gets Nothing and must check the return value before indexing.
		If Not Read Then rxParams = Nothing

	End Function     ' Read

	'--------------------------------------------------------------
	Public Function ReadUShort(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal cmd As Cmd_enum, ByRef rxParam As UShort, Optional ByRef respTime As Double = 0) As Boolean
		' Legge il contenuto di un registro del device 'slave'
		'
		' addrSlave: indirizzo Modbus del device 'slave' (1-247)
		' addrParam: indirizzo del primo registro da leggere (1-65536)
		'            nei limiti di validita' per il tipo di device 'slave'
		' cmd: comando da eseguire ("ReadHoldingRegisters" o "ReadInputRegisters")
		' rxParam: variabile in cui viene restituito il contenuto
		' respTime: tempo di risposta massimo misurato in millisecondi dall'invio 
		'			del comando al completamento della ricezione della risposta

		Dim result() As UShort = Nothing

		' Chiama la funzione di lettura "multipla" con numparam=1
		If Not Read(addrSlave, addrParam, 1, cmd, result, respTime) Then
			rxParam = 0
			Return False
		End If
		' Trasforma il risultato dell'array in rxParam
		rxParam = result(0)
		Return True

	End Function     ' ReadUShort

	Protected Friend Function ReadUShort_Arr(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal cmd As Cmd_enum, ByVal params As UShort, ByRef rxParam() As UShort, ByRef respTime As Double) As Boolean

		Dim result() As UShort = Nothing

		' Chiama la funzione di lettura "multipla" con numparam=params
		If Not Read(addrSlave, addrParam, params, cmd, result, respTime) Then
			rxParam = Nothing
			Return False
		End If
		' Trasforma il risultato dell'array in rxParam
		rxParam = result
		Return True

	End Function     ' ReadUShort_Arr

	'--------------------------------------------------------------
	Protected Friend Function ReadFloat(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal cmd As Cmd_enum, ByRef rxParam As Single, ByRef respTime As Double) As Boolean
		' Legge il contenuto di due registri del device 'slave' che insieme
		' costituiscono un numero reale (e' il formato della variabile IEEE 754/REAL)
		'
		' addrSlave: indirizzo Modbus del device 'slave' (1-247)
		' addrParam: indirizzo del primo registro da leggere (1-65536)
		'            nei limiti di validita' per il tipo di device 'slave'
		' cmd: comando da eseguire ("ReadHoldingRegisters" o "ReadInputRegisters")
		' rxParam: variabile in cui viene restituito il contenuto
		' respTime: tempo di risposta massimo misurato in millisecondi dall'invio 
		'			del comando al completamento della ricezione della risposta

		Dim result() As UShort = Nothing

		' Chiama la funzione di lettura "multipla" con numparam=2
		If Not Read(addrSlave, addrParam, 2, cmd, result, respTime) Then
			rxParam = 0
			Return False
		End If

		' Trasforma il risultato dell'array a 2 elementi in un Single
		Dim remote As UInt64 = result(0)
		' The words are widened to UInt64 so that shifting by 16 cannot overflow a 16-bit type.
		' With Little, the second register holds the high word. Example with Big: result(0)=16712
		' and result(1)=0 give the bit pattern 16712*65536, which reads as 12.5.
		Dim local As UInt64 = result(1)
		Dim temp As UInteger
		If Endian = Endianness.Little Then
			temp = (local << 16) + remote
		Else
			temp = (remote << 16) + local
		End If
		' GetBytes on the UInteger and ToSingle both use the machine's byte order, so together
		' they reinterpret the 32 bits unchanged as an IEEE 754 Single.
		Dim buf As Byte() = BitConverter.GetBytes(temp)
		rxParam = BitConverter.ToSingle(buf, 0)
		Return True

	End Function     ' ReadFloat

	'--------------------------------------------------------------
	Protected Friend Function ReadSShort(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal cmd As Cmd_enum, ByRef rxParam As Short, ByRef respTime As Double) As Boolean
		' Legge il contenuto di un registro del device 'slave'
		' come un numero con segno (-32768 / +32767)
		'
		' addrSlave: indirizzo Modbus del device 'slave' (1-247)
		' addrParam: indirizzo del primo registro da leggere (1-65536)
		'            nei limiti di validita' per il tipo di device 'slave'
		' cmd: comando da eseguire ("ReadHoldingRegisters" o "ReadInputRegisters")
		' rxParam: variabile in cui viene restituito il contenuto
		' respTime: tempo di risposta massimo misurato in millisecondi dall'invio 
		'			del comando al completamento della ricezione della risposta

		Dim result() As UShort = Nothing

		' Chiama la funzione di lettura "multipla" con numparam=1
		If Not Read(addrSlave, addrParam, 1, cmd, result, respTime) Then
			rxParam = 0
			Return False
		End If

		' Trasforma il risultato dell'array in rxParam
		If result(0) >= 32768R Then
			rxParam = result(0) - 65536R
		Else
			rxParam = result(0)
		End If
		Return True

	End Function     ' ReadSShort

	'--------------------------------------------------------------
	Protected Friend Function ReadULong(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal cmd As Cmd_enum, ByRef rxParam As UInteger, ByRef respTime As Double) As Boolean
		' Legge il contenuto di due registri del device 'slave' che insieme
		' costituiscono un numero intero lungo senza segno (due word = 32 bit)
		'
		' addrSlave: indirizzo Modbus del device 'slave' (1-247)
		' addrParam: indirizzo del primo registro da leggere (1-65536)
		'            nei limiti di validita' per il tipo di device 'slave'
		' cmd: comando da eseguire ("ReadHoldingRegisters" o "ReadInputRegisters")
		' rxParam: variabile in cui viene restituito il contenuto
		' respTime: tempo di risposta massimo misurato in millisecondi dall'invio 
		'			del comando al completamento della ricezione della risposta

		Dim result() As UShort = Nothing

		' Chiama la funzione di lettura "multipla" con numparam=2
		If Not Read(addrSlave, addrParam, 2, cmd, result, respTime) Then
			rxParam = 0
			Return False
		End If

		' Trasforma il risultato dell'array a 2 elementi in un numero ULong
		Dim remote As UInt64 = result(0)
		Dim local As UInt64 = result(1)
		If Endian = Endianness.Little Then
			' With Little the second register is the high word. For example, result(0)=1 and
			' result(1)=2 give 131073.
			rxParam = (local << 16) + remote
		Else
			rxParam = (remote << 16) + local
		End If
		Return True

	End Function     ' ReadULong

	'--------------------------------------------------------------
	Protected Friend Function ReadSLong(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal cmd As Cmd_enum, ByRef rxParam As Integer, ByRef respTime As Double) As Boolean
		' Legge il contenuto di due registri del device 'slave' che insieme
		' costituiscono un numero intero lungo con segno
		'
		' addrSlave: indirizzo Modbus del device 'slave' (1-247)
		' addrParam: indirizzo del primo registro da leggere (1-65536)
		'            nei limiti di validita' per il tipo di device 'slave'
		' cmd: comando da eseguire ("ReadHoldingRegisters" o "ReadInputRegisters")
		' rxParam: variabile in cui viene restituito il contenuto
		' respTime: tempo di risposta massimo misurato in millisecondi dall'invio 
		'			del comando al completamento della ricezione della risposta

		Dim result() As UShort = Nothing

		' Chiama la funzione di lettura "multipla" con numparam=2
		If Not Read(addrSlave, addrParam, 2, cmd, result, respTime) Then
			rxParam = 0
			Return False
		End If

		' Trasforma il risultato dell'array a 2 elementi in un numero Long
		Dim remote As UInt64 = result(0)
		Dim local As UInt64 = result(1)
		Dim temp As UInteger
		If Endian = Endianness.Little Then
			temp = (local << 16) + remote
		Else
			temp = (remote << 16) + local
		End If
		' Values of 2^31 and above wrap to negative, so 4294967295 becomes -1.
		If temp >= 2147483648R Then
			rxParam = temp - 4294967296R
		Else
			rxParam = temp
		End If
		Return True

	End Function     ' ReadSLong

	'--------------------------------------------------------------
	Protected Friend Function ReadTag(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal cmd As Cmd_enum, ByRef rxParam As String, ByRef respTime As Double) As Boolean
		' Legge il contenuto di 8 registri del device 'slave' che insieme
		' costituiscono uno stringa ASCII di 16 caratteri
		'
		' addrSlave: indirizzo Modbus del device 'slave' (1-247)
		' addrParam: indirizzo del primo registro da leggere (1-65536)
		'            nei limiti di validita' per il tipo di device 'slave'
		' cmd: comando da eseguire ("ReadHoldingRegisters" o "ReadInputRegisters")
		' rxParam: variabile in cui viene restituito il contenuto
		' respTime: tempo di risposta massimo misurato in millisecondi dall'invio 
		'			del comando al completamento della ricezione della risposta

		Dim result() As UShort = Nothing
		Dim temp As String = ""

		' Chiama la funzione di lettura "multipla" con numparam=8
		If Not Read(addrSlave, addrParam, 8, cmd, result, respTime) Then
			rxParam = Nothing
			Return False
		End If

		' Trasforma il risultato dell'array a 8 elementi in un String
		Dim high, low As Char
		' Each register holds two characters with the low byte first. For example, 16961 gives
		' "AB". The result always has 16 characters, and padding or zero characters are not
		' trimmed.
		For i As Integer = 0 To result.Length - 1
			high = ChrW(result(i) >> 8)
			low = ChrW((result(i) And 255))
			temp = temp & low & high
		Next
		rxParam = temp
		Return True

	End Function     ' ReadTag

	'--------------------------------------------------------------
	Protected Friend Function ReadBit(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal nParams As UShort, _
									ByVal cmd As Cmd_enum, ByRef rxParams() As Byte, ByRef respTime As Double) As Boolean
		' Legge il contenuto di una serie di bobine o stati del device 'slave'
		'
		' addrSlave: indirizzo Modbus del device 'slave' (1-247)
		' addrParam: indirizzo della prima bobina/stato da leggere (1-65536)
		'            nei limiti di validita' per il tipo di device 'slave'
		' nParams: numero di bobine/stati da leggere
		' cmd: comando da eseguire ("ReadCoils" o "readDiscreteInputs")
		' rxParams: vettore in cui vengono restituiti i contenuti
		' respTime: tempo di risposta massimo misurato in millisecondi dall'invio 
		'			del comando al completamento della ricezione della risposta

		Dim bArrTx As byteArr = New byteArr     ' array con bytes da trasmettere
		Dim bArrRx As byteArr = New byteArr     ' array con bytes ricevuti

		'
		' Verifica parametri d'ingresso
		'
		If nParams > 2000 Or nParams < 1 Then
			' With 2000 bits the reply carries 250 data bytes.
			rxParams = Nothing
			Return False
		End If

		' This range check relies on the order of Cmd_enum, and the reply check further down also
		' requires the echoed function to equal cmd.
		If cmd > Cmd_enum.readDiscreteInputs Or cmd < Cmd_enum.ReadCoils Then
			rxParams = Nothing
			Return False
		End If

		'
		' Genera il messaggio con il comando
		'
		bArrTx.AddByte(addrSlave)
		bArrTx.AddByte(cmd)
		bArrTx.AddUshort(addrParam - 1)
		bArrTx.AddUshort(nParams)
		bArrTx.CrcAppend()

		'
		' Trasmette il messaggio con il comando sul canale seriale
		'
		WriteToSerial(bArrTx)

		'
		' Riceve la risposta dello 'slave' dal canale seriale
		'
		' La risposta comprende byte di servizio, seguiti da
		' ceil(nParams/8) bytes, complessivamente quindi i byte da leggere
		' sono 3+ceil(nParams/8)+2
		If Not ReadFromSerial(3 + Math.Ceiling(nParams / 8) + 2, bArrRx, respTime) Then
			' The reply has 3 header bytes, ceil(nParams/8) data bytes and 2 CRC bytes. For
			' example, 10 bits give 2 data bytes and 7 bytes in total.
			ReadBit = False

		'
		' Verifica che il messaggio ricevuto sia corretto
		'
		ElseIf Not bArrRx.CrcVerify Then
			ReadBit = False

		'
		' Verifica che il messaggio ricevuto sia valido
		'
		ElseIf bArrRx.ItemByte(0) = addrSlave And _
			bArrRx.ItemByte(1) = cmd And _
			bArrRx.ItemByte(2) = Math.Ceiling(nParams / 8) Then

			' A ReDim upper bound of ceil(nParams/8)-1 yields ceil(nParams/8) elements, all
			' filled from the reply.
			ReDim rxParams(Math.Ceiling(nParams / 8) - 1)
			For i As Integer = 3 To 3 + Math.Ceiling(nParams / 8) - 1
				rxParams(i - 3) = bArrRx.ItemByte(i)
			Next
			ReadBit = True
		Else
			ReadBit = False
		End If

		'
		' Corregge la misura del tempo di risposta, sottraendo l'overhead
		' dovuto al tempo di trasmissione nelle due direzioni
		'
		respTime = Math.Max(0, respTime - slaveTxDuration(cmd, diagSubFuncs.LoopBack, Math.Ceiling(nParams / 8)))

		If Not ReadBit Then rxParams = Nothing

	End Function     ' ReadBit

	'--------------------------------------------------------------
	Protected Friend Function Diagnostics(ByVal addrSlave As Byte, _
								ByVal subF As UShort, _
								ByVal dataParams() As UShort, _
								ByRef rxParams() As UShort, _
								ByRef respTime As Double) As Boolean
		' Esegue una procedura diagnostica su un device 'slave'
		'
		' addrSlave: indirizzo Modbus del device 'slave' (1-247)
		' subF: codice della sottofunzione (0=Loopback)
		' dataParams: dati da trasmettere (1-123 riferito a MASTER)
		' rxParams: variabile in cui viene restituito il contenuto
		' respTime: tempo di risposta massimo misurato in millisecondi dall'invio 
		'			del comando al completamento della ricezione della risposta

		Dim bArrTx As byteArr = New byteArr     ' array con bytes da trasmettere
		Dim bArrRx As byteArr = New byteArr     ' array con bytes ricevuti

		'
		' Verifica parametri d'ingresso
		'
		If subF <> diagSubFuncs.LoopBack Then
			rxParams = Nothing
			Return False
		End If

		'
		' Genera il messaggio con il comando
		'
		bArrTx.AddByte(addrSlave)
		' Only LoopBack passes the check above, so the reply is expected to echo the request data.
		bArrTx.AddByte(8)
		bArrTx.AddUshort(subF)
		' dataParams must not be Nothing, because its Length is read here and again when sizing
		' the reply. An empty array sends only the subfunction.
		For i As Integer = 1 To dataParams.Length     ' per eseguire il ciclo gli elementi dell'array vanno da 1 a Length
			bArrTx.AddUshort(dataParams(i - 1))     ' ma l'indice dell'array va considerato con base 0 (0 a Length-1)
		Next
		bArrTx.CrcAppend()

		'
		' Trasmette il messaggio con il comando sul canale seriale
		'
		WriteToSerial(bArrTx)

		'
		' Riceve la risposta dello 'slave' dal canale seriale
		'
		' La risposta comprende 4 bytes con i dati, seguiti da 2 bytes con 
		' i registri, overall 4+2*Length()+2
		If Not ReadFromSerial(4 + 2 * dataParams.Length + 2, bArrRx, respTime) Then
			' The reply has address, function, the 2-byte subfunction echo, 2 bytes per word and 2
			' CRC bytes. For example, 3 words give 12 bytes.
			Diagnostics = False

		'
		' Verifica che il messaggio ricevuto sia corretto
		'
		ElseIf Not bArrRx.CrcVerify Then
			Diagnostics = False

		'
		' Verifica che il messaggio ricevuto sia valido
		'
		ElseIf bArrRx.ItemByte(0) = addrSlave And bArrRx.ItemByte(1) = 8 Then
			' Data starts at offset 4, after the subfunction echo, which is not compared. With an
			' empty dataParams the array is empty and the loop does not run.
			ReDim rxParams(dataParams.Length - 1)
			For i As Integer = 4 To 4 + 2 * (dataParams.Length - 1) Step 2
				rxParams((i - 4) / 2) = bArrRx.ItemUshort(i)
			Next
			Diagnostics = True
		Else
			Diagnostics = False
		End If


		'
		' Corregge la misura del tempo di risposta, sottraendo l'overhead
		' dovuto al tempo di trasmissione nelle due direzioni
		'
		respTime = Math.Max(0, respTime - slaveTxDuration(Cmd_enum.Diagnostics, subF, dataParams.Length))

		If Not Diagnostics Then rxParams = Nothing

	End Function     ' Diagnostics

	'--------------------------------------------------------------
	Protected Friend Function ReadSLongMult(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal cmd As Cmd_enum,
											ByRef rxParam() As Integer, ByVal nparams As UShort, ByRef respTime As Double) As Boolean

		' Each Integer takes two registers, so a block of 60 values is 120 registers, below the
		' 125-register limit enforced in Read. Example: nparams=130 gives two blocks, at addrParam
		' and addrParam+120, then 10 values at addrParam+240.
		Dim nBlocks As UShort = nparams \ 60
		Dim residualParams As UShort = nparams Mod 60
		Dim MultValue(59) As Integer

		For i As Integer = 0 To nBlocks - 1
			If Not ReadMult(addrSlave, addrParam + i * 120, cmd, MultValue, 60, respTime) Then Return False
			' ArrAppend returns a new array with the new block after whatever rxParam already
			' held. rxParam should therefore be Nothing on entry, because the ReDim further down
			' keeps only the first nparams elements.
			rxParam = ArrAppend(MultValue, rxParam)
		Next

		If residualParams > 0 Then
			If Not ReadMult(addrSlave, addrParam + nBlocks * 120, cmd, MultValue, residualParams, respTime) Then Return False
			' This trims the 60-slot buffer to the residual count, so values left over from earlier
			' full blocks are not appended a second time.
			ReDim Preserve MultValue(residualParams - 1)
			rxParam = ArrAppend(MultValue, rxParam)
		End If
		ReDim Preserve rxParam(nparams - 1)

		Return True

	End Function

	''' <summary>
	''' This returns a new array with dest followed by source, and neither argument is modified.
	''' When dest is Nothing, the result is a copy of source.
	''' </summary>
	Private Function ArrAppend(ByVal source() As Integer, ByVal dest() As Integer) As Integer()
		Dim res() As Integer
		'Se il vettore dest ha dimensione zero allora non serve fare altro perché
		'il vettore puntatore al vettore di destinazione è già stato inizializzato
		If IsNothing(dest) Then
			ReDim res(source.Count - 1)
			For j As UShort = 0 To source.Count - 1
				res(j) = source(j)
			Next
			Return res
		End If

		ReDim res(dest.Count - 1)
		For j As UShort = 0 To dest.Count - 1
			res(j) = dest(j)
		Next

		ReDim Preserve res(source.Count + dest.Count - 1)
		For j As UShort = dest.Count To dest.Count + source.Count - 1
			res(j) = source(j - dest.Count)
		Next
		Return res

	End Function

	Private Function ReadMult(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal cmd As Cmd_enum,
		  ByRef rxParam() As Integer, ByVal nparams As UShort, ByRef respTime As Double) As Boolean

		' Read replaces ReadValue through ByRef. The register count is 2*nparams, so Read's 125
		' limit caps nparams at 62.
		Dim ReadValue(2 * nparams - 1) As UShort
		Dim temp As UInteger
		Dim local, remote As UInt64
		Dim j As UShort = 0

		If Not Read(addrSlave, addrParam, 2 * nparams, cmd, ReadValue, respTime) Then
			rxParam = Nothing
			Return False
		End If
		' Registers are taken in pairs and combined as in ReadSLong. rxParam is filled in place,
		' so the caller must size it to at least nparams elements.
		For i As UShort = 0 To ReadValue.Count - 1 Step 2
			remote = ReadValue(i)
			local = ReadValue(i + 1)
			If Endian = Endianness.Little Then
				temp = (local << 16) + remote
			Else
				temp = (remote << 16) + local
			End If
			If temp >= 2147483648R Then
				rxParam(j) = temp - 4294967296R
			Else
				rxParam(j) = temp
			End If
			j += 1
		Next i

		Return True

	End Function

	'--------------------------------------------------------------
	Protected Friend Function WriteSingle(ByVal addrSlave As Byte,
	ByVal addrParam As UShort, ByVal dataParam As UShort, ByRef respTime As Double) As Boolean
		' Scrive un registro del device 'slave' 
		'
		' addrSlave: indirizzo Modbus del device 'slave' (1-247)
		' addrParam: indirizzo della prima bobina/stato da leggere (1-65536)
		'            nei limiti di validita' per il tipo di device 'slave'
		' dataParams: dati da trasmettere
		' respTime: tempo di risposta massimo misurato in millisecondi dall'invio 
		'			del comando al completamento della ricezione della risposta

		Dim bArrTx As byteArr = New byteArr    ' array con bytes da trasmettere
		Dim bArrRx As byteArr = New byteArr    ' array con bytes ricevuti

		'
		' Genera il messaggio con il comando
		'
		bArrTx.AddByte(addrSlave)
		bArrTx.AddByte(6)
		bArrTx.AddUshort(addrParam - 1)
		bArrTx.AddUshort(dataParam)
		bArrTx.CrcAppend()

		'
		' Trasmette il messaggio con il comando sul canale seriale
		'
		WriteToSerial(bArrTx)

		'
		' Riceve la risposta dello 'slave' sul canale seriale
		'
		' La risposta comprende 4 bytes con gli indirizzi, seguiti da 2 bytes con 
		' i registri, overall 4+2+2
		If Not ReadFromSerial(8, bArrRx, respTime) Then
			' The reply to function 6 is 8 bytes: address and function, the echoed address and
			' value, and the CRC.
			WriteSingle = False

		' Verifica che il messaggio ricevuto sia corretto
		ElseIf Not bArrRx.CrcVerify Then
			WriteSingle = False

		' Verifica che il messaggio ricevuto sia valido
		ElseIf bArrRx.ItemByte(0) = addrSlave _
			And bArrRx.ItemByte(1) = 6 _
			And bArrRx.ItemUshort(2) = addrParam - 1 _
			And bArrRx.ItemUshort(4) = dataParam Then
			WriteSingle = True
		Else
			WriteSingle = False
		End If

		'
		' Corregge la misura del tempo di risposta, sottraendo l'overhead
		' dovuto al tempo di trasmissione nelle due direzioni
		'
		respTime = Math.Max(0, respTime - slaveTxDuration(Cmd_enum.WriteSingleRegister, diagSubFuncs.LoopBack, 1))

	End Function     ' WriteSingle

	'--------------------------------------------------------------
	Protected Friend Function WriteFloat(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal dataParam As Single,
										 ByRef respTime As Double) As Boolean
		' Scrive un registri del device 'slave' che definisco un Float
		Dim dataParams(1) As UShort     ' vett. destinazione
		Dim valueBytes(3) As Byte       ' vett. origine

		' Ottieni la rappresentazione byte del Float
		valueBytes = BitConverter.GetBytes(dataParam)
		' Ricombina i byte in word, a seconda dell'ordine byte del protocollo
		If Endian = Endianness.Big Then
			' Bytes from GetBytes are taken as least significant first. With Big, the high word
			' (bytes 2 and 3) goes to the first register, which mirrors ReadFloat. Example: 12.5
			' gives bytes 0,0,72,65, so with Big dataParams(0)=16712 and dataParams(1)=0.
			dataParams(1) = valueBytes(0) Or valueBytes(1) * 256
			dataParams(0) = valueBytes(2) Or valueBytes(3) * 256
		Else
			dataParams(0) = valueBytes(0) Or valueBytes(1) * 256
			dataParams(1) = valueBytes(2) Or valueBytes(3) * 256
		End If

		Return WriteMultiple(addrSlave, addrParam, dataParams, respTime)

	End Function

	'--------------------------------------------------------------
	Protected Friend Function WriteMultiple(ByVal addrSlave As Byte,
   ByVal addrParam As UShort, ByVal dataParams() As UShort, ByRef respTime As Double) As Boolean
		' Scrive una sequenza di registri del device 'slave' 
		'
		' addrSlave: indirizzo Modbus del device 'slave' (1-247)
		' addrParam: indirizzo della prima bobina/stato da leggere (1-65536)
		'            nei limiti di validita' per il tipo di device 'slave'
		' dataParams: dati da trasmettere (1-123 riferito a MASTER)
		' respTime: tempo di risposta massimo misurato in millisecondi dall'invio 
		'			del comando al completamento della ricezione della risposta

		Dim bArrTx As byteArr = New byteArr    ' array con bytes da trasmettere
		Dim bArrRx As byteArr = New byteArr    ' array con bytes ricevuti

		'
		' Verifica parametri d'ingresso
		'
		If dataParams.Length > 123 Or dataParams.Length < 1 Then Return False

		'
		' Genera il messaggio con il comando
		'
		bArrTx.AddByte(addrSlave)
		bArrTx.AddByte(16)
		bArrTx.AddUshort(addrParam - 1)
		bArrTx.AddUshort(dataParams.Length)
		bArrTx.AddByte(2 * dataParams.Length)
		For i As Integer = 1 To dataParams.Length
			bArrTx.AddUshort(dataParams(i - 1))
		Next
		bArrTx.CrcAppend()

		'
		' Trasmette il messaggio con il comando sul canale seriale
		'
		WriteToSerial(bArrTx)

		'
		' Riceve la risposta dello 'slave' dal canale seriale
		'
		' La risposta comprende 4 bytes con gli indirizzi, seguiti da 2 bytes con 
		' il numero di registri scritti, overall 4+2+2
		If Not ReadFromSerial(8, bArrRx, respTime) Then
			' The 8-byte reply echoes address, function, start address and register count. The
			' written data itself is not echoed.
			WriteMultiple = False

		' Verifica che il messaggio ricevuto sia corretto
		ElseIf Not bArrRx.CrcVerify Then
			WriteMultiple = False

		' Verifica che il messaggio ricevuto sia valido
		ElseIf bArrRx.ItemByte(0) = addrSlave _
			And bArrRx.ItemByte(1) = 16 _
			And bArrRx.ItemUshort(2) = addrParam - 1 _
			And bArrRx.ItemUshort(4) = dataParams.Length Then
			WriteMultiple = True
		Else
			WriteMultiple = False
		End If

		' Corregge la misura del tempo di risposta, sottraendo l'overhead
		' dovuto al tempo di trasmissione nelle due direzioni
		respTime = Math.Max(0, respTime - slaveTxDuration(Cmd_enum.WriteMultipleRegisters, diagSubFuncs.LoopBack, dataParams.Length))

	End Function     ' WriteMultiple

	'--------------------------------------------------------------
	Protected Friend Function WriteSingleBit(ByVal addrSlave As Byte,
	  ByVal addrParam As UShort, ByVal dataParam As Boolean, ByRef respTime As Double) As Boolean
		' Scrive una bobina del device 'slave' 
		'
		' addrSlave: indirizzo Modbus del device 'slave' (1-247)
		' addrParam: indirizzo della prima bobina/stato da leggere (1-65536)
		'            nei limiti di validita' per il tipo di device 'slave'
		' dataParams: dati da trasmettere 
		' respTime: tempo di risposta massimo misurato in millisecondi dall'invio 
		'			del comando al completamento della ricezione della risposta

		Dim bArrTx As byteArr = New byteArr    ' array con bytes da trasmettere
		Dim bArrRx As byteArr = New byteArr    ' array con bytes ricevuti
		Dim mydataParam As UShort

		' ON is sent as 65280 and OFF as the default 0, and the echo check compares against the
		' same value.
		If dataParam = True Then mydataParam = 65280

		'
		' Genera il messaggio con il comando
		'
		bArrTx.AddByte(addrSlave)
		bArrTx.AddByte(5)
		bArrTx.AddUshort(addrParam - 1)
		bArrTx.AddUshort(mydataParam)
		bArrTx.CrcAppend()

		'
		' Trasmette il messaggio con il comando sul canale seriale
		'
		WriteToSerial(bArrTx)

		'
		' Riceve la risposta dello 'slave' dal canale seriale
		'
		' La risposta comprende 4 bytes con gli indirizzi e i dati
		If Not ReadFromSerial(8, bArrRx, respTime) Then
			WriteSingleBit = False

		' Verifica che il messaggio ricevuto sia corretto
		ElseIf Not bArrRx.CrcVerify Then
			WriteSingleBit = False

		' Verifica che il messaggio ricevuto sia valido
		ElseIf bArrRx.ItemByte(0) = addrSlave _
			And bArrRx.ItemByte(1) = 5 _
			And bArrRx.ItemUshort(2) = addrParam - 1 _
			And bArrRx.ItemUshort(4) = mydataParam Then
			WriteSingleBit = True
		Else
			WriteSingleBit = False
		End If

		' Corregge la misura del tempo di risposta, sottraendo l'overhead
		' dovuto al tempo di trasmissione nelle due direzioni
		respTime = Math.Max(0, respTime - slaveTxDuration(Cmd_enum.WriteSingleCoil, diagSubFuncs.LoopBack, 1))

	End Function     ' WriteSingleBit

	Protected Friend Function WriteMultipleBit(ByVal addrSlave As Byte,
   ByVal addrParam As UShort, ByVal dataParams() As Byte, ByVal nBits As UShort, ByRef respTime As Double) As Boolean
		' Scrive una sequenza di bit del device 'slave'
		'
		' addrSlave: indirizzo Modbus del device 'slave' (1-247)
		' addrParam: indirizzo della prima bobina/stato da leggere (1-65536)
		'            nei limiti di validita' per il tipo di device 'slave'
		' dataParams: byteArr di dati da trasmettere (1-123 riferito a MASTER)
		' nbits: contiene la dimensione in Bit del bytearray 
		' respTime: tempo di risposta massimo misurato in millisecondi dall'invio 
		'			del comando al completamento della ricezione della risposta

		Dim bArrTx As byteArr = New byteArr    ' array con bytes da trasmettere
		Dim bArrRx As byteArr = New byteArr    ' array con bytes ricevuti

		'
		' Verifica parametri d'ingresso
		'
		If nBits > 1968 Or nBits < 1 Then Return False
		' The caller must pass exactly ceil(nBits/8) packed bytes, for example 2 bytes for 10
		' bits.
		If dataParams.Length <> Math.Ceiling(nBits / 8) Then Return False

		'
		' Genera il messaggio con il comando
		'
		bArrTx.AddByte(addrSlave)
		bArrTx.AddByte(15)
		bArrTx.AddUshort(addrParam - 1)
		bArrTx.AddUshort(nBits)
		bArrTx.AddByte(Math.Ceiling(nBits / 8))
		For i As Integer = 1 To Math.Ceiling(nBits / 8)
			bArrTx.AddByte(dataParams(i - 1))
		Next
		bArrTx.CrcAppend()

		'
		' Trasmette il messaggio con il comando sul canale seriale
		'
		WriteToSerial(bArrTx)

		'
		' Riceve la risposta dello 'slave' dal canale seriale
		'
		' La risposta comprende 4 bytes con gli indirizzi, seguiti da 2 bytes con 
		' il numero di bit scritti, overall 4+2+2
		If Not ReadFromSerial(8, bArrRx, respTime) Then
			WriteMultipleBit = False

		' Verifica che il messaggio ricevuto sia corretto
		ElseIf Not bArrRx.CrcVerify Then
			WriteMultipleBit = False

		' Verifica che il messaggio ricevuto sia valido
		ElseIf bArrRx.ItemByte(0) = addrSlave _
			And bArrRx.ItemByte(1) = 15 _
			And bArrRx.ItemUshort(2) = addrParam - 1 _
			And bArrRx.ItemUshort(4) = nBits Then
			WriteMultipleBit = True
		Else
			WriteMultipleBit = False
		End If

		' Corregge la misura del tempo di risposta, sottraendo l'overhead
		' dovuto al tempo di trasmissione nelle due direzioni
		respTime = Math.Max(0, respTime - slaveTxDuration(Cmd_enum.WriteMultipleCoils, diagSubFuncs.LoopBack, dataParams.Length))

	End Function     ' WriteMultipleBit

	'--------------------------------------------------------------
	Public Function WriteUShort(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal dataParam As UShort, Optional ByRef respTime As Double = 0) As Boolean
		Return WriteSingle(addrSlave, addrParam, dataParam, respTime)
	End Function

	Protected Friend Function WriteSShort(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal dataParam As Short, ByRef respTime As Double) As Boolean
		' Converti il numero con segno nella sua rappresentazione hex complementata
		Dim ush As UShort
		' Two's complement into 16 bits, so -1 is sent as 65535.
		If dataParam >= 0 Then ush = dataParam Else ush = dataParam + 65536R
		Return WriteSingle(addrSlave, addrParam, ush, respTime)
	End Function

	Protected Friend Function WriteULong(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal dataParam As UInteger, ByRef respTime As Double) As Boolean
		' Converti il numero in 2 word, dipendentemente dall'ordine byte
		Dim dataParams(1) As UShort
		' With Big the high word goes first. This mirrors ReadULong, so a value written and read
		' back with the same Endian is unchanged.
		If Endian = Endianness.Big Then
			dataParams(0) = (dataParam >> 16) And 65535UL
			dataParams(1) = dataParam And 65535UL
		Else
			dataParams(0) = dataParam And 65535UL
			dataParams(1) = (dataParam >> 16) And 65535UL
		End If
		Return WriteMultiple(addrSlave, addrParam, dataParams, respTime)
	End Function

	Protected Friend Function WriteSLong(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal dataParam As Integer, ByRef respTime As Double) As Boolean
		' Converti il numero in 2 word, dipendentemente dall'ordine byte
		Dim dataParams(1) As UShort
		If Endian = Endianness.Big Then
			' The mask drops the sign bits that the arithmetic shift carries in. For example, -2
			' becomes 65535 then 65534.
			dataParams(0) = (dataParam >> 16) And 65535
			dataParams(1) = dataParam And 65535
		Else : dataParams(0) = dataParam And 65535
			dataParams(1) = (dataParam >> 16) And 65535
		End If
		Return WriteMultiple(addrSlave, addrParam, dataParams, respTime)
	End Function

	Protected Friend Function WriteTag(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal dataParam As String, ByRef respTime As Double) As Boolean
		Dim dataParams(7) As UShort        ' array con 8 ushort
		' Strings longer than 16 characters are rejected without sending. Shorter ones are padded
		' with spaces so that exactly 8 registers are always written.
		If dataParam.Length > 16 Then Return False
		Dim low As Integer
		Dim high As Integer
		Dim word As Integer
		Dim temp As Integer

		For vv As Integer = dataParam.Length To 15
			dataParam = dataParam & " "
		Next
		temp = 0
		For i As Integer = 0 To dataParam.Length - 1 Step 2
			' The first character of each pair goes into the low byte, which mirrors ReadTag.
			low = AscW(Mid(dataParam, i + 1, 1))
			high = AscW(Mid(dataParam, i + 2, 1))
			word = high << 8
			word = (word + low)
			dataParams(temp) = word
			temp += 1
		Next
		Return WriteMultiple(addrSlave, addrParam, dataParams, respTime)
	End Function

	Protected Friend Function WriteSLongMult(ByVal addrSlave As Byte, ByVal addrParam As UShort, ByVal dataParam() As Integer, ByVal nParams As UShort, ByRef respTime As Double) As Boolean

		' Every Integer becomes two registers, and these are written in chunks of 120 registers.
		' Example: 130 values give 260 registers, which is two chunks of 120 plus a final 20.
		Dim WriteValue(2 * dataParam.Count - 1) As UShort
		Dim nBlocks As UShort = WriteValue.Count \ 120
		Dim residualParams As UShort = WriteValue.Count Mod 120

		For i As UShort = 0 To dataParam.Count - 1
			If Endian = Endianness.Big Then
				WriteValue(2 * i) = (dataParam(i) >> 16) And 65535
				WriteValue(2 * i + 1) = dataParam(i) And 65535
			Else : WriteValue(2 * i) = dataParam(i) And 65535
				WriteValue(2 * i + 1) = (dataParam(i) >> 16) And 65535
			End If
		Next

		For i As Integer = 0 To nBlocks - 1
			' The register address advances by 120 for each chunk, so the chunks land contiguously
			' on the device.
			If Not WriteMultiple(addrSlave, addrParam + 120 * i, CopyArray(WriteValue, i * 120, 120), respTime) Then Return False
		Next
		If residualParams > 0 AndAlso Not WriteMultiple(addrSlave, addrParam + 120 * nBlocks, CopyArray(WriteValue, nBlocks * 120, residualParams), respTime) Then Return False

		Return True

	End Function

	''' <summary>
	''' This returns a new array of len elements copied from startIndex.
	''' </summary>
	Private Function CopyArray(ByVal source() As UShort, ByVal startIndex As UShort, ByVal len As UShort) As UShort()

		Dim dest(65535) As UShort
		For i As UShort = startIndex To startIndex + len - 1
			dest(i - startIndex) = source(i)
		Next
		ReDim Preserve dest(len - 1)
		Return dest

	End Function

	'--------------------------------------------------------------
	Private Function slaveTxDuration(ByVal Cmd As Cmd_enum, ByVal Subf As diagSubFuncs, ByVal nData As Integer) As Double
		' Stima il tempo impiegato per trasmettere un messaggio con un
		' comando MODBUS e la sottofunzione indicata, comprendenti nData
		' parametri
		' Il risultato è in tempo in millisecondi dalle seguenti assunzioni:
		' - risposta arriva immediatamente dopo che si è conclusa la trasm. da Master
		' - 2 stop bits
		Dim nBits As Integer = frameNBits()
		' n counts the bytes of the reply frame: address and function first, then the data for the
		' command, then the CRC. Example: ReadHoldingRegisters with nData=2 gives 2+1+4+2=9 bytes.
		' If frameNBits returns 11, that is 9*11/9600*1000, about 10.3 ms at 9600 baud.
		Dim n As Integer = 2

		Select Case Cmd
			Case Cmd_enum.Diagnostics
				Select Case Subf
					Case diagSubFuncs.LoopBack : n += 2 + 2 * nData
				End Select
			Case Cmd_enum.ReadHoldingRegisters _
				, Cmd_enum.ReadInputRegisters : n += 1 + 2 * nData
			Case Cmd_enum.ReadCoils _
				, Cmd_enum.ReadDiscreteInputs : n += 1 + nData
			Case Cmd_enum.WriteMultipleCoils _
				, Cmd_enum.WriteMultipleRegisters _
				, Cmd_enum.WriteSingleCoil _
				, Cmd_enum.WriteSingleRegister : n += 4
		End Select
		n += 2        ' byte finali di CRC

		' The baud rate is read at call time, so a change to CommParams.BaudRate after MasterInit
		' makes the estimate differ from the rate the port was opened with.
		Return n * nBits / CommParams.BaudRate * 1000
	End Function

	'-------------------------------------------------------------
	Public Enum Endianness
		''' <summary>
		''' Little means the second register holds the high word. Big means the first register does.
		''' </summary>
		Little = 0
		Big = 1
	End Enum

End Class     ' Class ModbusMaster
