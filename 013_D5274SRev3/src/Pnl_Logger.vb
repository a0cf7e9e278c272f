''' <summary>
''' Gives the D5274S its own logger type; start, stop, rows and CSV saving come unchanged.
''' </summary>
Public Class Pnl_Logger
    Inherits CommonDll.Pnl_Logger
End Class
