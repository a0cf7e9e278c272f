''' <summary>
''' Reuses D5072SD_087_Rev3's user calibration panel as is, adding no members or overrides.
''' </summary>
Public Class Pnl_UserCalibration
    Inherits D5072SD_087_Rev3.Pnl_UserCalibration
End Class
