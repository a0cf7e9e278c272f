Imports System.Runtime.InteropServices

''' <summary>
''' Measures elapsed milliseconds between chronoStart and chronoStop with the winmm timeGetTime
''' counter.
''' </summary>
Friend Class Chrono
    Private StartTime As ULong
    <DllImport("winmm.dll", EntryPoint:="timeGetTime", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function timeGetTime() As UInt32 ' milliseconds
    End Function
    Friend Sub chronoStart()
        StartTime = timeGetTime()
    End Sub
    
    Friend Function chronoStop() As ULong
        Dim stopTime As ULong
        stopTime = timeGetTime
        If stopTime >= StartTime Then ' ms
            chronoStop = stopTime - StartTime
        Else
            ' The counter wrapped between start and stop, so the span is counted across the wrap
            ' instead of subtracting directly.
            chronoStop = CULng(UInteger.MaxValue) - StartTime + 1UL + stopTime ' ms: complete to max uinteger, then add to 1 (time to go to 0), then add the stopTime
        End If
    End Function
End Class
