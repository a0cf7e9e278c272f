''' <summary>
''' Reuses D5072SD_087_Rev3's Pnl_Monitor_Debug panel unchanged, with no members of its own.
''' </summary>
Public Class Pnl_Monitor_Debug
    Inherits D5072SD_087_Rev3.Pnl_Monitor_Debug
End Class
