Public Class FormSplash

    ' durata visualizzazione
    Const splashtime As Integer = 1500      'MILLISECONDI
    Private WithEvents splashtimer As New Timer

    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' imposta il tempo di durata della visualizzazione e avvia il timer
        splashtimer.Interval = splashtime
        ' Interval is set before Start, so the first Tick comes about 1.5 seconds after the form
        ' loads.
        splashtimer.Start()
    End Sub

    ' istruzioni da eseguire scaduto il tempo
    Private Sub OnTimerExpired(ByVal sender As Object, ByVal e As System.EventArgs) Handles splashtimer.Tick
        ' ferma e disabilita il timer
        splashtimer.Stop()
        ' The timer is stopped before it is disposed, so no further Tick reaches a closing form.
        ' Tick runs on the UI thread, so Close can be called directly.
        splashtimer.Dispose()

        Me.Close()
    End Sub
End Class
