''' <summary>
''' Asks the operator to confirm leaving maintenance mode: OK or Cancel, as its DialogResult.
''' </summary>
Public Class DBox_Maintenance
End Class
