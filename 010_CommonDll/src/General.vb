' Holds the program-wide state as public module fields: version strings, the serial ports and
' Modbus master, the module and Modbus variable sets, and status flags. It also defines the model,
' role, scale and password enumerations, and a check for numeric text. The fields keep their
' values for the whole run, so anything set in one place is seen by all code that reads that field
' later.
Imports Arebis.ModbusMaster
Imports System.IO.Ports

Public Module General

    ''' <summary>
    ''' Matches CurrentVersion with the dots dropped (2.1.1 gives 211); nothing in this module keeps
    ''' the two in step.
    ''' </summary>
    Public CurrentVersion As String = "2.1.1"
    Public AvailableVersion As Integer = 211

    ''' <summary>
    ''' These three strings are built from CurrentVersion once, when the module is initialized, so
    ''' assigning CurrentVersion later leaves them unchanged.
    ''' </summary>
    Public IniRevision As String = "SWC5090.ini Revision " & CurrentVersion
    Public Release As String = " Release " & CurrentVersion
    Public ConfigFileKey As String = "SWC5090 Configuration File Format " & CurrentVersion
    Public FileName As String = ""
    Public Eula As Boolean = False
    Public SessionRole As SessionRoleEnum
    Public BarrierModel As String = ""

    ''' <summary>
    ''' Eighteen entries, indexes 0 to 17.
    ''' </summary>
    Public MostRecentVersions() As Integer = _
    {0, 2, 2, 5, 5, 5, 2, 0, 2, 5, 5, 0, 1, 0, 0, 0, 2, 0}

    Friend Const BaudRate As ULong = 38400UL
    Public Instr2 As Integer = -1
    Public StartBtn As Boolean = False
    Public Instruction As Integer = -1
    Public Fail As Boolean = False
    Public ModuleFileName As String = ""
    Public DataRegistrationSaving As Boolean = False
    Public AnyChange As Boolean = False
    ''' <summary>
    ''' Starts as Nothing, unlike SerPort and ModBusSerialPort, which are created at initialization,
    ''' so it has to be assigned before it is used.
    ''' </summary>
    Public MainComPort As SerialPort = Nothing
    Public SelectedDir As String = ""
    Public SelectedFileName As String = ""
    Public MainComName As String = "COM1"
    ''' <summary>
    ''' ModbusInfo and ModuleInfo are the ModbusVars and ModuleVars sets that move values over the
    ''' ASCII link and to and from the configuration file.
    ''' </summary>
    Public ModbusInfo As New ModbusVars
    Public ModbusInfo2 As New Modbus_Vars.ModuleVars
    Public ModbusInfo3 As New Modbus_Vars_H5700.ModuleVars
    Public ModbusCfg As New Modbus_Vars.ModbusVars
    Public ModuleInfo As New ModuleVars
    ''' <summary>
    ''' 1 is TempScale.Celsius; 0 would be Fahrenheit.
    ''' </summary>
    Public TemperatureScaleSelected As Integer = 1
    ''' <summary>
    ''' 0 is Pwds.Factory.
    ''' </summary>
    Public SelectedPwd As Integer = 0
    Public ReadModule As Boolean = False
    Public WriteModule As Boolean = False
    Public TestPhase As Boolean = False
    Public DebugMode As Boolean = False
    Public AcquireActivation As Boolean = False
    Public CheckedStatusInputs As Integer = 0
    Public CheckedStatusOutputs As Integer = 0
    Public CellsTowrite As Integer = 0
    Public D5000ModelIndex As Integer = 0
    Public StartLogger As Boolean = False
    Public CfgReport As Integer = 0
    Public ClickCloseBtn As Boolean = False
    Public DataRegCompleted As Boolean = False
    Public nDecForm As Integer = 1
    Public ChangeTemperatureScale As Boolean = False
    Public Btn_Read As Boolean = False
    Public Star As Boolean = False
    Public ReadFromSerialCustom As Boolean = False
    Public D6000Series As Boolean = False
    Public EpromStore As Boolean = False
    Public ComModBus As String = ""
    Public ModBusSerialPort As New SerialPort
    Public ComportNoModBus(19) As String
    Public ComportModBus(19) As String
    Public MBus As New ModbusMaster
    Friend SerPort As New SerialPort
    Public TimOut As Integer = 4000

    ''' <summary>
    ''' Accepts an optional leading + or -, then digits with at most one separator, either . or ,
    ''' but not both, and not at either end. Traces: "-1,5" loses its sign, leaves "1,5" and passes;
    ''' "1.2.3", "1.2,3", ".5", "5." and "+" (empty once the sign is dropped) all fail. And is used
    ''' rather than AndAlso, so every pattern is tested even after one has failed, with the same
    ''' result.
    ''' </summary>
    Public Function IsNumber(ByVal Value As String) As Boolean
        If Value Like "[+-]*" Then Value = Mid(Value, 2)
        Return Not Value Like "*[!0-9.,]*" And Not Value Like "*.*.*" And Not Value Like "*,*,*" And _
            Not Value Like "*.*,*" And Not Value Like "*,*.*" And Len(Value) > 0 And _
            Not Value Like "*." And Not Value Like ".*" And Not Value Like "*," And Not Value Like ",*"
    End Function

    ''' <summary>
    ''' Backed by Short; the numbers skip 14, 15, 18 and 19.
    ''' </summary>
    Public Enum ModelTypes As Short
        NoModule = 0
        D5293S = 1
        D5294S = 2
        D5072S = 3
        D5072D = 4
        D5273S = 5
        D5231E = 6
        D5240T = 7
        D5295S = 8
        D5263S = 9
        D5264S = 10
        D5254S = 11
        D5212Q = 12
        HartMux5700 = 13
        D5232Q = 16
        D5233Q = 17
        D5274S = 20
        D5060S = 21
    End Enum

    ''' <summary>
    ''' Only two distinct values exist, Observer = 0 and Administrator = 1, so a comparison or
    ''' Select Case can tell only these two apart, whichever alias is written.
    ''' </summary>
    Public Enum SessionRoleEnum
        Observer
        Administrator
        ' The names the panels use for the same two roles: the locked one and the unlocked one.
        Reader = Observer
        Guest = Observer
        Manufacturer = Observer
        None = Observer
        OperatorRole = Observer
        Normal = Observer
        OEM = Observer
        PRODUCTION = Observer
        Editor = Administrator
        Admin = Administrator
        Technician = Administrator
        AdminRole = Administrator
        Expert = Administrator
        ENGINEERING = Administrator
        User = Administrator
    End Enum

    Public Const SI32_MAX As Int32 = Int32.MaxValue
    Public Const SI32_MIN As Int32 = Int32.MinValue

    ''' <summary>
    ''' First code of the module's Modbus settings (address, baud rate, format), on the ASCII link
    ''' and as Modbus registers alike.
    ''' </summary>
    Public Const MODBUS_ADDR As Integer = 300

    ''' <summary>
    ''' Members take their numbers from ModelTypes, so a value keeps its number when cast between
    ''' the two enums: D5073 is 4, the same as ModelTypes.D5072D.
    ''' </summary>
    Public Enum D5000ModelEnum
        D5072 = ModelTypes.D5072S
        D5073 = ModelTypes.D5072D
    End Enum

    ''' <summary>
    ''' D5073S1 is 5, the number of ModelTypes.D5273S.
    ''' </summary>
    Public Enum DModel
        D5072S1 = ModelTypes.D5072S
        D5072D1 = ModelTypes.D5072D
        D5073S1 = ModelTypes.D5273S
    End Enum

    ''' <summary>
    ''' The values of TemperatureScaleSelected.
    ''' </summary>
    Public Enum TempScale
        Fahrenheit = 0
        Celsius = 1
    End Enum

    ''' <summary>
    ''' SelectedPwd 0: the module is read again after a debug session.
    ''' </summary>
    Public Enum Pwds
        Factory = 0
    End Enum

    ''' <summary>
    ''' PasswordEnum.Reset and GeneralPwdEnum.Config are both 0, the same as Pwds.Factory.
    ''' </summary>
    Public Enum PasswordEnum
        Reset = Pwds.Factory
    End Enum

    Public Enum GeneralPwdEnum
        Config = Pwds.Factory
    End Enum

    Public Enum SensorFamilies
        TC
        RTD
        V
        RES
        POT
    End Enum

End Module
