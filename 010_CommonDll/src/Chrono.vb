Friend Class Chrono
	' E' una classe che fornisce un cronometro tramite le funzioni di sistema
	' chronoStart e chronoStop
	

	Private Declare Function timeGetTime Lib "winmm.dll" () As ULong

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
			' ULong.MaxValue.
			chronoStop = (ULong.MaxValue - StartTime) + StopTime
		End If
	End Function

End Class     ' Chrono
