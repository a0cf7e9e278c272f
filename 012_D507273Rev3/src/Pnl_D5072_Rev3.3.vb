' Loads, saves and transfers the configuration of a two-channel module held in the shared D5072
' register map. The binary file reader and writer visit the same ConfigInfo fields in the same
' fixed order, so the two must stay in step. Module writes gather screen values, check that any
' custom-sensor channel matches the family chosen on Pnl_Custom, then write over serial and store
' to EEPROM. Module reads chain the Modbus, configuration and calibration reads. The Load_Module
' routines set D5000ModelIndex, which decides which channels CustomSensor checks, and they also
' reset the shared ModuleFileName, ReadModule and Star flags.
Imports System.Math
Imports CommonDll
Imports System.IO.Ports.SerialPort
Imports System.IO
Imports System.Object
Imports System
Imports System.Resources
Imports System.Globalization.CultureInfo

Partial Public Class Pnl_D5072_Rev3
    Inherits System.Windows.Forms.UserControl

    'Requerido por el Diseñador de Windows Forms

    Public WithEvents Pnl_Custom As D5072_73_Rev3.Pnl_Custom

    ''' <summary>
    ''' Reads every ConfigInfo field from the stream, in exactly the order WriteToFile writes them.
    ''' A field added to one method must go in the same position in the other, or every later field
    ''' shifts. Any exception returns False, and this method does not restore fields that were
    ''' already read.
    ''' </summary>
    Public Function ReadFromFile(ByVal br As BinaryReader) As Boolean

        Try

            With D5072.ConfigInfo
                .Configurator.ReadFromFile(br)
                .Ch1Tag.ReadFromFile(br)
                .Ch2Tag.ReadFromFile(br)
                .InToAlr1.ReadFromFile(br)
                .InToAlr2.ReadFromFile(br)
                .InToAO1.ReadFromFile(br)
                .InTOAO2.ReadFromFile(br)
                .IntSpeed.ReadFromFile(br)
                .Ch1_SensFamily.ReadFromFile(br)
                .Ch1_SensCfg.ReadFromFile(br)
                .Ch1_SensType.ReadFromFile(br)
                .Ch1_BrnoutDisable.ReadFromFile(br)
                .Ch1_CjnComp.ReadFromFile(br)
                .Ch1_DampFactor.ReadFromFile(br)
                .Ch2_SensFamily.ReadFromFile(br)
                .Ch2_SensCfg.ReadFromFile(br)
                .Ch2_SensType.ReadFromFile(br)
                .Ch2_BrnoutDisable.ReadFromFile(br)
                .Ch2_CjnComp.ReadFromFile(br)
                .Ch2_DampFactor.ReadFromFile(br)
                .Ch1_CjnFixVal.ReadFromFile(br)
                .Ch1_Sens2W_CORR.ReadFromFile(br)
                .Ch1_RTD_Mult.ReadFromFile(br)
                .Ch2_CjnFixVal.ReadFromFile(br)
                .Ch2_Sens2W_CORR.ReadFromFile(br)
                .Ch2_RTD_Mult.ReadFromFile(br)
                .Out1_DownScale.ReadFromFile(br)
                .Out1_UpScale.ReadFromFile(br)
                .Out1_URange.ReadFromFile(br)
                .Out1_ORange.ReadFromFile(br)
                .Out1_FaultValue.ReadFromFile(br)
                .Out1_FltMask.ReadFromFile(br)
                .Out1_FrcCmd.ReadFromFile(br)
                .Out1_FrcVal.ReadFromFile(br)
                .In1_DownScale.ReadFromFile(br)
                .In1_UpScale.ReadFromFile(br)
                .Out2_DownScale.ReadFromFile(br)
                .Out2_UpScale.ReadFromFile(br)
                .Out2_URange.ReadFromFile(br)
                .Out2_ORange.ReadFromFile(br)
                .Out2_FaultValue.ReadFromFile(br)
                .Out2_FltMask.ReadFromFile(br)
                .Out2_FrcCmd.ReadFromFile(br)
                .Out2_FrcVal.ReadFromFile(br)
                .In2_DownScale.ReadFromFile(br)
                .In2_UpScale.ReadFromFile(br)
                .AlrmCfg_1.ReadFromFile(br)
                .AlrmAckCfg_1.ReadFromFile(br)
                .AlrmLockCfg_1.ReadFromFile(br)
                .AlrmContact_1.ReadFromFile(br)
                .AlrmFltCfg_1.ReadFromFile(br)
                .AlrmFltMask_1.ReadFromFile(br)
                .AlrmDelayOn_1.ReadFromFile(br)
                .AlrmDelayOff_1.ReadFromFile(br)
                .AlrmThrLow_1.ReadFromFile(br)
                .AlrmThrLowHyst_1.ReadFromFile(br)
                .AlrmThrHigh_1.ReadFromFile(br)
                .AlrmThrHighHyst_1.ReadFromFile(br)
                .AlrmCfg_2.ReadFromFile(br)
                .AlrmAckCfg_2.ReadFromFile(br)
                .AlrmLockCfg_2.ReadFromFile(br)
                .AlrmContact_2.ReadFromFile(br)
                .AlrmFltCfg_2.ReadFromFile(br)
                .AlrmFltMask_2.ReadFromFile(br)
                .AlrmDelayOn_2.ReadFromFile(br)
                .AlrmDelayOff_2.ReadFromFile(br)
                .AlrmThrLow_2.ReadFromFile(br)
                .AlrmThrLowHyst_2.ReadFromFile(br)
                .AlrmThrHigh_2.ReadFromFile(br)
                .AlrmThrHighHyst_2.ReadFromFile(br)
                .Out1_SinkSource.ReadFromFile(br)
                .Out2_SinkSource.ReadFromFile(br)
                .Out1_Damp.ReadFromFile(br)
                .Out2_Damp.ReadFromFile(br)
                .Ch1_CjExtType.ReadFromFile(br)
                .Ch2_CjExtType.ReadFromFile(br)
                .SensCVD_A.ReadFromFile(br)
                .SensCVD_B.ReadFromFile(br)
                .SensCVD_C.ReadFromFile(br)
                .SensCVD_R0.ReadFromFile(br)
                .SensCVD_TMIN.ReadFromFile(br)
                .SensCVD_TMAX.ReadFromFile(br)
                .SensCVD_MINSPAN.ReadFromFile(br)
                .Custom_Family.ReadFromFile(br)
                .Custom_Tmin.ReadFromFile(br)
                .Custom_Tmax.ReadFromFile(br)
                .Custom_TStep.ReadFromFile(br)
                .Custom_MinSpan.ReadFromFile(br)
                ' The custom table is an optional trailing block. For example, a file that ends
                ' right after Custom_MinSpan leaves Position equal to Length, so the read is
                ' skipped and Custom_Values keeps its current content instead of throwing at end
                ' of stream.
                If br.BaseStream.Position < br.BaseStream.Length Then
                    .Custom_Values.ReadFromFile(br)
                End If
            End With

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Refuses to write anything when CustomSensor reports a family mismatch: it shows the warning
    ''' and returns False before the first byte. Otherwise it writes the fields in the order
    ''' ReadFromFile expects.
    ''' </summary>
    Public Function WriteToFile(ByVal bw As BinaryWriter) As Boolean

        If (CustomSensor() = False) Then
            MsgBox("Warning. Mismatch between custom sensor table and sensor family selected." & vbNewLine & "Please verify before proceed.", vbCritical, "Custom sensor")
            Return False
        End If

        Try

            With D5072.ConfigInfo
                .Configurator.WriteToFile(bw)
                .Ch1Tag.WriteToFile(bw)
                .Ch2Tag.WriteToFile(bw)
                .InToAlr1.WriteToFile(bw)
                .InToAlr2.WriteToFile(bw)
                .InToAO1.WriteToFile(bw)
                .InTOAO2.WriteToFile(bw)
                .IntSpeed.WriteToFile(bw)
                .Ch1_SensFamily.WriteToFile(bw)
                .Ch1_SensCfg.WriteToFile(bw)
                .Ch1_SensType.WriteToFile(bw)
                .Ch1_BrnoutDisable.WriteToFile(bw)
                .Ch1_CjnComp.WriteToFile(bw)
                .Ch1_DampFactor.WriteToFile(bw)
                .Ch2_SensFamily.WriteToFile(bw)
                .Ch2_SensCfg.WriteToFile(bw)
                .Ch2_SensType.WriteToFile(bw)
                .Ch2_BrnoutDisable.WriteToFile(bw)
                .Ch2_CjnComp.WriteToFile(bw)
                .Ch2_DampFactor.WriteToFile(bw)
                .Ch1_CjnFixVal.WriteToFile(bw)
                .Ch1_Sens2W_CORR.WriteToFile(bw)
                .Ch1_RTD_Mult.WriteToFile(bw)
                .Ch2_CjnFixVal.WriteToFile(bw)
                .Ch2_Sens2W_CORR.WriteToFile(bw)
                .Ch2_RTD_Mult.WriteToFile(bw)
                .Out1_DownScale.WriteToFile(bw)
                .Out1_UpScale.WriteToFile(bw)
                .Out1_URange.WriteToFile(bw)
                .Out1_ORange.WriteToFile(bw)
                .Out1_FaultValue.WriteToFile(bw)
                .Out1_FltMask.WriteToFile(bw)
                .Out1_FrcCmd.WriteToFile(bw)
                .Out1_FrcVal.WriteToFile(bw)
                .In1_DownScale.WriteToFile(bw)
                .In1_UpScale.WriteToFile(bw)
                .Out2_DownScale.WriteToFile(bw)
                .Out2_UpScale.WriteToFile(bw)
                .Out2_URange.WriteToFile(bw)
                .Out2_ORange.WriteToFile(bw)
                .Out2_FaultValue.WriteToFile(bw)
                .Out2_FltMask.WriteToFile(bw)
                .Out2_FrcCmd.WriteToFile(bw)
                .Out2_FrcVal.WriteToFile(bw)
                .In2_DownScale.WriteToFile(bw)
                .In2_UpScale.WriteToFile(bw)
                .AlrmCfg_1.WriteToFile(bw)
                .AlrmAckCfg_1.WriteToFile(bw)
                .AlrmLockCfg_1.WriteToFile(bw)
                .AlrmContact_1.WriteToFile(bw)
                .AlrmFltCfg_1.WriteToFile(bw)
                .AlrmFltMask_1.WriteToFile(bw)
                .AlrmDelayOn_1.WriteToFile(bw)
                .AlrmDelayOff_1.WriteToFile(bw)
                .AlrmThrLow_1.WriteToFile(bw)
                .AlrmThrLowHyst_1.WriteToFile(bw)
                .AlrmThrHigh_1.WriteToFile(bw)
                .AlrmThrHighHyst_1.WriteToFile(bw)
                .AlrmCfg_2.WriteToFile(bw)
                .AlrmAckCfg_2.WriteToFile(bw)
                .AlrmLockCfg_2.WriteToFile(bw)
                .AlrmContact_2.WriteToFile(bw)
                .AlrmFltCfg_2.WriteToFile(bw)
                .AlrmFltMask_2.WriteToFile(bw)
                .AlrmDelayOn_2.WriteToFile(bw)
                .AlrmDelayOff_2.WriteToFile(bw)
                .AlrmThrLow_2.WriteToFile(bw)
                .AlrmThrLowHyst_2.WriteToFile(bw)
                .AlrmThrHigh_2.WriteToFile(bw)
                .AlrmThrHighHyst_2.WriteToFile(bw)
                .Out1_SinkSource.WriteToFile(bw)
                .Out2_SinkSource.WriteToFile(bw)
                .Out1_Damp.WriteToFile(bw)
                .Out2_Damp.WriteToFile(bw)
                .Ch1_CjExtType.WriteToFile(bw)
                .Ch2_CjExtType.WriteToFile(bw)
                .SensCVD_A.WriteToFile(bw)
                .SensCVD_B.WriteToFile(bw)
                .SensCVD_C.WriteToFile(bw)
                .SensCVD_R0.WriteToFile(bw)
                .SensCVD_TMIN.WriteToFile(bw)
                .SensCVD_TMAX.WriteToFile(bw)
                .SensCVD_MINSPAN.WriteToFile(bw)
                .Custom_Family.WriteToFile(bw)
                .Custom_Tmin.WriteToFile(bw)
                .Custom_Tmax.WriteToFile(bw)
                .Custom_TStep.WriteToFile(bw)
                .Custom_MinSpan.WriteToFile(bw)
                ' The table is written only when it holds a value. The reader's end-of-stream test
                ' is what still lets a file without the table be read back.
                If Not IsNothing(.Custom_Values.value) Then
                    .Custom_Values.WriteToFile(bw)
                End If
                ' Closing a BinaryWriter also closes its underlying stream, so the caller cannot
                ' append to that stream after a successful write.
                bw.Close()
            End With
        Catch ex As Exception
            Return False
        End Try

        ' Shown only after every field has been written and the writer closed. The exception path
        ' returns False silently.
        MsgBox("File created successful", vbInformation, "Contoso Instruments " & BarrierModel)

        Return True

    End Function

    ''' <summary>
    ''' Clears Star and ModuleFileName and refreshes the title before any check. Even a rejected or
    ''' failed write therefore leaves the module shown as not tied to a file.
    ''' </summary>
    Public Function WriteToModule() As Boolean

        Star = False
        ModuleFileName = ""
        MainForm.UpdateTitle()

        ' VarsFromScreen runs before the sensor check and the serial write, so both act on
        ' whatever values it has gathered from the panels.
        VarsFromScreen()

        If (CustomSensor() = False) Then
            MsgBox("Mismatch between custom sensor table and sensor type selected." & vbNewLine &
                    "Please verify before proceed.", vbCritical, "Custom sensor")
            Return (False)
        End If

        ' Any failure in the register write or in the EEPROM store that follows it produces this
        ' same generic message.
        If Not ConfigWriteToSerial() Then
            ASCII.MsgError("Communication Error")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns False only when a checked channel has sensor type 16 or 23 and its family differs
    ''' from the one selected on Pnl_Custom. For example, with index 3 and Input1 type 16, a
    ''' different Input1 family fails the check. Input1 type 5 passes whatever the families are.
    ''' </summary>
    Private Function CustomSensor() As Boolean

        ' Index 3 is set by Load_ModuleD5072S and 5 by Load_ModuleD5273S; both check channel 1 only.
        ' Index 4 is set by Load_ModuleD5072D and checks both channels. Any other index always passes.
        Select Case D5000ModelIndex
            Case 3, 5
                If Pnl_Input1._SensorType = 16 Or Pnl_Input1._SensorType = 23 Then
                    If Not (Pnl_Custom._SensorFamily = Pnl_Input1._SensorFamily) Then Return (False)
                End If
            Case 4
                If Pnl_Input1._SensorType = 16 Or Pnl_Input1._SensorType = 23 Then
                    If Not (Pnl_Custom._SensorFamily = Pnl_Input1._SensorFamily) Then Return (False)
                End If
                ' For index 4, Input2 is checked only after Input1 has passed, so the first
                ' mismatching channel decides the result.
                If Pnl_Input2._SensorType = 16 Or Pnl_Input2._SensorType = 23 Then
                    If Not (Pnl_Custom._SensorFamily = Pnl_Input2._SensorFamily) Then Return (False)
                End If
        End Select

        Return (True)

    End Function

    ''' <summary>
    ''' ReadModule is set to True only after a successful read. On failure it keeps its previous
    ''' value, while Star and ModuleFileName have already been cleared.
    ''' </summary>
    Public Function ReadFromModule() As Boolean

        Star = False
        ModuleFileName = ""
        MainForm.UpdateTitle()

        If Not ConfigReadFromSerial() Then
            ASCII.MsgError("Communication Error")
            Return False
        End If

        ReadModule = True
        Return True
    End Function

    ''' <summary>
    ''' Unlike the three model-specific loaders, this one leaves D5000ModelIndex unchanged, so
    ''' CustomSensor keeps checking the channels of the previously selected model.
    ''' </summary>
    Public Sub Load_Module()

        ModuleFileName = ""
        ReadModule = True
        Star = True

    End Sub

    ''' <summary>
    ''' Index 4 is the only value that makes CustomSensor check both input channels. Star ends True
    ''' here, as in the other loaders.
    ''' </summary>
    Public Sub Load_ModuleD5072D()

        D5000ModelIndex = 4
        ModuleFileName = ""
        Star = False
        ReadModule = True
        ClickCloseBtn = False
        Star = True
    End Sub

    Public Sub Load_ModuleD5072S()

        D5000ModelIndex = 3
        ModuleFileName = ""
        ReadModule = True
        ClickCloseBtn = False
        Star = True

    End Sub

    Public Sub Load_ModuleD5273S()

        D5000ModelIndex = 5
        ModuleFileName = ""
        ReadModule = True
        ClickCloseBtn = False
        Star = True

    End Sub

    ''' <summary>
    ''' The register map back to its initial values, before Load Factory Settings reads the default
    ''' file over it.
    ''' </summary>
    Public Sub VariablesInitialization()
        ' Replacing the whole object also resets ConfigInfo, CalibInfo and EepromStore, since
        ' every serial method reaches them through D5072.
        D5072 = New D5072Vars
    End Sub

    ''' <summary>
    ''' Runs five reads in a fixed order: Modbus info, Modbus config, configuration registers,
    ''' calibration registers, then ReadFromSerial. The first failure stops the chain and returns
    ''' False, so later blocks keep their old values.
    ''' </summary>
    Public Function ConfigReadFromSerial()
        If Not ModbusInfo2.ReadSerial() Then Return (False)
        If Not ModbusCfg.ReadSerial() Then Return False
        If Not D5072.ConfigInfo.Read() Then Return (False)
        If Not D5072.CalibInfo.Read() Then Return (False)
        If Not ReadFromSerial() Then Return (False)

        Return (True)
    End Function

    ''' <summary>
    ''' The EEPROM store is attempted only after the register write has succeeded, so a failed write
    ''' never triggers a store.
    ''' </summary>
    Public Function ConfigWriteToSerial()
        If Not WriteToSerial() Then Return (False)
        If Not D5072.EepromStore.Write() Then Return (False)
        Return (True)
    End Function

    ''' <summary>
    ''' Writes only the Modbus settings. ConfigWriteToSerial does not include this step, so Modbus
    ''' changes need this separate call.
    ''' </summary>
    Public Function ModBusWriteToSerial()
        If Not ModbusCfg.WriteSerial() Then Return (False)
        Return (True)
    End Function

    ''' <summary>
    ''' Passes on whatever ReadFromSerialCalibration reports, which in this class is always True.
    ''' The same holds for the calibration write and debug read wrappers below.
    ''' </summary>
    Public Function CalibReadFromSerial()
        If Not ReadFromSerialCalibration() Then Return (False)
        Return (True)
    End Function

    Public Function CalibWriteToSerial()
        If Not WriteToSerialCalibration() Then Return (False)
        Return (True)
    End Function

    Public Function DebugWriteToSerial()
        Return (True)
    End Function

    Public Function DebugReadFromSerial()
        If Not ReadFromSerialDebug() Then Return (False)
        Return (True)
    End Function

    Public Function ReadFromSerialCalibration() As Boolean
        Return (True)
    End Function
    Public Function WriteToSerialCalibration() As Boolean
        Return (True)
    End Function
    Public Function WriteToSerialDebug() As Boolean
        Return (True)
    End Function
    Public Function ReadFromSerialDebug() As Boolean
        Return (True)
    End Function
    ''' <summary>
    ''' This parameterless overload does no file I/O. It copies the register map to the panels with
    ''' VarsToScreen, refreshes the title and sets Star, so it belongs after the stream overload has
    ''' filled ConfigInfo.
    ''' </summary>
    Public Sub ReadFromFile()
        VarsToScreen()
        MainForm.UpdateTitle()
        Star = True
    End Sub

    ''' <summary>
    ''' Performs only the EEPROM store step that ConfigWriteToSerial runs after its register write.
    ''' Register values are not sent first.
    ''' </summary>
    Public Function ModuleEepromStore() As Boolean
        Return D5072.EepromStore.Write()
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base control is disposed even if disposing the designer
        ' components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
