''' <summary>
''' Reuses D5072_73_Rev3's Callendar-Van Dusen panel as is, adding no members or overrides.
''' </summary>
Public Class Pnl_CallendarVanDusen
    Inherits D5072_73_Rev3.Pnl_CallendarVanDusen
End Class
