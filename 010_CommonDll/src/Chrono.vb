Friend Class Chrono
	' E' una classe che fornisce un cronometro tramite le funzioni di sistema
	' chronoStart e chronoStop
	

	Private Declare Function timeGetTime Lib "winmm.dll" () As UInteger

	Private StartTime As ULong

	Friend Sub chronoStart()
		StartTime = timeGetTime()
	End Sub

	Friend Function chronoStop() As ULong
		Dim StopTime As ULong = timeGetTime()
		If StopTime >= StartTime Then
			chronoStop = StopTime - StartTime
		Else
			' A stop value below the start is treated as wraparound and counted across
			' the 32-bit counter range (UInteger.MaxValue).
			chronoStop = (CULng(UInteger.MaxValue) - StartTime) + StopTime + 1UL
		End If
	End Function

End Class     ' Chrono
