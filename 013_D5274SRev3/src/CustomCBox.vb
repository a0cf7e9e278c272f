''' <summary>
''' Reuses D5072_73_Rev3's CustomCBox unchanged, the status lamp type Pnl_Monitor here creates.
''' </summary>
Public Class CustomCBox
    Inherits D5072_73_Rev3.CustomCBox
End Class
