''' <summary>
''' Takes D5072SD_087_Rev3's Pnl_Custom panel unchanged, with no members of its own.
''' </summary>
Public Class Pnl_Custom
    Inherits D5072SD_087_Rev3.Pnl_Custom
End Class
