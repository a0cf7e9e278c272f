Imports CommonDll

Partial Public Class Pnl_D5072_Rev3
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Builds the combined fault-on-bus mask from the fault panels that the current model uses and
    ''' stores it in FltOnBus. Each accumulator starts at 0 and gets at most one addition, so the +=
    ''' acts as a plain assignment. The zero checks only skip adding 0, so the result would be the
    ''' same without them.
    ''' </summary>
    Private Sub faultOnBus()
        Dim FaultOnBus_Out1 As UInt16 = 0
        Dim FaultOnBus_Out2 As UInt16 = 0
        Dim FaultOnBus_ALL As UInt16 = 0

        ' Models 3 and 5 read only Output1 and Alarm2, so Output2 bits never reach the result for
        ' them. Model 4 also reads Output2. Any other index leaves all three accumulators at 0, so
        ' FltOnBus becomes 0.
        Select Case CommonDll.General.D5000ModelIndex
            Case 3, 5 ' D5073

                If (Pnl_Output1.Pnl_Faults._FaultMask <> &H0) Then
                    FaultOnBus_Out1 += Pnl_Output1.Pnl_Faults._FaultMask
                End If

                If (Pnl_Alarm2.Pnl_Faults._FaultMask <> &H0) Then
                    FaultOnBus_ALL += Pnl_Alarm2.Pnl_Faults._FaultMask
                End If

            Case 4 'D5072

                If (Pnl_Output1.Pnl_Faults._FaultMask <> &H0) Then
                    FaultOnBus_Out1 += Pnl_Output1.Pnl_Faults._FaultMask
                End If

                If (Pnl_Output2.Pnl_Faults._FaultMask <> &H0) Then
                    FaultOnBus_Out2 += Pnl_Output2.Pnl_Faults._FaultMask
                End If

                If (Pnl_Alarm2.Pnl_Faults._FaultMask <> &H0) Then
                    FaultOnBus_ALL += Pnl_Alarm2.Pnl_Faults._FaultMask
                End If
        End Select
        ' Bitwise Or merges the masks, so a bit set in any panel's mask is set in the result. For
        ' example, with model 4, Out1 &H3, Out2 &H8 and Alarm2 &H1 give &HB. A bit shared by two
        ' panels appears once.
        GlobalVars.D5072.ConfigInfo.FltOnBus.value = FaultOnBus_Out1 Or FaultOnBus_Out2 Or FaultOnBus_ALL
    End Sub

    ''' <summary>
    ''' Copies the channel 1 side of the screen into ConfigInfo: input 1, integration speed, the
    ''' custom sensor table, the Callendar-Van Dusen coefficients, output 1 and alarm 2.
    ''' VarsToScreen_D5072S is its inverse, so a field added here normally needs a matching line
    ''' there.
    ''' </summary>
    Private Sub VarsFromScreen_D5072S()
        GlobalVars.D5072.ConfigInfo.Ch1_SensFamily.value = Pnl_Input1._SensorFamily
        GlobalVars.D5072.ConfigInfo.Ch1_SensCfg.value = Pnl_Input1.GetSensorConnection(Pnl_Input1._SensorConnection)
        ' The sensor type is taken from GlobalVars.Ch1Sens, not from the panel's _SensorType.
        ' GetSensorValue turns it into the register value. On load, GetSensorCbIndex goes the
        ' other way.
        GlobalVars.D5072.ConfigInfo.Ch1_SensType.value = Pnl_Input1.GetSensorValue(GlobalVars.Ch1Sens)
        GlobalVars.D5072.ConfigInfo.Ch1_CjnComp.value = Pnl_Input1.GetCJunctSourceCbIndex(Pnl_Input1._ColdJunctionSource)
        GlobalVars.D5072.ConfigInfo.Ch1Tag.value = Pnl_Input1._Tag
        GlobalVars.D5072.ConfigInfo.IntSpeed.value = Me.Pnl_IntegrationSpeed._IntegrationSpeed
        GlobalVars.D5072.ConfigInfo.Ch1_CjnFixVal.value = Pnl_Input1._ColdJunctionReference
        GlobalVars.D5072.ConfigInfo.Ch1_RTD_Mult.value = Pnl_Input1._Multiplier
        GlobalVars.D5072.ConfigInfo.Ch1_Sens2W_CORR.value = Pnl_Input1._Offset
        GlobalVars.D5072.ConfigInfo.Ch1_CjExtType.value = Pnl_Input1.GetSensorValue(GlobalVars.ExtCh1Sens)
        ' Input damping is always written as 0, whatever the screen shows.
        GlobalVars.D5072.ConfigInfo.Ch1_DampFactor.value = 0
        GlobalVars.D5072.ConfigInfo.Ch1_BrnoutDisable.value = Pnl_Input1._BurnoutType
        GlobalVars.D5072.ConfigInfo.Custom_Family.value = Me.Pnl_Custom._SensorFamily

        GlobalVars.D5072.ConfigInfo.Custom_Tmin.value = Me.Pnl_Custom._Tmin
        GlobalVars.D5072.ConfigInfo.Custom_Tmax.value = Me.Pnl_Custom._Tmax
        GlobalVars.D5072.ConfigInfo.Custom_TStep.value = Me.Pnl_Custom._TStep
        GlobalVars.D5072.ConfigInfo.Custom_Values.value = Me.Pnl_Custom._Tbl_Values

        GlobalVars.D5072.ConfigInfo.SensCVD_A.value = Me.Pnl_CallendarVanDusen._A_CVD
        GlobalVars.D5072.ConfigInfo.SensCVD_B.value = Me.Pnl_CallendarVanDusen._B_CVD
        GlobalVars.D5072.ConfigInfo.SensCVD_C.value = Me.Pnl_CallendarVanDusen._C_CVD
        GlobalVars.D5072.ConfigInfo.SensCVD_R0.value = Me.Pnl_CallendarVanDusen._R0
        ' The three CVD temperature fields are parsed with the argument pair 0,1. On load they are
        ' formatted with ToStringFormatNoSens using 1,0.
        GlobalVars.D5072.ConfigInfo.SensCVD_TMIN.value = FromStringFormatNoSens(Me.Pnl_CallendarVanDusen._TMin, 0, 1)
        GlobalVars.D5072.ConfigInfo.SensCVD_TMAX.value = FromStringFormatNoSens(Me.Pnl_CallendarVanDusen._TMax, 0, 1)
        GlobalVars.D5072.ConfigInfo.SensCVD_MINSPAN.value = FromStringFormatNoSens(Me.Pnl_CallendarVanDusen._MinSpan, 0, 1)

        ' The output scale, range and fault strings are parsed with the argument pair 1,0.
        ' VarsToScreen_D5072S formats the same registers with ToStringFormatNoSens and 1,0.
        GlobalVars.D5072.ConfigInfo.Out1_DownScale.value = FromStringFormatNoSens(Pnl_Output1._OutputDownScale, 1, 0)
        GlobalVars.D5072.ConfigInfo.Out1_UpScale.value = FromStringFormatNoSens(Pnl_Output1._OutputUpScale, 1, 0)
        GlobalVars.D5072.ConfigInfo.Out1_URange.value = FromStringFormatNoSens(Pnl_Output1._OutputUnderRange, 1, 0)
        GlobalVars.D5072.ConfigInfo.Out1_ORange.value = FromStringFormatNoSens(Pnl_Output1._OutputOverRange, 1, 0)
        GlobalVars.D5072.ConfigInfo.Out1_FaultValue.value = FromStringFormatNoSens(Pnl_Output1._OutputFaultValue, 1, 0)
        GlobalVars.D5072.ConfigInfo.Out1_SinkSource.value = Pnl_Output1._OutputType
        ' The input scale values are copied as the panel holds them. On load they go through
        ' Pnl_Output1.ToStringFormat.
        GlobalVars.D5072.ConfigInfo.In1_DownScale.value = Pnl_Output1._InputDownScale
        GlobalVars.D5072.ConfigInfo.In1_UpScale.value = Pnl_Output1._InputUpScale
        ' Damping is stored doubled, and VarsToScreen_D5072S halves it again. For example, a panel
        ' factor of 2 becomes register 4, which shows as 2 once more.
        GlobalVars.D5072.ConfigInfo.Out1_Damp.value = Pnl_Output1._DFactor * 2
        ' The same mask that faultOnBus reads from this panel is also saved as Out1_FltMask.
        GlobalVars.D5072.ConfigInfo.Out1_FltMask.value = Pnl_Output1.Pnl_Faults._FaultMask

        GlobalVars.D5072.ConfigInfo.InToAO1.value = Pnl_Output1.Get_AO_Function(Pnl_Output1._Out_funct)
        ' Output speed is always written as 0.
        GlobalVars.D5072.ConfigInfo.Out1_Speed.value = 0

        GlobalVars.D5072.ConfigInfo.AlrmCfg_2.value = Pnl_Alarm2._AlarmType
        GlobalVars.D5072.ConfigInfo.InToAlr2.value = Pnl_Alarm2.Get_Alrm_Function(Pnl_Alarm2._Alr_funct)
        GlobalVars.D5072.ConfigInfo.AlrmLockCfg_2.value = Pnl_Alarm2._AlarmLock
        GlobalVars.D5072.ConfigInfo.AlrmContact_2.value = Pnl_Alarm2._AlarmContactPosition
        GlobalVars.D5072.ConfigInfo.AlrmFltCfg_2.value = Pnl_Alarm2._AlarmFault
        GlobalVars.D5072.ConfigInfo.AlrmFltMask_2.value = Pnl_Alarm2.Pnl_Faults._FaultMask
        ' The delays are parsed with the argument pair 2,0 and formatted back on load with 0,2.
        GlobalVars.D5072.ConfigInfo.AlrmDelayOn_2.value = FromStringFormatNoSens(Pnl_Alarm2._DelayOn, 2, 0)
        GlobalVars.D5072.ConfigInfo.AlrmDelayOff_2.value = FromStringFormatNoSens(Pnl_Alarm2._DelayOff, 2, 0)
        GlobalVars.D5072.ConfigInfo.AlrmThrLow_2.value = Pnl_Alarm2._LowThr
        GlobalVars.D5072.ConfigInfo.AlrmThrLowHyst_2.value = Pnl_Alarm2._LowHyst
        GlobalVars.D5072.ConfigInfo.AlrmThrHigh_2.value = Pnl_Alarm2._HighThr
        GlobalVars.D5072.ConfigInfo.AlrmThrHighHyst_2.value = Pnl_Alarm2._HighHyst

        ' Only alarm 2 is filled from the screen. Alarm 1 registers are then zeroed, so they never
        ' keep values from an earlier load.
        Clean_Alarm1_Registers()
    End Sub

    ''' <summary>
    ''' The channel 2 counterpart of VarsFromScreen_D5072S, covering input 2 and output 2 only. It
    ''' writes no integration speed, custom table, CVD or alarm registers, so those come only from
    ''' the channel 1 copy.
    ''' </summary>
    Private Sub VarsFromScreen_D5072D()
        GlobalVars.D5072.ConfigInfo.Ch2_SensFamily.value = Pnl_Input2._SensorFamily
        GlobalVars.D5072.ConfigInfo.Ch2_SensCfg.value = Pnl_Input2.GetSensorConnection(Pnl_Input2._SensorConnection)
        GlobalVars.D5072.ConfigInfo.Ch2_SensType.value = Pnl_Input2.GetSensorValue(GlobalVars.Ch2Sens)
        GlobalVars.D5072.ConfigInfo.Ch2_CjnComp.value = Pnl_Input2.GetCJunctSourceCbIndex(Pnl_Input2._ColdJunctionSource)
        GlobalVars.D5072.ConfigInfo.Ch2Tag.value = Pnl_Input2._Tag
        GlobalVars.D5072.ConfigInfo.Ch2_CjnFixVal.value = Pnl_Input2._ColdJunctionReference
        GlobalVars.D5072.ConfigInfo.Ch2_RTD_Mult.value = Pnl_Input2._Multiplier
        GlobalVars.D5072.ConfigInfo.Ch2_Sens2W_CORR.value = Pnl_Input2._Offset
        GlobalVars.D5072.ConfigInfo.Ch2_CjExtType.value = Pnl_Input2.GetSensorValue(GlobalVars.ExtCh2Sens)
        GlobalVars.D5072.ConfigInfo.Ch2_DampFactor.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_BrnoutDisable.value = Pnl_Input2._BurnoutType

        ' Uses the same argument pair 1,0 as the output 1 fields, so both outputs share one text
        ' format.
        GlobalVars.D5072.ConfigInfo.Out2_DownScale.value = FromStringFormatNoSens(Pnl_Output2._OutputDownScale, 1, 0)
        GlobalVars.D5072.ConfigInfo.Out2_UpScale.value = FromStringFormatNoSens(Pnl_Output2._OutputUpScale, 1, 0)
        GlobalVars.D5072.ConfigInfo.Out2_URange.value = FromStringFormatNoSens(Pnl_Output2._OutputUnderRange, 1, 0)
        GlobalVars.D5072.ConfigInfo.Out2_ORange.value = FromStringFormatNoSens(Pnl_Output2._OutputOverRange, 1, 0)
        GlobalVars.D5072.ConfigInfo.Out2_FaultValue.value = FromStringFormatNoSens(Pnl_Output2._OutputFaultValue, 1, 0)
        GlobalVars.D5072.ConfigInfo.Out2_SinkSource.value = Pnl_Output2._OutputType
        GlobalVars.D5072.ConfigInfo.In2_DownScale.value = Pnl_Output2._InputDownScale
        GlobalVars.D5072.ConfigInfo.In2_UpScale.value = Pnl_Output2._InputUpScale
        ' Doubled as for output 1, and halved again in VarsToScreen_D5072D.
        GlobalVars.D5072.ConfigInfo.Out2_Damp.value = Pnl_Output2._DFactor * 2
        GlobalVars.D5072.ConfigInfo.Out2_FltMask.value = Pnl_Output2.Pnl_Faults._FaultMask
        GlobalVars.D5072.ConfigInfo.InTOAO2.value = Pnl_Output2.Get_AO_Function(Pnl_Output2._Out_funct)
        GlobalVars.D5072.ConfigInfo.Out2_Speed.value = 0

    End Sub

    ''' <summary>
    ''' Overwrites every channel 2 and output 2 register with fixed values. It differs from
    ''' Ch2_Default in family (2 vs 0), sensor type (38 vs 7), tag text, In2_UpScale (80000 vs
    ''' 10000), fault mask (0 vs 8) and InTOAO2 (9 vs 1). It also sets Out2_Speed, which Ch2_Default
    ''' leaves alone.
    ''' </summary>
    Private Sub Clean_Channel2_Registers()
        GlobalVars.D5072.ConfigInfo.Ch2_SensFamily.value = 2
        GlobalVars.D5072.ConfigInfo.Ch2_SensCfg.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_SensType.value = 38
        GlobalVars.D5072.ConfigInfo.Ch2_CjnComp.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2Tag.value = "Channel2"
        GlobalVars.D5072.ConfigInfo.Ch2_CjnFixVal.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_RTD_Mult.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_Sens2W_CORR.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_CjExtType.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_DampFactor.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_BrnoutDisable.value = 0

        GlobalVars.D5072.ConfigInfo.Out2_DownScale.value = 40000
        GlobalVars.D5072.ConfigInfo.Out2_UpScale.value = 200000
        GlobalVars.D5072.ConfigInfo.Out2_URange.value = 36000
        GlobalVars.D5072.ConfigInfo.Out2_ORange.value = 208000
        GlobalVars.D5072.ConfigInfo.Out2_FaultValue.value = 220000
        GlobalVars.D5072.ConfigInfo.Out2_SinkSource.value = 1
        GlobalVars.D5072.ConfigInfo.In2_DownScale.value = 0
        GlobalVars.D5072.ConfigInfo.In2_UpScale.value = 80000
        GlobalVars.D5072.ConfigInfo.Out2_Damp.value = 0
        GlobalVars.D5072.ConfigInfo.Out2_FltMask.value = 0
        GlobalVars.D5072.ConfigInfo.InTOAO2.value = 9

        GlobalVars.D5072.ConfigInfo.Out2_Speed.value = 0

    End Sub

    ''' <summary>
    ''' Zeroes all twelve alarm 1 registers. It is called at the end of VarsFromScreen_D5072S, after
    ''' alarm 2 has been written.
    ''' </summary>
    Private Sub Clean_Alarm1_Registers()
        GlobalVars.D5072.ConfigInfo.AlrmCfg_1.value = 0
        GlobalVars.D5072.ConfigInfo.InToAlr1.value = 0
        GlobalVars.D5072.ConfigInfo.AlrmLockCfg_1.value = 0
        GlobalVars.D5072.ConfigInfo.AlrmContact_1.value = 0
        GlobalVars.D5072.ConfigInfo.AlrmFltCfg_1.value = 0
        GlobalVars.D5072.ConfigInfo.AlrmFltMask_1.value = 0
        GlobalVars.D5072.ConfigInfo.AlrmDelayOn_1.value = 0
        GlobalVars.D5072.ConfigInfo.AlrmDelayOff_1.value = 0
        GlobalVars.D5072.ConfigInfo.AlrmThrLow_1.value = 0
        GlobalVars.D5072.ConfigInfo.AlrmThrLowHyst_1.value = 0
        GlobalVars.D5072.ConfigInfo.AlrmThrHigh_1.value = 0
        GlobalVars.D5072.ConfigInfo.AlrmThrHighHyst_1.value = 0
    End Sub

    ''' <summary>
    ''' Sets channel 2 and output 2 to a fixed value set. Out2_Speed is not touched, so it keeps
    ''' whatever value it had.
    ''' </summary>
    Private Sub Ch2_Default()
        GlobalVars.D5072.ConfigInfo.Ch2_SensFamily.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_SensCfg.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_SensType.value = 7
        GlobalVars.D5072.ConfigInfo.Ch2_CjnComp.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2Tag.value = "Channel 2"
        GlobalVars.D5072.ConfigInfo.Ch2_CjnFixVal.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_RTD_Mult.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_Sens2W_CORR.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_CjExtType.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_DampFactor.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_BrnoutDisable.value = 0
        GlobalVars.D5072.ConfigInfo.Out2_DownScale.value = 40000
        GlobalVars.D5072.ConfigInfo.Out2_UpScale.value = 200000
        GlobalVars.D5072.ConfigInfo.Out2_URange.value = 36000
        GlobalVars.D5072.ConfigInfo.Out2_ORange.value = 208000
        GlobalVars.D5072.ConfigInfo.Out2_FaultValue.value = 220000
        GlobalVars.D5072.ConfigInfo.Out2_SinkSource.value = 1
        GlobalVars.D5072.ConfigInfo.In2_DownScale.value = 0
        GlobalVars.D5072.ConfigInfo.In2_UpScale.value = 10000
        GlobalVars.D5072.ConfigInfo.Out2_Damp.value = 0
        GlobalVars.D5072.ConfigInfo.Out2_FltMask.value = 8
        GlobalVars.D5072.ConfigInfo.InTOAO2.value = 1

    End Sub

    ''' <summary>
    ''' Public entry point for saving the channel 1 side of the screen into ConfigInfo.
    ''' </summary>
    Public Sub VarsFromScreen_Input1()
        VarsFromScreen_D5072S()
    End Sub

    ''' <summary>
    ''' Public entry point for saving channel 2. Unlike VarsToScreen, neither wrapper checks the
    ''' model index.
    ''' </summary>
    Public Sub VarsFromScreen_Input2()
        VarsFromScreen_D5072D()
    End Sub

    ''' <summary>
    ''' Fills the panels from ConfigInfo based on the model index. Models 3 and 5 load only the
    ''' channel 1 side. Model 4 loads channel 1 first, then channel 2. Any other index loads no
    ''' configuration panel, but the two debug panels are still initialized, and always after the
    ''' configuration panels.
    ''' </summary>
    Public Sub VarsToScreen()
        Select Case CommonDll.General.D5000ModelIndex
            Case 3, 5 ' D5073
                VarsToScreen_D5072S()
            Case 4 'D5072
                VarsToScreen_D5072S()
                VarsToScreen_D5072D()
        End Select

        Pnl_Output_Debug.Initialization()
        Pnl_Input_Debug.Initialization()
    End Sub

    ''' <summary>
    ''' The _SkipEvents flag on Output1's fault panel is raised first and only lowered at the very
    ''' end. Every input, output, CVD, custom and alarm value is therefore loaded while that flag is
    ''' set.
    ''' </summary>
    Private Sub VarsToScreen_D5072S()
        Pnl_Output1.Pnl_Faults._SkipEvents = True
        Pnl_Input1._SensorFamily = GlobalVars.D5072.ConfigInfo.Ch1_SensFamily.value
        ' SetSensorConnection and SetCJunctSource turn register values into panel values. They are
        ' the inverses of the Get calls used when saving.
        Pnl_Input1._SensorConnection = Pnl_Input1.SetSensorConnection(GlobalVars.D5072.ConfigInfo.Ch1_SensCfg.value)
        Pnl_Input1._SensorType = Pnl_Input1.GetSensorCbIndex(GlobalVars.D5072.ConfigInfo.Ch1_SensType.value)
        Pnl_Input1._ColdJunctionSource = Pnl_Input1.SetCJunctSource(GlobalVars.D5072.ConfigInfo.Ch1_CjnComp.value)
        Pnl_Input1._Tag = GlobalVars.D5072.ConfigInfo.Ch1Tag.value
        Me.Pnl_IntegrationSpeed._IntegrationSpeed = GlobalVars.D5072.ConfigInfo.IntSpeed.value
        Pnl_Input1._ColdJunctionReference = GlobalVars.D5072.ConfigInfo.Ch1_CjnFixVal.value
        Pnl_Input1._Multiplier = GlobalVars.D5072.ConfigInfo.Ch1_RTD_Mult.value
        Pnl_Input1._Offset = GlobalVars.D5072.ConfigInfo.Ch1_Sens2W_CORR.value
        ' The external cold-junction type goes through GetExtSensorCbIndex, which mirrors
        ' GetSensorValue(ExtCh1Sens) on save.
        Pnl_Input1._ColdJunctionExternal = Pnl_Input1.GetExtSensorCbIndex(GlobalVars.D5072.ConfigInfo.Ch1_CjExtType.value)
        Pnl_Input1._BurnoutType = GlobalVars.D5072.ConfigInfo.Ch1_BrnoutDisable.value

        ' The function list is initialized before the fault mask and _Out_funct are set.
        ' Set_AO_Function then selects from a freshly built list.
        Pnl_Output1.CB_Function_Initialization()

        Pnl_Output1.Pnl_Faults._FaultMask = GlobalVars.D5072.ConfigInfo.Out1_FltMask.value
        Pnl_Output1._Out_funct = Pnl_Output1.Set_AO_Function(GlobalVars.D5072.ConfigInfo.InToAO1.value)
        Pnl_Output1._OutputDownScale = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.Out1_DownScale.value, 1, 0)
        Pnl_Output1._OutputUpScale = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.Out1_UpScale.value, 1, 0)
        Pnl_Output1._OutputUnderRange = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.Out1_URange.value, 1, 0)
        Pnl_Output1._OutputOverRange = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.Out1_ORange.value, 1, 0)
        Pnl_Output1._OutputFaultValue = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.Out1_FaultValue.value, 1, 0)
        Pnl_Output1._OutputType = GlobalVars.D5072.ConfigInfo.Out1_SinkSource.value
        ' Halves the doubled register. For example, register 3 shows as 1.5, provided _DFactor
        ' holds fractions.
        Pnl_Output1._DFactor = GlobalVars.D5072.ConfigInfo.Out1_Damp.value / 2
        ' The input scales are formatted by the panel's own ToStringFormat, while on save they are
        ' copied back unconverted.
        Pnl_Output1._InputDownScale = Pnl_Output1.ToStringFormat(GlobalVars.D5072.ConfigInfo.In1_DownScale.value)
        Pnl_Output1._InputUpScale = Pnl_Output1.ToStringFormat(GlobalVars.D5072.ConfigInfo.In1_UpScale.value)

        Me.Pnl_CallendarVanDusen._A_CVD = GlobalVars.D5072.ConfigInfo.SensCVD_A.value
        Me.Pnl_CallendarVanDusen._B_CVD = GlobalVars.D5072.ConfigInfo.SensCVD_B.value
        Me.Pnl_CallendarVanDusen._C_CVD = GlobalVars.D5072.ConfigInfo.SensCVD_C.value
        Me.Pnl_CallendarVanDusen._R0 = GlobalVars.D5072.ConfigInfo.SensCVD_R0.value
        Me.Pnl_CallendarVanDusen._TMin = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.SensCVD_TMIN.value, 1, 0)
        Me.Pnl_CallendarVanDusen._TMax = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.SensCVD_TMAX.value, 1, 0)
        Me.Pnl_CallendarVanDusen._MinSpan = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.SensCVD_MINSPAN.value, 1, 0)

        ' The custom panel is initialized before its values are assigned. The table is loaded only
        ' when the stored values are not Nothing, so an empty register leaves the freshly
        ' initialized table as it is.
        Me.Pnl_Custom.initialization()
        Me.Pnl_Custom._SensorFamily = GlobalVars.D5072.ConfigInfo.Custom_Family.value
        Me.Pnl_Custom._Tmin = GlobalVars.D5072.ConfigInfo.Custom_Tmin.value
        Me.Pnl_Custom._Tmax = GlobalVars.D5072.ConfigInfo.Custom_Tmax.value
        Me.Pnl_Custom._Tbl_Values = GlobalVars.D5072.ConfigInfo.Custom_Values.value

        If (Not IsNothing(Me.Pnl_Custom._Tbl_Values)) Then
            Me.Pnl_Custom.LoadValues()
        End If

        ' The step is set after LoadValues, so the loaded table is already in place when _TStep
        ' changes.
        Me.Pnl_Custom._TStep = GlobalVars.D5072.ConfigInfo.Custom_TStep.value

        ' The alarm function list is rebuilt before the alarm type, mask and function are set, in
        ' the same order as for Output1.
        Pnl_Alarm2.CB_Function_Initialization()

        Pnl_Alarm2._AlarmType = GlobalVars.D5072.ConfigInfo.AlrmCfg_2.value
        ' The alarm fault mask is assigned before the function is selected, so the mask is already
        ' in place when Set_Alrm_Function runs.
        Pnl_Alarm2.Pnl_Faults._FaultMask = GlobalVars.D5072.ConfigInfo.AlrmFltMask_2.value

        ' The alarm fault panel's flag is raised only around the function selection, unlike
        ' Output1's flag, which covers the whole method.
        Pnl_Alarm2.Pnl_Faults._SkipEvents = True
        Pnl_Alarm2._Alr_funct = Pnl_Alarm2.Set_Alrm_Function(GlobalVars.D5072.ConfigInfo.InToAlr2.value)
        Pnl_Alarm2.Pnl_Faults._SkipEvents = False

        Pnl_Alarm2._AlarmLock = GlobalVars.D5072.ConfigInfo.AlrmLockCfg_2.value
        Pnl_Alarm2._AlarmContactPosition = GlobalVars.D5072.ConfigInfo.AlrmContact_2.value
        Pnl_Alarm2._AlarmFault = GlobalVars.D5072.ConfigInfo.AlrmFltCfg_2.value

        ' Formatted with the argument pair 0,2, the reverse of the 2,0 used when parsing on save.
        Pnl_Alarm2._DelayOn = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.AlrmDelayOn_2.value, 0, 2)
        Pnl_Alarm2._DelayOff = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.AlrmDelayOff_2.value, 0, 2)

        ' The thresholds and hystereses use the alarm panel's ToStringFormat. On save they are
        ' copied back as the panel holds them.
        Pnl_Alarm2._LowThr = Pnl_Alarm2.ToStringFormat(GlobalVars.D5072.ConfigInfo.AlrmThrLow_2.value)
        Pnl_Alarm2._LowHyst = Pnl_Alarm2.ToStringFormat(GlobalVars.D5072.ConfigInfo.AlrmThrLowHyst_2.value)
        Pnl_Alarm2._HighThr = Pnl_Alarm2.ToStringFormat(GlobalVars.D5072.ConfigInfo.AlrmThrHigh_2.value)
        Pnl_Alarm2._HighHyst = Pnl_Alarm2.ToStringFormat(GlobalVars.D5072.ConfigInfo.AlrmThrHighHyst_2.value)

        ' Lowering the Output1 flag last ends the span opened at the top of the method.
        Pnl_Output1.Pnl_Faults._SkipEvents = False

    End Sub

    ''' <summary>
    ''' The channel 2 counterpart of VarsToScreen_D5072D, wrapped in Output2's fault-panel flag from
    ''' its first line to its last. It does not touch integration speed, custom, CVD or alarm
    ''' panels.
    ''' </summary>
    Private Sub VarsToScreen_D5072D()
        Pnl_Output2.Pnl_Faults._SkipEvents = True
        Pnl_Input2._SensorFamily = GlobalVars.D5072.ConfigInfo.Ch2_SensFamily.value
        Pnl_Input2._SensorConnection = Pnl_Input2.SetSensorConnection(GlobalVars.D5072.ConfigInfo.Ch2_SensCfg.value)
        Pnl_Input2._SensorType = Pnl_Input2.GetSensorCbIndex(GlobalVars.D5072.ConfigInfo.Ch2_SensType.value)
        Pnl_Input2._ColdJunctionSource = Pnl_Input2.SetCJunctSource(GlobalVars.D5072.ConfigInfo.Ch2_CjnComp.value)
        Pnl_Input2._Tag = GlobalVars.D5072.ConfigInfo.Ch2Tag.value
        Pnl_Input2._ColdJunctionReference = GlobalVars.D5072.ConfigInfo.Ch2_CjnFixVal.value
        Pnl_Input2._Multiplier = GlobalVars.D5072.ConfigInfo.Ch2_RTD_Mult.value
        Pnl_Input2._Offset = GlobalVars.D5072.ConfigInfo.Ch2_Sens2W_CORR.value
        Pnl_Input2._ColdJunctionExternal = Pnl_Input2.GetExtSensorCbIndex(GlobalVars.D5072.ConfigInfo.Ch2_CjExtType.value)
        Pnl_Input2._BurnoutType = GlobalVars.D5072.ConfigInfo.Ch2_BrnoutDisable.value

        ' As for Output1, the function list is built before the mask and function are applied.
        Pnl_Output2.CB_Function_Initialization()
        Pnl_Output2.Pnl_Faults._FaultMask = GlobalVars.D5072.ConfigInfo.Out2_FltMask.value
        Pnl_Output2._Out_funct = Pnl_Output2.Set_AO_Function(GlobalVars.D5072.ConfigInfo.InTOAO2.value)
        Pnl_Output2._OutputDownScale = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.Out2_DownScale.value, 1, 0)
        Pnl_Output2._OutputUpScale = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.Out2_UpScale.value, 1, 0)
        Pnl_Output2._OutputUnderRange = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.Out2_URange.value, 1, 0)
        Pnl_Output2._OutputOverRange = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.Out2_ORange.value, 1, 0)
        Pnl_Output2._OutputFaultValue = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.Out2_FaultValue.value, 1, 0)
        Pnl_Output2._OutputType = GlobalVars.D5072.ConfigInfo.Out2_SinkSource.value
        ' Halves the value that VarsFromScreen_D5072D doubled.
        Pnl_Output2._DFactor = GlobalVars.D5072.ConfigInfo.Out2_Damp.value / 2
        Pnl_Output2._InputDownScale = Pnl_Output2.ToStringFormat(GlobalVars.D5072.ConfigInfo.In2_DownScale.value)
        Pnl_Output2._InputUpScale = Pnl_Output2.ToStringFormat(GlobalVars.D5072.ConfigInfo.In2_UpScale.value)
        Pnl_Output2.Pnl_Faults._SkipEvents = False
    End Sub

    ''' <summary>
    ''' Each tick reads module info. On success it runs the tick handling. On failure it stops the
    ''' timer before showing the error, so no further tick starts another read after the failed one.
    ''' </summary>
    Private Sub Timer5072Rev0_Tick(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles Main_Timer.Tick
        If (D5072.ModuleInfo.Read()) Then
            OnTickEvents()
        Else
            TimerStop()
            MsgError(" Communication Error")
            ' Index 0 matches no case in VarsToScreen or faultOnBus, so after the main panel is
            ' rebuilt these methods fill no panels and produce a zero fault mask.
            General.D5000ModelIndex = 0
            MainForm.MainPanelSetup()
        End If
    End Sub

    ''' <summary>
    ''' Toggles polling based on the timer's current Enabled state. Calling it twice returns to the
    ''' starting state.
    ''' </summary>
    Public Sub TmStartStop()
        If Me.Main_Timer.Enabled Then
            TimerStop()
        Else
            TimerStart()
        End If
    End Sub

End Class
