''' <summary>
''' Reuses D5072SD_087_Rev3's integration speed panel unchanged, with no added members or overrides.
''' </summary>
Public Class Pnl_IntegrationSpeed
    Inherits D5072SD_087_Rev3.Pnl_IntegrationSpeed
End Class
