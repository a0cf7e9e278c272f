''' <summary>
''' The codes the monitor compares with Pnl_Input's _SensorFamily (Alrm_Cfg) and
''' _SensorConnection (SensConn_Cfg) to label each head.
''' </summary>
Public Class D5072_Head_fields
    Public Enum Alrm_Cfg
        TC = 0
        Temperature = 1
        V_mV = 2
        RTD = 3
        digital = 4
    End Enum

    Public Enum SensConn_Cfg
        _3_wires = 1
    End Enum
End Class
