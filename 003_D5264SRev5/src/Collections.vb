' Models one Modbus slave for the tool: D5264S_Vars groups typed register variables into module
' identity, configuration, calibration, debug, input and command-store sets, and Parameters keeps
' a name-keyed table of allowed minimum and maximum values. Each group's Read or Write walks its
' variables in a fixed order and passes Global_variables.addrSlave to every call. It returns False
' at the first call that fails, so a failed pass leaves earlier variables already transferred and
' later ones not attempted. ModuleStore.Write reaches into Global_variables.D5264S.DebugInfo, so
' that global instance must exist before the store is written. Option Strict Off is what lets
' getField take an untyped name that is converted only when it is compared.
Option Strict Off

Imports CommonDll
Imports CommonDll.Modbus_MasterWinApp
Imports CommonDll.Modbus_Vars
Imports VarTag = CommonDll.Modbus_Vars.VarTag

''' <summary>
''' Container whose constructor builds one instance of every group, so each group field is non-null
''' from construction on and any group's Read or Write can be called directly without further setup.
''' </summary>
Public Class D5264S_Vars


    Friend CalibInfo As CalibData
    Friend ConfigInfo As ConfigData
    Friend DebugInfo As DebugData
    Friend InputInfo As InputData
    Friend ModuleInfo As ModuleData
    Friend EepromStore As ModuleStore


    Public Sub New()
        CalibInfo = New CalibData
        ConfigInfo = New ConfigData
        DebugInfo = New DebugData
        InputInfo = New InputData
        ModuleInfo = New ModuleData
        EepromStore = New ModuleStore
    End Sub

    ' Info on module:
    Public Class  ModuleData
        ''' <summary>
        ''' Identity variables; their first constructor arguments are 2, 3 and 4, and all are built
        ''' with second argument 0 and initial value 0.
        ''' </summary>
        Public instCode As VarUShort
        Public optCode As VarUShort
        Public hwCode As VarUShort

        Public Sub new()
            instCode = New VarUShort(2, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            optCode = New VarUShort(3, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            hwCode = New VarUShort(4, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
        End Sub
        ''' <summary>
        ''' Reads instCode, then optCode, then hwCode; if optCode fails, hwCode is never read and
        ''' False comes back even though instCode was already read successfully.
        ''' </summary>
        Public Function Read() As Boolean
            If Not instCode.Read(Global_variables.addrSlave) Then Return False

            If Not optCode.Read(Global_variables.addrSlave) Then Return False

            If Not hwCode.Read(Global_variables.addrSlave) Then Return False

            Return True
        End Function
        ''' <summary>
        ''' Same order and same stop-at-first-failure rule as Read, so a failure on optCode leaves
        ''' instCode already written and hwCode not sent.
        ''' </summary>
        Public Function Write() As Boolean

            If Not instCode.Write(Global_variables.addrSlave) Then Return False

            If Not optCode.Write(Global_variables.addrSlave) Then Return False

            If Not hwCode.Write(Global_variables.addrSlave) Then Return False

            Return True
        End Function
    End Class

    ''' <summary>
    ''' Command variables, all built with Write_Single_Register and initial value 0. They share the
    ''' first argument 100 and differ only in the second (10, 13, 15, 16, 17, 18). Each method below
    ''' sends exactly one of them and reports that write's success, except Write, which first clears
    ''' output forcing.
    ''' </summary>
    Public Class ModuleStore

        Friend All_EpWrite As VarUshort

        Friend ModbusReset As VarUshort
        Friend ZeroOut1_EpWrite As VarUshort
        Friend SpanOut1_EpWrite As VarUshort
        Friend Out1_Load_FS_EpWrite As VarUshort
        Friend Out1_Store_FS_EpWrite As VarUshort

        Public Sub New()
            All_EpWrite = New VarUshort(100, 10, ModbusServices.Cmd_enum.Write_Single_Register, 0)
            ModbusReset = New VarUshort(100, 13, ModbusServices.Cmd_enum.Write_Single_Register, 0)
            ZeroOut1_EpWrite = New VarUshort(100, 15, ModbusServices.Cmd_enum.Write_Single_Register, 0)
            SpanOut1_EpWrite = New VarUshort(100, 16, ModbusServices.Cmd_enum.Write_Single_Register, 0)
            Out1_Load_FS_EpWrite = New VarUshort(100, 17, ModbusServices.Cmd_enum.Write_Single_Register, 0)
            Out1_Store_FS_EpWrite = New VarUshort(100, 18, ModbusServices.Cmd_enum.Write_Single_Register, 0)
        End Sub
        ''' <summary>
        ''' Returns exactly the outcome of the single ModbusReset write; nothing else is touched.
        ''' </summary>
        Public Function MBus_Reset() As Boolean
            If Not ModbusReset.Write(Global_variables.addrSlave) Then Return False

            Return True
        End Function
        ''' <summary>
        ''' Clears the global debug Out_Frc_Switch and writes it before All_EpWrite is sent. The
        ''' outcome of that first write does not affect the result, so False here means only that
        ''' All_EpWrite failed. If Global_variables.D5264S is Nothing, the first line throws a
        ''' NullReferenceException before anything is sent.
        ''' </summary>
        Public Function Write() As Boolean
            Global_variables.D5264S.DebugInfo.Out_Frc_Switch.value = 0
            Global_variables.D5264S.DebugInfo.Out_Frc_Switch.Write(Global_variables.addrSlave)

            If Not All_EpWrite.Write(Global_variables.addrSlave) Then Return False

            Return True
        End Function
        ''' <summary>
        ''' Sends only Out1_Load_FS_EpWrite; True exactly when that one write succeeds.
        ''' </summary>
        Public Function LoadFS() As Boolean

            If Not Out1_Load_FS_EpWrite.Write(Global_variables.addrSlave) Then Return False

            Return True
        End Function
        ''' <summary>
        ''' Sends only Out1_Store_FS_EpWrite; True exactly when that one write succeeds.
        ''' </summary>
        Public Function StoreFS() As Boolean

            If Not Out1_Store_FS_EpWrite.Write(Global_variables.addrSlave) Then Return False

            Return True
        End Function
        ''' <summary>
        ''' Sends only ZeroOut1_EpWrite (second argument 15); no calibration values from CalibData
        ''' are written here.
        ''' </summary>
        Public Function ZeroOut1_Calib() As Boolean

            If Not ZeroOut1_EpWrite.Write(Global_variables.addrSlave) Then Return False

            Return True
        End Function
        ''' <summary>
        ''' Sends only SpanOut1_EpWrite (second argument 16); like the zero command, it carries no
        ''' calibration values itself.
        ''' </summary>
        Public Function SpanOut1_Calib() As Boolean

            If Not SpanOut1_EpWrite.Write(Global_variables.addrSlave) Then Return False

            Return True
        End Function


    End Class

    ''' <summary>
    ''' Configuration set of 28 variables. The VarSLong and VarULong ones step by 2 in their first
    ''' argument (900 and 902, 1400 through 1422, 1800 through 1822), while VarUshort ones stand
    ''' alone at 200, 202, 800 and 1500. Read and Write visit all 28 in the same order.
    ''' </summary>
    Class ConfigData
        Public Configurator As VarUshort
        Public FltOnBus As VarUshort
        Public Tag As VarTag
        Public In_Speed As VarUshort
        Public In_Min_Range As VarSLong
        Public In_Max_Range As VarSLong
        Public In_Down_Scale As VarSLong
        Public In_Up_Scale As VarSLong
        Public Output_Down_Scale As VarSLong
        Public Output_Up_Scale As VarSLong
        Public Output_Under_Range As VarSLong
        Public Output_Over_Range As VarSLong
        Public Output_Fault As VarSLong
        Public Output_Flt_Mask As VarSLong
        Public Output_Source_Switch As VarUshort
        Public Output_DFactor As VarULong
        Public Alr_Cfg As VarULong
        Public Alr_Ack As VarULong
        Public Alr_Lock As VarULong
        Public Alr_Flt_Cfg As VarULong
        Public Alr_Flt_Msk As VarULong
        Public Alr_Contact As VarULong
        Public Alr_Delay_ON As VarULong
        Public Alr_Delay_OFF As VarULong
        Public Alr_Thr_Low As VarSLong
        Public Alr_Thr_Low_Hyst As VarSLong
        Public Alr_Thr_High As VarSLong
        Public Alr_Thr_High_Hyst As VarSLong

        Public Sub New()
            Configurator = New VarUshort(200, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            FltOnBus = New VarUshort(202, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            ' CStr(0) passes the string "0" as the second argument, where every other variable
            ' here receives the integer 0.
            Tag = New VarTag(700, CStr(0), ModbusServices.Cmd_enum.Read_Input_Registers, 0)

            In_Speed = New VarUshort(800, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            In_Min_Range = New VarSLong(900, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            In_Max_Range = New VarSLong(902, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            In_Down_Scale = New VarSLong(1418, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            In_Up_Scale = New VarSLong(1420, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Output_Down_Scale = New VarSLong(1400, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Output_Up_Scale = New VarSLong(1402, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Output_Under_Range = New VarSLong(1404, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Output_Over_Range = New VarSLong(1406, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Output_Fault = New VarSLong(1408, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Output_Flt_Mask = New VarSLong(1410, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)

            Output_Source_Switch = New VarUshort(1500, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Output_DFactor = New VarULong(1416, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)

            Alr_Cfg = New VarULong(1800, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Alr_Ack = New VarULong(1802, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Alr_Lock = New VarULong(1804, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Alr_Flt_Cfg = New VarULong(1808, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Alr_Flt_Msk = New VarULong(1810, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Alr_Contact = New VarULong(1806, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Alr_Delay_ON = New VarULong(1812, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Alr_Delay_OFF = New VarULong(1814, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Alr_Thr_Low = New VarSLong(1816, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Alr_Thr_Low_Hyst = New VarSLong(1818, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Alr_Thr_High = New VarSLong(1820, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Alr_Thr_High_Hyst = New VarSLong(1822, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
        End Sub

        ''' <summary>
        ''' Order follows the field list, not the numeric first arguments: Alr_Contact (1806) is
        ''' read after Alr_Flt_Msk (1810). If Alr_Thr_Low, the 25th read, fails, the 24 before it
        ''' have already been read and the last 3 are never attempted.
        ''' </summary>
        Public Function Read() As Boolean
            If Not Configurator.Read(Global_variables.addrSlave) Then Return False

            If Not FltOnBus.Read(Global_variables.addrSlave) Then Return False

            If Not Tag.Read(Global_variables.addrSlave) Then Return False

            If Not In_Speed.Read(Global_variables.addrSlave) Then Return False

            If Not In_Min_Range.Read(Global_variables.addrSlave) Then Return False

            If Not In_Max_Range.Read(Global_variables.addrSlave) Then Return False

            If Not In_Down_Scale.Read(Global_variables.addrSlave) Then Return False

            If Not In_Up_Scale.Read(Global_variables.addrSlave) Then Return False

            If Not Output_Down_Scale.Read(Global_variables.addrSlave) Then Return False

            If Not Output_Up_Scale.Read(Global_variables.addrSlave) Then Return False

            If Not Output_Under_Range.Read(Global_variables.addrSlave) Then Return False

            If Not Output_Over_Range.Read(Global_variables.addrSlave) Then Return False

            If Not Output_Fault.Read(Global_variables.addrSlave) Then Return False

            If Not Output_Flt_Mask.Read(Global_variables.addrSlave) Then Return False

            If Not Output_Source_Switch.Read(Global_variables.addrSlave) Then Return False

            If Not Output_DFactor.Read(Global_variables.addrSlave) Then Return False

            If Not Alr_Cfg.Read(Global_variables.addrSlave) Then Return False

            If Not Alr_Ack.Read(Global_variables.addrSlave) Then Return False

            If Not Alr_Lock.Read(Global_variables.addrSlave) Then Return False

            If Not Alr_Flt_Cfg.Read(Global_variables.addrSlave) Then Return False

            If Not Alr_Flt_Msk.Read(Global_variables.addrSlave) Then Return False

            If Not Alr_Contact.Read(Global_variables.addrSlave) Then Return False

            If Not Alr_Delay_ON.Read(Global_variables.addrSlave) Then Return False

            If Not Alr_Delay_OFF.Read(Global_variables.addrSlave) Then Return False

            If Not Alr_Thr_Low.Read(Global_variables.addrSlave) Then Return False

            If Not Alr_Thr_Low_Hyst.Read(Global_variables.addrSlave) Then Return False

            If Not Alr_Thr_High.Read(Global_variables.addrSlave) Then Return False

            If Not Alr_Thr_High_Hyst.Read(Global_variables.addrSlave) Then Return False

            Return True
        End Function
        ''' <summary>
        ''' Sends all 28 variables, including Configurator and FltOnBus, in Read's order. A failure
        ''' midway leaves the device partly updated: if In_Max_Range, the sixth write, fails, the
        ''' five before it are already sent and the remaining 22 are skipped.
        ''' </summary>
        Public Function Write() As Boolean
            If Not Configurator.Write(Global_variables.addrSlave) Then Return False

            If Not FltOnBus.Write(Global_variables.addrSlave) Then Return False

            If Not Tag.Write(Global_variables.addrSlave) Then Return False

            If Not In_Speed.Write(Global_variables.addrSlave) Then Return False

            If Not In_Min_Range.Write(Global_variables.addrSlave) Then Return False

            If Not In_Max_Range.Write(Global_variables.addrSlave) Then Return False

            If Not In_Down_Scale.Write(Global_variables.addrSlave) Then Return False

            If Not In_Up_Scale.Write(Global_variables.addrSlave) Then Return False

            If Not Output_Down_Scale.Write(Global_variables.addrSlave) Then Return False

            If Not Output_Up_Scale.Write(Global_variables.addrSlave) Then Return False

            If Not Output_Under_Range.Write(Global_variables.addrSlave) Then Return False

            If Not Output_Over_Range.Write(Global_variables.addrSlave) Then Return False

            If Not Output_Fault.Write(Global_variables.addrSlave) Then Return False

            If Not Output_Flt_Mask.Write(Global_variables.addrSlave) Then Return False

            If Not Output_Source_Switch.Write(Global_variables.addrSlave) Then Return False

            If Not Output_DFactor.Write(Global_variables.addrSlave) Then Return False

            If Not Alr_Cfg.Write(Global_variables.addrSlave) Then Return False

            If Not Alr_Ack.Write(Global_variables.addrSlave) Then Return False

            If Not Alr_Lock.Write(Global_variables.addrSlave) Then Return False

            If Not Alr_Flt_Cfg.Write(Global_variables.addrSlave) Then Return False

            If Not Alr_Flt_Msk.Write(Global_variables.addrSlave) Then Return False

            If Not Alr_Contact.Write(Global_variables.addrSlave) Then Return False

            If Not Alr_Delay_ON.Write(Global_variables.addrSlave) Then Return False

            If Not Alr_Delay_OFF.Write(Global_variables.addrSlave) Then Return False

            If Not Alr_Thr_Low.Write(Global_variables.addrSlave) Then Return False

            If Not Alr_Thr_Low_Hyst.Write(Global_variables.addrSlave) Then Return False

            If Not Alr_Thr_High.Write(Global_variables.addrSlave) Then Return False

            If Not Alr_Thr_High_Hyst.Write(Global_variables.addrSlave) Then Return False

            Return True
        End Function
    End Class

    ''' <summary>
    ''' Calibration points, each a measured/expected pair. The input pairs sit at 1000 through 1006,
    ''' the output pairs at 1600 through 1606, and the low and high full-scale pairs of output 1 at
    ''' 1608 through 1614. Read covers all 12, while writing is split into input and output halves.
    ''' </summary>
    Class CalibData
        Friend In_First_Meas As VarSLong
        Friend In_First_Exp As VarSLong
        Friend In_Second_Meas As VarSLong
        Friend In_Second_Exp As VarSLong
        Friend Out_First_Meas As VarSLong
        Friend Out_First_Exp As VarSLong
        Friend Out_Second_Meas As VarSLong
        Friend Out_Second_Exp As VarSLong
        Friend Out_Calib_Measured_FS_Low_1 As VarSLong
        Friend Out_Calib_Expected_FS_Low_1 As VarSLong
        Friend Out_Calib_Measured_FS_High_1 As VarSLong
        Friend Out_Calib_Expected_FS_High_1 As VarSLong



        Public Sub New()
            In_First_Meas = New VarSLong(1000, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            In_First_Exp = New VarSLong(1002, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            In_Second_Meas = New VarSLong(1004, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            In_Second_Exp = New VarSLong(1006, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Out_First_Meas = New VarSLong(1600, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Out_First_Exp = New VarSLong(1602, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Out_Second_Meas = New VarSLong(1604, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Out_Second_Exp = New VarSLong(1606, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Out_Calib_Measured_FS_Low_1 = New VarSLong(1608, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Out_Calib_Expected_FS_Low_1 = New VarSLong(1610, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Out_Calib_Measured_FS_High_1 = New VarSLong(1612, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Out_Calib_Expected_FS_High_1 = New VarSLong(1614, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
        End Sub
        Public Function Read() As Boolean
            ' Reads the input pairs first and then the output pairs. A failure on any input
            ' variable skips every output variable.
            If Not In_First_Meas.Read(Global_variables.addrSlave) Then Return False

            If Not In_First_Exp.Read(Global_variables.addrSlave) Then Return False

            If Not In_Second_Meas.Read(Global_variables.addrSlave) Then Return False

            If Not In_Second_Exp.Read(Global_variables.addrSlave) Then Return False

            If Not Out_First_Meas.Read(Global_variables.addrSlave) Then Return False

            If Not Out_First_Exp.Read(Global_variables.addrSlave) Then Return False

            If Not Out_Second_Meas.Read(Global_variables.addrSlave) Then Return False

            If Not Out_Second_Exp.Read(Global_variables.addrSlave) Then Return False

            If Not Out_Calib_Measured_FS_Low_1.Read(Global_variables.addrSlave) Then Return False

            If Not Out_Calib_Expected_FS_Low_1.Read(Global_variables.addrSlave) Then Return False

            If Not Out_Calib_Measured_FS_High_1.Read(Global_variables.addrSlave) Then Return False

            If Not Out_Calib_Expected_FS_High_1.Read(Global_variables.addrSlave) Then Return False

            Return True
        End Function
        ''' <summary>
        ''' Writes only the four input variables, leaving every output calibration variable
        ''' untouched even on success.
        ''' </summary>
        Public Function WriteIN() As Boolean
            If Not In_First_Meas.Write(Global_variables.addrSlave) Then Return False

            If Not In_First_Exp.Write(Global_variables.addrSlave) Then Return False

            If Not In_Second_Meas.Write(Global_variables.addrSlave) Then Return False

            If Not In_Second_Exp.Write(Global_variables.addrSlave) Then Return False

            Return True
        End Function
        ''' <summary>
        ''' Both sets, input first (D5263S Rev1 writes its calibration in one call).
        ''' </summary>
        Public Function Write() As Boolean
            ' AndAlso short-circuits, so when any input write fails WriteOut is never called and
            ' no output calibration is sent. True means all 12 variables were written.
            Return WriteIN() AndAlso WriteOut()
        End Function
        ''' <summary>
        ''' Writes the eight output variables, including both full-scale pairs, independently of
        ''' WriteIN, so output calibration can be resent without rewriting the input points.
        ''' </summary>
        Public Function WriteOut() As Boolean
            If Not Out_First_Meas.Write(Global_variables.addrSlave) Then Return False

            If Not Out_First_Exp.Write(Global_variables.addrSlave) Then Return False

            If Not Out_Second_Meas.Write(Global_variables.addrSlave) Then Return False

            If Not Out_Second_Exp.Write(Global_variables.addrSlave) Then Return False

            If Not Out_Calib_Measured_FS_Low_1.Write(Global_variables.addrSlave) Then Return False

            If Not Out_Calib_Expected_FS_Low_1.Write(Global_variables.addrSlave) Then Return False

            If Not Out_Calib_Measured_FS_High_1.Write(Global_variables.addrSlave) Then Return False

            If Not Out_Calib_Expected_FS_High_1.Write(Global_variables.addrSlave) Then Return False

            Return True
        End Function
    End Class

    ''' <summary>
    ''' Diagnostics: a cumulative fault word, Modbus and USB success and error counters, a debug
    ''' switch, and force switches, values and virtual values for input, output and alarm.
    ''' Out_Frc_Switch is also cleared and written by ModuleStore.Write.
    ''' </summary>
    Class DebugData
        Friend CumulativeFault As VarULong
        Friend ModBus_Error_Count As VarULong
        Friend ModBus_Ok_Count As VarULong
        Friend USB_Error_Count As VarULong
        Friend USB_Ok_Count As VarULong
        Friend Dbg_Switch As VarULong
        Friend In_Frc_Switch As VarUshort
        Friend In_Frc_Value As VarSLong
        Friend Out_Frc_Switch As VarULong
        Friend Out_Frc_Value As VarSLong
        Friend Out_Virtual_Value As VarSLong
        Friend Alr_Frc_Switch As VarSLong
        Friend Alr_Frc_State As VarSLong
        Friend Alr_Virtual_State As VarSLong


        Public Sub New()
            CumulativeFault = New VarULong(404, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            ModBus_Error_Count = New VarULong(500, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            ModBus_Ok_Count = New VarULong(502, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            USB_Error_Count = New VarULong(600, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            USB_Ok_Count = New VarULong(602, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)


            Dbg_Switch = New VarULong(406, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)

            In_Frc_Switch = New VarUshort(1200, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            In_Frc_Value = New VarSLong(1300, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)

            Out_Frc_Switch = New VarULong(1412, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Out_Frc_Value = New VarSLong(1414, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)


            Out_Virtual_Value = New VarSLong(1702, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Alr_Frc_Switch = New VarSLong(1902, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Alr_Frc_State = New VarSLong(1904, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Alr_Virtual_State = New VarSLong(1906, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
        End Sub
        ''' <summary>
        ''' Reads all 14 variables, counters included, stopping at the first failure.
        ''' </summary>
        Public Function Read() As Boolean
            If Not CumulativeFault.Read(Global_variables.addrSlave) Then Return False

            If Not ModBus_Error_Count.Read(Global_variables.addrSlave) Then Return False

            If Not ModBus_Ok_Count.Read(Global_variables.addrSlave) Then Return False

            If Not USB_Error_Count.Read(Global_variables.addrSlave) Then Return False

            If Not USB_Ok_Count.Read(Global_variables.addrSlave) Then Return False

            If Not Dbg_Switch.Read(Global_variables.addrSlave) Then Return False

            If Not In_Frc_Switch.Read(Global_variables.addrSlave) Then Return False

            If Not In_Frc_Value.Read(Global_variables.addrSlave) Then Return False

            If Not Out_Frc_Switch.Read(Global_variables.addrSlave) Then Return False

            If Not Out_Frc_Value.Read(Global_variables.addrSlave) Then Return False

            If Not Out_Virtual_Value.Read(Global_variables.addrSlave) Then Return False

            If Not Alr_Frc_Switch.Read(Global_variables.addrSlave) Then Return False

            If Not Alr_Frc_State.Read(Global_variables.addrSlave) Then Return False

            If Not Alr_Virtual_State.Read(Global_variables.addrSlave) Then Return False

            Return True
        End Function
        ''' <summary>
        ''' Writes 10 of the 14 variables. The four Modbus and USB counters are only ever read by
        ''' this class, but CumulativeFault is written, and first, so a failure on it means no
        ''' switch or force value is sent.
        ''' </summary>
        Public Function Write() As Boolean
            If Not CumulativeFault.Write(Global_variables.addrSlave) Then Return False

            If Not Dbg_Switch.Write(Global_variables.addrSlave) Then Return False

            If Not In_Frc_Switch.Write(Global_variables.addrSlave) Then Return False

            If Not In_Frc_Value.Write(Global_variables.addrSlave) Then Return False

            If Not Out_Frc_Switch.Write(Global_variables.addrSlave) Then Return False

            If Not Out_Frc_Value.Write(Global_variables.addrSlave) Then Return False

            If Not Out_Virtual_Value.Write(Global_variables.addrSlave) Then Return False

            If Not Alr_Frc_Switch.Write(Global_variables.addrSlave) Then Return False

            If Not Alr_Frc_State.Write(Global_variables.addrSlave) Then Return False

            If Not Alr_Virtual_State.Write(Global_variables.addrSlave) Then Return False

            Return True
        End Function
    End Class

    ''' <summary>
    ''' Live input readings at 1100 and 1102. Read fetches both in turn, so Input_User_Value is not
    ''' read if Input_Value fails.
    ''' </summary>
    Class InputData
        Friend Input_Value As VarSLong
        Friend Input_User_Value As VarSLong
        Public Sub New()
            Input_Value = New VarSLong(1100, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
            Input_User_Value = New VarSLong(1102, 0, ModbusServices.Cmd_enum.Read_Input_Registers, 0)
        End Sub
        Public Function Read() As Boolean
            If Not Input_Value.Read(Global_variables.addrSlave) Then Return False

            If Not Input_User_Value.Read(Global_variables.addrSlave) Then Return False

            Return True
        End Function
        ''' <summary>
        ''' Returns True without any bus traffic, so a caller that writes every group never gets a
        ''' failure from this one.
        ''' </summary>
        Public Function Write() As Boolean
            Return True
        End Function
    End Class
End Class

''' <summary>
''' Table of named value ranges plus the selected input range and output type. Fields stays Nothing
''' until Field_initialization runs, and setField and getField both depend on it.
''' </summary>
Public Class Parameters
    Public Structure ParameterStruct
        Public Field As String
        Public MinValue As Long
        Public MaxValue As Long
        ''' <summary>
        ''' The name given here is the key that Field_Updating and Field_Searching match exactly
        ''' against.
        ''' </summary>
        Public Sub New(ByVal n As String, ByVal Min As Long, ByVal Max As Long)
            Me.Field = n
            Me.MinValue = Min
            Me.MaxValue = Max
        End Sub
    End Structure
    Public Enum InputRange
        Bipolar
        Unpiolar
    End Enum
    Public Enum OutputType
        Sink
        Source
    End Enum

    Public Fields() As ParameterStruct
    Public InRange As InputRange
    Public OutType As OutputType

    ''' <summary>
    ''' Both arrays hold six labels at matching positions: indexes 0 to 2 are Sink and 3 to 5 are
    ''' Source, so an index chosen in one list means the same output type in the other.
    ''' </summary>
    Public Unipolar_Output_Parameters As String() = {"4-20 mA Sink", "0-20 mA Sink", "Custom  Sink", "4-20 mA Source", "0-20 mA Source", "Custom  Source"}
    Public Bipolar_Output_Parameters As String() = {"12-20 mA Sink", "10-20 mA Sink", "Custom  Sink", "12-20 mA Source", "10-20 mA Source", "Custom  Source"}

    ''' <summary>
    ''' Scans the table from the start and updates only the first entry whose name matches, so a
    ''' duplicate name further down is never changed. It returns False and leaves the table
    ''' unchanged when no name matches. Fields must be set first, or Fields.Count throws on Nothing.
    ''' </summary>
    Private Function Field_Updating(ByVal UpdateField As ParameterStruct) As Boolean
        Dim a As UShort
        For a = 0 To Fields.Count - 1
            If Fields(a).Field = UpdateField.Field Then
                Fields(a).MinValue = UpdateField.MinValue
                Fields(a).MaxValue = UpdateField.MaxValue
                Return True
            End If
        Next a
        Return False
    End Function
    ''' <summary>
    ''' Returns a copy, since ParameterStruct is a structure, so changing the result does not change
    ''' the table. For "DelayOn" it gives 0 to 1000. For an unknown name it gives a default struct
    ''' with Field Nothing and both limits 0, which callers can detect through the Nothing name.
    ''' </summary>
    Private Function Field_Searching(ByVal Name As String) As ParameterStruct
        For Each field As ParameterStruct In Fields
            If field.Field = Name Then
                Return field
            End If
        Next field
        Return New ParameterStruct()
    End Function
    ''' <summary>
    ''' Writes the limits of the entry named in value and drops Field_Updating's Boolean. For
    ''' example, New ParameterStruct("DelayOn", 0, 500) narrows DelayOn to 0 to 500, while an
    ''' unknown name is silently ignored.
    ''' </summary>
    Friend WriteOnly Property setField() As ParameterStruct
        Set(value As ParameterStruct)

            Me.Field_Updating(value)
        End Set
    End Property
    ''' <summary>
    ''' FieldName has no declared type, so under Option Strict Off it arrives as Object and is
    ''' converted to String when passed to Field_Searching.
    ''' </summary>
    Friend ReadOnly Property getField(ByVal FieldName) As ParameterStruct
        Get
            Dim a As ParameterStruct = Field_Searching(FieldName)
            Return a
        End Get
    End Property


    ''' <summary>
    ''' Plain setter for OutType; no validation is done, and getOutputType returns the stored value
    ''' unchanged.
    ''' </summary>
    Friend WriteOnly Property setOutputType() As OutputType

        Set(ByVal value As OutputType)
            OutType = value
        End Set

    End Property
    Friend ReadOnly Property getOutputType() As OutputType
        Get
            Return OutType
        End Get
    End Property
    ''' <summary>
    ''' Rebuilds the table of eight entries with fixed limits, for example DownScale, UpScale,
    ''' UnderRange and OverRange at 0 to 24000 and UserDivision at -100000 to 100000. Calling it
    ''' again discards any limits changed through setField.
    ''' </summary>
    Friend Sub Field_initialization()
        Fields = Nothing
        Fields = { _
                New ParameterStruct("MaxDivision", 0, 100000), _
                New ParameterStruct("UserDivision", -100000, 100000), _
                New ParameterStruct("DelayOff", 0, 1000), _
                New ParameterStruct("DelayOn", 0, 1000), _
                New ParameterStruct("DownScale", 0, 24000), _
                New ParameterStruct("UpScale", 0, 24000), _
                New ParameterStruct("UnderRange", 0, 24000), _
                New ParameterStruct("OverRange", 0, 24000) _
                 }
    End Sub
End Class
