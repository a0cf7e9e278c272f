Imports CommonDll

Namespace D5231_Rev6

    ''' <summary>
    ''' The D5231E panel, over the ASCII protocol (D5231_Rev6) and over Modbus group 1 (D5231_Rev7).
    ''' No file of the first commit gives a module code of the D5231E's input or output settings, so
    ''' the panel holds none: it shows, reads and writes the module's Modbus settings (code or
    ''' register 300 to 302, which SWC5090 keeps in the configuration file ahead of the panel's part,
    ''' left empty here). Nor does it give a Modbus command code of the D5231E: over Modbus the
    ''' settings are written without a store, and the link has no reset.
    ''' </summary>
    Public Class Pnl_5231

        Public Sub New(ByVal frm As Form)
            InitializeComponent()
            MainForm = frm
            HideTab(Tab_Debug)
        End Sub

        Private ReadOnly Property OverModbus As Boolean
            Get
                Return General.CommunicationType = General.CommunicationEnum.ModBus_Group1
            End Get
        End Property

        Protected Overrides ReadOnly Property Settings As Object
            Get
                Return If(OverModbus, CommonDll.General.ModbusCfg, CommonDll.General.ModbusInfo)
            End Get
        End Property

        Public Sub Load_ModuleD5231E()
            Load_Module()
        End Sub

        ''' <summary>
        ''' The Modbus settings, the panel's only variables, back to their defaults.
        ''' </summary>
        Public Sub VariablesInitialization()
            CommonDll.General.ModbusInfo = New ModbusVars
            CommonDll.General.ModbusCfg = New Modbus_Vars.ModbusVars
        End Sub

        Public Overrides Sub VarsToScreen()
            LB_Modbus.Text = "Modbus: " & ModbusText()
            LB_Codes.Text = "300: " & Settings.address.value & vbCrLf & "301: " & Settings.baudrate.value & vbCrLf & "302: " & Settings.format.value
        End Sub

        Public Sub UnHideTabPageD5231E(ByVal ShowTab As Integer)
            UnHideTab(ShowTab)
        End Sub

        Public Overrides Function ModuleEepromStore() As Boolean
            Return OverModbus OrElse MyBase.ModuleEepromStore()
        End Function

    End Class

End Namespace
