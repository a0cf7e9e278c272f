' Refreshes this user control's monitor and debug panels from values held in D5072's DebugInfo and
' InputInfo, and sets which monitor controls are enabled for each head's sensor family.
' MonitorDebug and Faults unpack fault words bit by bit into indicator _Stauts properties, and
' Faults then rebuilds the Head1Faults and Head2Faults lists from those indicators. Head1 and
' Head2 format each channel's measured, cold-junction, min and max values, converting to
' Fahrenheit when that scale is selected, and store the shown text in Head1Value and Head2Value.
' Head1_MonitorParameters and Head2_MonitorParameters pick unit strings from the sensor family and
' hand them to Ch1_Monitor_Label or Ch2_Monitor_Label, which set the labels and enabled states.
' VarsFromScreen chooses, per model, which screen-reading routines run before faultOnBus.
Imports CommonDll.General
Imports CommonDll.ModbusManag

Partial Public Class Pnl_D5072_Rev3
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Fills the debug tab in three steps: bits 0 to 20 of DebugInfo.Fault each drive one
    ''' indicator, several head and serial registers are read with Read(1), and the counters are
    ''' written to labels. Fault.value, MBusFltCnt and MBusCommOk are not read in this method, so
    ''' they show whatever value they already hold.
    ''' </summary>
    Private Sub MonitorDebug()

        '========================================
        'Monitor DEBUG tab
        '=========================================
        Pnl_Monitor_Debug.FLT_INT_ID._Stauts = ((D5072.DebugInfo.Fault.value >> 0) And 1)
        Pnl_Monitor_Debug.FLT_HEAD1_COMM._Stauts = ((D5072.DebugInfo.Fault.value >> 1) And 1)
        Pnl_Monitor_Debug.FLT_HEAD2_COMM._Stauts = ((D5072.DebugInfo.Fault.value >> 2) And 1)
        Pnl_Monitor_Debug.FLT_EEPROM_COMM._Stauts = ((D5072.DebugInfo.Fault.value >> 3) And 1)

        Pnl_Monitor_Debug.FLT_HEAD1_CFG._Stauts = ((D5072.DebugInfo.Fault.value >> 4) And 1)
        Pnl_Monitor_Debug.FLT_HEAD2_CFG._Stauts = ((D5072.DebugInfo.Fault.value >> 5) And 1)
        Pnl_Monitor_Debug.FLT_ALARM1_CFG._Stauts = ((D5072.DebugInfo.Fault.value >> 6) And 1)
        Pnl_Monitor_Debug.FLT_ALARM2_CFG._Stauts = ((D5072.DebugInfo.Fault.value >> 7) And 1)
        Pnl_Monitor_Debug.FLT_OUTPUT1_CFG._Stauts = ((D5072.DebugInfo.Fault.value >> 8) And 1)
        Pnl_Monitor_Debug.FLT_OUTPUT2_CFG._Stauts = ((D5072.DebugInfo.Fault.value >> 9) And 1)
        Pnl_Monitor_Debug.FLT_WRONG_COMMAND._Stauts = ((D5072.DebugInfo.Fault.value >> 10) And 1)
        Pnl_Monitor_Debug.FLT_IN1_OPEN_BURNOUT._Stauts = ((D5072.DebugInfo.Fault.value >> 11) And 1)
        Pnl_Monitor_Debug.FLT_IN2_OPEN_BURNOUT._Stauts = ((D5072.DebugInfo.Fault.value >> 12) And 1)
        Pnl_Monitor_Debug.FLT_IN1_CJN._Stauts = ((D5072.DebugInfo.Fault.value >> 13) And 1)
        ' Bit 14 drives LBL_CJ1_Temp's _Stauts. The shift amount is the only link between a bit
        ' and its indicator, so each shift in this block must stay unique.
        Pnl_Monitor_Debug.LBL_CJ1_Temp._Stauts = ((D5072.DebugInfo.Fault.value >> 14) And 1)
        Pnl_Monitor_Debug.FLT_IN1_CAB._Stauts = ((D5072.DebugInfo.Fault.value >> 15) And 1)
        Pnl_Monitor_Debug.FLT_IN2_CAB._Stauts = ((D5072.DebugInfo.Fault.value >> 16) And 1)
        Pnl_Monitor_Debug.FLT_IN1_OUT_SPEC._Stauts = ((D5072.DebugInfo.Fault.value >> 17) And 1)
        Pnl_Monitor_Debug.FLT_IN2_OUT_SPEC._Stauts = ((D5072.DebugInfo.Fault.value >> 18) And 1)
        Pnl_Monitor_Debug.FLT_AO_SAT_1._Stauts = ((D5072.DebugInfo.Fault.value >> 19) And 1)
        Pnl_Monitor_Debug.FLT_AO_SAT_2._Stauts = ((D5072.DebugInfo.Fault.value >> 20) And 1)


        ' These four registers are refreshed before their labels are set below; the head 2
        ' registers are read only in the dual-head branch.
        D5072.DebugInfo.HeadFaults_1.Read(1)
        D5072.DebugInfo.Head1_OK.Read(1)
        D5072.DebugInfo.SerialCommOk.Read(1)
        D5072.DebugInfo.SerialFltCnt.Read(1)


        ' The counters are assigned straight to Text, relying on Visual Basic's implicit
        ' conversion of the value to a string.
        Pnl_Monitor_Debug.LBL_Mbus_flt_cnt.Text = D5072.DebugInfo.MBusFltCnt.value
        Pnl_Monitor_Debug.LBL_Modbus_OK_cnt.Text = D5072.DebugInfo.MBusCommOk.value
        Pnl_Monitor_Debug.LBL_Serial_flt_cnt.Text = D5072.DebugInfo.SerialFltCnt.value
        Pnl_Monitor_Debug.LBL_Serial_Ok_cnt.Text = D5072.DebugInfo.SerialCommOk.value


        ' D5072S1 and D5073S1 skip reading the head 2 registers entirely and show "N.A." in both
        ' head 2 labels. Every other model reads head 2 first and then fills all four labels.
        Select Case D5000ModelIndex
            Case DModel.D5072S1, DModel.D5073S1
                Pnl_Monitor_Debug.LBL_HEAD1_FAULTS.Text = D5072.DebugInfo.HeadFaults_1.value
                Pnl_Monitor_Debug.LBL_HEAD1_OK.Text = D5072.DebugInfo.Head1_OK.value
                Pnl_Monitor_Debug.LBL_HEAD2_OK.Text = "N.A."
                Pnl_Monitor_Debug.LBL_HEAD2_FAULTS.Text = "N.A."
            Case Else
                D5072.DebugInfo.HeadFaults_2.Read(1)
                D5072.DebugInfo.Head2_OK.Read(1)
                Pnl_Monitor_Debug.LBL_HEAD1_FAULTS.Text = D5072.DebugInfo.HeadFaults_1.value
                Pnl_Monitor_Debug.LBL_HEAD1_OK.Text = D5072.DebugInfo.Head1_OK.value
                Pnl_Monitor_Debug.LBL_HEAD2_OK.Text = D5072.DebugInfo.Head2_OK.value
                Pnl_Monitor_Debug.LBL_HEAD2_FAULTS.Text = D5072.DebugInfo.HeadFaults_2.value
        End Select


    End Sub

    ''' <summary>
    ''' Sets channel 1 unit labels and enabled states. CjUnit labels the min, max and channel
    ''' temperature fields, and HeadVal labels the head value. Head1_MonitorParameters passes Status
    ''' as True for the Temperature and TC families and False for digital, RTD and V_mV.
    ''' </summary>
    Private Sub Ch1_Monitor_Label(ByVal CjUnit As String, ByVal HeadVal As String, ByVal Status As Boolean)
        ' IsEnabled is always True, so the second Case below matches exactly when Status is True.
        Dim IsEnabled As Boolean = True

        'common labels
        Pnl_Monitor.LBL_Head1_Value.Text = HeadVal

        'HEADER of parameters and read-only values
        Pnl_Monitor.LBL_Head1_TMinUnit.Text = CjUnit
        Pnl_Monitor.LBL_Head1_TMaxUnit.Text = CjUnit
        Pnl_Monitor.LB_Ch1_Temp.Text = CjUnit

        ' The channel 1 values group is disabled whatever Status is.
        Pnl_Monitor.GB_CH1_VALUES.Enabled = False

        'elements that have different attributes according to Head 1 sensor input (Temperature/Linear)
        Select Case Status
            ' A non-temperature input has no min/max readings, so the group is disabled and both
            ' boxes show "N/A". BT_RESET_HEAD1 is not touched in this branch, so it keeps whatever
            ' enabled state it already had.
            Case False
                Pnl_Monitor.GB_Head1_Min_Max.Enabled = Status
                Pnl_Monitor.TXT_IN1_SENS_MIN_TEMP.Text = "N/A"
                Pnl_Monitor.TXT_IN1_SENS_MAX_TEMP.Text = "N/A"
            Case IsEnabled
                ' For a temperature input, the reset button and the min/max group are enabled. The
                ' text boxes and labels inside the group get Not(Status), which is False, so they
                ' stay disabled even though their group is on.
                Pnl_Monitor.BT_RESET_HEAD1.Enabled = Status
                Pnl_Monitor.GB_Head1_Min_Max.Enabled = Status
                Pnl_Monitor.TXT_IN1_SENS_MIN_TEMP.Enabled = Not (Status)
                Pnl_Monitor.TXT_IN1_SENS_MAX_TEMP.Enabled = Not (Status)
                Pnl_Monitor.LBL_Head1_TMin.Enabled = Not (Status)
                Pnl_Monitor.LBL_Head1_TMax.Enabled = Not (Status)

                Pnl_Monitor.LBL_Head1_TMinUnit.Enabled = Not (Status)
                Pnl_Monitor.LBL_Head1_TMaxUnit.Enabled = Not (Status)
        End Select

        ' The True branch is empty. Only a non-temperature input overwrites the cold-junction text
        ' with "N/A"; for a temperature input that box is left for Head1 to fill.
        If Status = True Then
        Else
            Pnl_Monitor.TXT_IN1_CJUNCTION_TEMP.Text = "N/A"
        End If

        'Fault Monitor status label and operation mode --------------------------------
        Select Case Pnl_Input1._SensorFamily

            ' The Temperature family disables only the cable fault indicator; CUM_FLT_IN_CJN_1
            ' keeps its previous enabled state.
            Case D5072_Head_fields.Alrm_Cfg.Temperature
                Pnl_Monitor.CUM_FLT_IN_CAB_1.Enabled = False

            Case D5072_Head_fields.Alrm_Cfg.TC, D5072_Head_fields.Alrm_Cfg.RTD
                ' For TC and RTD, the cable fault indicator is enabled only with a 3-wire
                ' connection. The cold-junction indicator is disabled in both branches.
                If Pnl_Input1._SensorConnection = D5072_Head_fields.SensConn_Cfg._3_wires Then
                    Pnl_Monitor.CUM_FLT_IN_CAB_1.Enabled = True
                    Pnl_Monitor.CUM_FLT_IN_CJN_1.Enabled = False
                Else
                    Pnl_Monitor.CUM_FLT_IN_CAB_1.Enabled = False
                    Pnl_Monitor.CUM_FLT_IN_CJN_1.Enabled = False
                End If

            Case Else
                Pnl_Monitor.CUM_FLT_IN_CAB_1.Enabled = False
                Pnl_Monitor.CUM_FLT_IN_CJN_1.Enabled = False
        End Select

        'status
        Select Case Pnl_Input1._SensorFamily
            ' The out-of-spec indicator is disabled only for the digital family and is enabled for
            ' every other family, including any not handled above.
            Case D5072_Head_fields.Alrm_Cfg.digital
                Pnl_Monitor.CUM_FLT_IN_SPEC_1.Enabled = False
            Case Else
                Pnl_Monitor.CUM_FLT_IN_SPEC_1.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Same steps as Ch1_Monitor_Label, applied to the head 2 controls and driven by Pnl_Input2.
    ''' The two methods share no code, so a change to one is not carried to the other.
    ''' </summary>
    Private Sub Ch2_Monitor_Label(ByVal CjUnit As String, ByVal HeadVal As String, ByVal Status As Boolean)
        Dim IsEnabled As Boolean = True

        'common labels
        Pnl_Monitor.LBL_Head2_Value.Text = HeadVal

        'HEADER of parameters and read-only values
        Pnl_Monitor.LBL_Head2_TMinUnit.Text = CjUnit
        Pnl_Monitor.LBL_Head2_TMaxUnit.Text = CjUnit
        Pnl_Monitor.LB_Ch2_Temp.Text = CjUnit

        Pnl_Monitor.GB_CH2_VALUES.Enabled = False

        'elements that have different attributes according to Head 2 sensor input (Temperature/Linear)
        Select Case Status
            ' Non-temperature input: the min/max group is disabled, the boxes show "N/A", and
            ' BT_RESET_HEAD2 keeps its previous state.
            Case False
                Pnl_Monitor.GB_Head2_Min_Max.Enabled = Status
                Pnl_Monitor.TXT_IN2_SENS_MIN_TEMP.Text = "N/A"
                Pnl_Monitor.TXT_IN2_SENS_MAX_TEMP.Text = "N/A"
            Case IsEnabled
                Pnl_Monitor.BT_RESET_HEAD2.Enabled = Status
                Pnl_Monitor.GB_Head2_Min_Max.Enabled = Status
                Pnl_Monitor.TXT_IN2_SENS_MIN_TEMP.Enabled = Not (Status)
                Pnl_Monitor.TXT_IN2_SENS_MAX_TEMP.Enabled = Not (Status)
                Pnl_Monitor.LBL_Head2_TMin.Enabled = Not (Status)
                Pnl_Monitor.LBL_Head2_TMax.Enabled = Not (Status)

                Pnl_Monitor.LBL_Head2_TMinUnit.Enabled = Not (Status)
                Pnl_Monitor.LBL_Head2_TMaxUnit.Enabled = Not (Status)
        End Select

        If Status = True Then
        Else
            Pnl_Monitor.TXT_IN2_CJUNCTION_TEMP.Text = "N/A"

        End If

        'Fault Monitor status label and operation mode --------------------------------
        Select Case Pnl_Input2._SensorFamily
            ' The Temperature family disables only CUM_FLT_IN_CAB_2, leaving CUM_FLT_IN_CJN_2 as
            ' it was.
            Case D5072_Head_fields.Alrm_Cfg.Temperature
                Pnl_Monitor.CUM_FLT_IN_CAB_2.Enabled = False

            Case D5072_Head_fields.Alrm_Cfg.TC, D5072_Head_fields.Alrm_Cfg.RTD

                If Pnl_Input2._SensorConnection = D5072_Head_fields.SensConn_Cfg._3_wires Then
                    Pnl_Monitor.CUM_FLT_IN_CAB_2.Enabled = True
                    Pnl_Monitor.CUM_FLT_IN_CJN_2.Enabled = False
                Else
                    Pnl_Monitor.CUM_FLT_IN_CAB_2.Enabled = False
                    Pnl_Monitor.CUM_FLT_IN_CJN_2.Enabled = False
                End If

            Case Else
                Pnl_Monitor.CUM_FLT_IN_CAB_2.Enabled = False
                Pnl_Monitor.CUM_FLT_IN_CJN_2.Enabled = False
        End Select

        'status
        Select Case Pnl_Input2._SensorFamily
            Case D5072_Head_fields.Alrm_Cfg.digital
                Pnl_Monitor.CUM_FLT_IN_SPEC_2.Enabled = False
            Case Else
                Pnl_Monitor.CUM_FLT_IN_SPEC_2.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Chooses units and control z-order for head 1 from Pnl_Input1._SensorFamily, then calls
    ''' Ch1_Monitor_Label. The cold-junction unit is "[°C]" unless TemperatureScaleSelected is
    ''' Fahrenheit. Temperature and TC pass True and reuse that unit for the head value, while
    ''' digital, RTD and V_mV pass False with "[%]", "[Ω]" or "[mV]". A family not listed here
    ''' changes nothing.
    ''' </summary>
    Public Sub Head1_MonitorParameters()
        'define variables
        Dim unit As String  'Temperature unit displayed

        unit = "[°C]"
        Select Case Pnl_Input1._SensorFamily
            Case D5072_Head_fields.Alrm_Cfg.Temperature
                ' BringToFront raises the temperature label and box above their sibling controls;
                ' the non-temperature cases send them to the back instead.
                Pnl_Monitor.LBL_CH1_CJ_Temp.BringToFront()
                Pnl_Monitor.LBL_Head1_Temperature.BringToFront()
                Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.BringToFront()
                If TemperatureScaleSelected = TempScale.Fahrenheit Then unit = "[°F]"
                Ch1_Monitor_Label(unit, unit, True)
            Case D5072_Head_fields.Alrm_Cfg.TC
                Pnl_Monitor.LBL_CH1_CJ_Temp.BringToFront()
                Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.BringToFront()
                Pnl_Monitor.LBL_Head1_Temperature.BringToFront()
                If TemperatureScaleSelected = TempScale.Fahrenheit Then unit = "[°F]"
                Ch1_Monitor_Label(unit, unit, True)

            Case D5072_Head_fields.Alrm_Cfg.digital
                ' Unlike Head2_MonitorParameters, the head 1 non-temperature cases leave
                ' LBL_CH1_CJ_Temp where it is in the z-order.
                Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.SendToBack()
                Pnl_Monitor.LBL_Head1_Temperature.SendToBack()
                ' The temperature unit is still chosen here because it labels the min, max and
                ' channel temperature fields even for a non-temperature input.
                If TemperatureScaleSelected = TempScale.Fahrenheit Then unit = "[°F]"
                Ch1_Monitor_Label(unit, "[%]", False)

            Case D5072_Head_fields.Alrm_Cfg.RTD
                Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.SendToBack()
                Pnl_Monitor.LBL_Head1_Temperature.SendToBack()
                If TemperatureScaleSelected = TempScale.Fahrenheit Then unit = "[°F]"
                Ch1_Monitor_Label(unit, "[Ω]", False)

            Case D5072_Head_fields.Alrm_Cfg.V_mV
                Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.SendToBack()
                Pnl_Monitor.LBL_Head1_Temperature.SendToBack()
                If TemperatureScaleSelected = TempScale.Fahrenheit Then unit = "[°F]"
                Ch1_Monitor_Label(unit, "[mV]", False)

        End Select
    End Sub


    ''' <summary>
    ''' Head 2 counterpart of Head1_MonitorParameters. Here, every non-temperature case also sends
    ''' LBL_CH2_CJ_Temp to the back.
    ''' </summary>
    Public Sub Head2_MonitorParameters()
        'define variables
        Dim unit As String  'Temperature unit displayed
        unit = "[°C]"
        Select Case Pnl_Input2._SensorFamily
            Case D5072_Head_fields.Alrm_Cfg.Temperature
                Pnl_Monitor.LBL_CH2_CJ_Temp.BringToFront()
                Pnl_Monitor.LBL_Head2_Temperature.BringToFront()
                Pnl_Monitor.TXT_IN2_SENSTEMP_VALUE.BringToFront()
                If TemperatureScaleSelected = TempScale.Fahrenheit Then unit = "[°F]"
                Ch2_Monitor_Label(unit, unit, True)
            Case D5072_Head_fields.Alrm_Cfg.TC
                Pnl_Monitor.LBL_CH2_CJ_Temp.BringToFront()
                Pnl_Monitor.TXT_IN2_SENSTEMP_VALUE.BringToFront()
                Pnl_Monitor.LBL_Head2_Temperature.BringToFront()
                If TemperatureScaleSelected = TempScale.Fahrenheit Then unit = "[°F]"
                Ch2_Monitor_Label(unit, unit, True)
            Case D5072_Head_fields.Alrm_Cfg.digital
                Pnl_Monitor.LBL_CH2_CJ_Temp.SendToBack()
                Pnl_Monitor.TXT_IN2_SENSTEMP_VALUE.SendToBack()
                Pnl_Monitor.LBL_Head2_Temperature.SendToBack()
                If TemperatureScaleSelected = TempScale.Fahrenheit Then unit = "[°F]"
                Ch2_Monitor_Label(unit, "[%]", False)

            Case D5072_Head_fields.Alrm_Cfg.RTD
                Pnl_Monitor.LBL_CH2_CJ_Temp.SendToBack()
                Pnl_Monitor.TXT_IN2_SENSTEMP_VALUE.SendToBack()
                Pnl_Monitor.LBL_Head2_Temperature.SendToBack()
                If TemperatureScaleSelected = TempScale.Fahrenheit Then unit = "[°F]"
                Ch2_Monitor_Label(unit, "[Ω]", False)
            Case D5072_Head_fields.Alrm_Cfg.V_mV
                Pnl_Monitor.LBL_CH2_CJ_Temp.SendToBack()
                Pnl_Monitor.TXT_IN2_SENSTEMP_VALUE.SendToBack()
                Pnl_Monitor.LBL_Head2_Temperature.SendToBack()
                If TemperatureScaleSelected = TempScale.Fahrenheit Then unit = "[°F]"
                Ch2_Monitor_Label(unit, "[mV]", False)

        End Select
    End Sub

    ''' <summary>
    ''' Formats head 1 readings for display. The first Select picks a MinLimit/MaxLimit pair per
    ''' family, and that pair is passed to ToStringFormatNoSens in (MaxLimit, MinLimit) order. A
    ''' family outside the five listed leaves both values at the UShort default of 0.
    ''' </summary>
    Private Sub Head1()
        Dim MinLimit As UShort
        Dim MaxLimit As UShort

        Select Case Pnl_Input1._SensorFamily
            Case D5072_Head_fields.Alrm_Cfg.Temperature
                MinLimit = 0
                MaxLimit = 1
            Case D5072_Head_fields.Alrm_Cfg.TC
                MinLimit = 0
                MaxLimit = 1
            Case D5072_Head_fields.Alrm_Cfg.digital
                ' Digital is the only family where MinLimit (3) is larger than MaxLimit (1).
                MinLimit = 3
                MaxLimit = 1
            Case D5072_Head_fields.Alrm_Cfg.RTD
                MinLimit = 1
                MaxLimit = 2

            Case D5072_Head_fields.Alrm_Cfg.V_mV
                MinLimit = 1
                MaxLimit = 2
        End Select

        Select Case Pnl_Input1._SensorFamily
            ' Temperature and TC fill the temperature, cold-junction, min and max boxes. Every
            ' other family fills only TXT_IN1_MEAS_VALUE, from Ch1_SensValue.
            Case D5072_Head_fields.Alrm_Cfg.Temperature, D5072_Head_fields.Alrm_Cfg.TC
                ' This test reads TemperatureScale against GlobalVars.TemperatureEnum, not the
                ' TemperatureScaleSelected field used for the unit labels. For Fahrenheit, each
                ' raw value is converted to Double and passed through CelsiusToFahrenheit before
                ' formatting; otherwise the raw value goes straight to the formatter.
                If TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit Then
                    Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.Text = ToStringFormatNoSens(CelsiusToFahrenheit(Convert.ToDouble(D5072.InputInfo.Ch1_SensTemp.value)), MaxLimit, MinLimit)
                    Pnl_Monitor.TXT_IN1_CJUNCTION_TEMP.Text = ToStringFormatNoSens(CelsiusToFahrenheit(Convert.ToDouble(D5072.InputInfo.Ch1_CjnTemp.value)), MaxLimit, MinLimit)
                    Pnl_Monitor.TXT_IN1_SENS_MIN_TEMP.Text = ToStringFormatNoSens(CelsiusToFahrenheit(Convert.ToDouble(D5072.DebugInfo.HeadMinTemp_1.value)), MaxLimit, MinLimit)
                    Pnl_Monitor.TXT_IN1_SENS_MAX_TEMP.Text = ToStringFormatNoSens(CelsiusToFahrenheit(Convert.ToDouble(D5072.DebugInfo.HeadMaxTemp_1.value)), MaxLimit, MinLimit)
                Else
                    Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.Text = ToStringFormatNoSens(D5072.InputInfo.Ch1_SensTemp.value, MaxLimit, MinLimit)
                    Pnl_Monitor.TXT_IN1_CJUNCTION_TEMP.Text = ToStringFormatNoSens(D5072.InputInfo.Ch1_CjnTemp.value, MaxLimit, MinLimit)
                    Pnl_Monitor.TXT_IN1_SENS_MIN_TEMP.Text = ToStringFormatNoSens(D5072.DebugInfo.HeadMinTemp_1.value, MaxLimit, MinLimit)
                    Pnl_Monitor.TXT_IN1_SENS_MAX_TEMP.Text = ToStringFormatNoSens(D5072.DebugInfo.HeadMaxTemp_1.value, MaxLimit, MinLimit)
                End If
                ' Head1Value keeps the text exactly as displayed, so it already carries the chosen
                ' scale and formatting.
                Head1Value = Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.Text
                ' For TC, the cold-junction box is formatted above and then overwritten with
                ' "N/A", so only the Temperature family shows a cold-junction reading.
                If Pnl_Input1._SensorFamily = D5072_Head_fields.Alrm_Cfg.TC Then
                    Pnl_Monitor.TXT_IN1_CJUNCTION_TEMP.Text = "N/A"
                End If
            Case Else
                Pnl_Monitor.TXT_IN1_MEAS_VALUE.Text = ToStringFormatNoSens(D5072.InputInfo.Ch1_SensValue.value, MaxLimit, MinLimit)
                Head1Value = Pnl_Monitor.TXT_IN1_MEAS_VALUE.Text
        End Select

        ' The virtual output always uses the fixed pair 0 and 1, whatever the sensor family.
        Pnl_Monitor.TXT__VIRTUAL_OUT1.Text = ToStringFormatNoSens(D5072.DebugInfo.AOut_OutVal_1.value, 0, 1)

        'debug values
        Pnl_Input_Debug.TXT_IN1_VIRTUAL_VALUE.Text = D5072.InputInfo.Ch1_SensValue.value 'VIRTUAL VALUE
        ' The debug panels get the raw values with no conversion or formatting, alongside the
        ' formatted ones on the monitor tab.
        Pnl_Output_Debug.TXT__VirtualOut1.Text = D5072.DebugInfo.AOut_OutVal_1.value 'VIRTUAL VALUE

    End Sub

    ''' <summary>
    ''' Head 2 counterpart of Head1. It reads the Ch2 values and HeadMinTemp_2/HeadMaxTemp_2, uses
    ''' the same limit table, and stores the result in Head2Value.
    ''' </summary>
    Private Sub Head2()
        Dim MinLimit As UShort
        Dim MaxLimit As UShort

        Select Case Pnl_Input2._SensorFamily
            Case D5072_Head_fields.Alrm_Cfg.Temperature
                MinLimit = 0
                MaxLimit = 1
            Case D5072_Head_fields.Alrm_Cfg.TC
                MinLimit = 0
                MaxLimit = 1
            Case D5072_Head_fields.Alrm_Cfg.digital
                MinLimit = 3
                MaxLimit = 1
            Case D5072_Head_fields.Alrm_Cfg.RTD
                MinLimit = 1
                MaxLimit = 2
            Case D5072_Head_fields.Alrm_Cfg.V_mV
                MinLimit = 1
                MaxLimit = 2
        End Select

        Select Case Pnl_Input2._SensorFamily
            Case D5072_Head_fields.Alrm_Cfg.Temperature, D5072_Head_fields.Alrm_Cfg.TC
                If TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit Then
                    Pnl_Monitor.TXT_IN2_SENSTEMP_VALUE.Text = ToStringFormatNoSens(CelsiusToFahrenheit(Convert.ToDouble(D5072.InputInfo.Ch2_SensTemp.value)), MaxLimit, MinLimit)
                    Pnl_Monitor.TXT_IN2_CJUNCTION_TEMP.Text = ToStringFormatNoSens(CelsiusToFahrenheit(Convert.ToDouble(D5072.InputInfo.Ch2_CjnTemp.value)), MaxLimit, MinLimit)
                    Pnl_Monitor.TXT_IN2_SENS_MIN_TEMP.Text = ToStringFormatNoSens(CelsiusToFahrenheit(Convert.ToDouble(D5072.DebugInfo.HeadMinTemp_2.value)), MaxLimit, MinLimit)
                    Pnl_Monitor.TXT_IN2_SENS_MAX_TEMP.Text = ToStringFormatNoSens(CelsiusToFahrenheit(Convert.ToDouble(D5072.DebugInfo.HeadMaxTemp_2.value)), MaxLimit, MinLimit)
                Else
                    Pnl_Monitor.TXT_IN2_SENSTEMP_VALUE.Text = ToStringFormatNoSens(D5072.InputInfo.Ch2_SensTemp.value, MaxLimit, MinLimit)
                    Pnl_Monitor.TXT_IN2_CJUNCTION_TEMP.Text = ToStringFormatNoSens(D5072.InputInfo.Ch2_CjnTemp.value, MaxLimit, MinLimit)
                    Pnl_Monitor.TXT_IN2_SENS_MIN_TEMP.Text = ToStringFormatNoSens(D5072.DebugInfo.HeadMinTemp_2.value, MaxLimit, MinLimit)
                    Pnl_Monitor.TXT_IN2_SENS_MAX_TEMP.Text = ToStringFormatNoSens(D5072.DebugInfo.HeadMaxTemp_2.value, MaxLimit, MinLimit)
                End If
                Head2Value = Pnl_Monitor.TXT_IN2_SENSTEMP_VALUE.Text
                ' As for head 1, TC hides the cold-junction reading after it has been formatted.
                If Pnl_Input2._SensorFamily = D5072_Head_fields.Alrm_Cfg.TC Then
                    Pnl_Monitor.TXT_IN2_CJUNCTION_TEMP.Text = "N/A"
                End If

            Case Else
                Pnl_Monitor.TXT_IN2_MEAS_VALUE.Text = ToStringFormatNoSens(D5072.InputInfo.Ch2_SensValue.value, MaxLimit, MinLimit)
                Head2Value = Pnl_Monitor.TXT_IN2_MEAS_VALUE.Text
        End Select

        ' Output 2 uses the same fixed formatting pair as output 1.
        Pnl_Monitor.TXT__VIRTUAL_OUT2.Text = ToStringFormatNoSens(D5072.DebugInfo.AOut_OutVal_2.value, 0, 1)

        'debug values
        Pnl_Input_Debug.TXT_IN2_VIRTUAL_VALUE.Text = D5072.InputInfo.Ch2_SensValue.value 'VIRTUAL VALUE
        Pnl_Output_Debug.TXT__VirtualOut2.Text = D5072.DebugInfo.AOut_OutVal_2.value 'VIRTUAL VALUE
    End Sub

    ''' <summary>
    ''' Fills the fault monitor tab from bits 0 to 11 of CumulativeFault and bit 0 of Alrm_Val_2. It
    ''' then rebuilds the per-head fault lists from the indicators just set, so the lists match what
    ''' the screen shows.
    ''' </summary>
    Private Sub Faults()

        '========================================
        'Fault monitor tab
        '=========================================
        Pnl_Monitor.CUM_FLT_INT._Stauts = ((D5072.DebugInfo.CumulativeFault.value >> 0) And 1)
        Pnl_Monitor.CUM_FLT_CFG._Stauts = ((D5072.DebugInfo.CumulativeFault.value >> 1) And 1)

        ' Bits 2 to 11 come in head 1/head 2 pairs: the even bits go to head 1 and the odd bits to
        ' head 2. For example, a CumulativeFault of &H14 (binary 10100) sets CUM_FLT_IN_OPN_1 and
        ' CUM_FLT_IN_CJN_1 to 1 and the other indicators to 0.
        Pnl_Monitor.CUM_FLT_IN_OPN_1._Stauts = ((D5072.DebugInfo.CumulativeFault.value >> 2) And 1)
        Pnl_Monitor.CUM_FLT_IN_OPN_2._Stauts = ((D5072.DebugInfo.CumulativeFault.value >> 3) And 1)

        Pnl_Monitor.CUM_FLT_IN_CJN_1._Stauts = ((D5072.DebugInfo.CumulativeFault.value >> 4) And 1)
        Pnl_Monitor.CUM_FLT_IN_CJN_2._Stauts = ((D5072.DebugInfo.CumulativeFault.value >> 5) And 1)
        Pnl_Monitor.CUM_FLT_IN_CAB_1._Stauts = ((D5072.DebugInfo.CumulativeFault.value >> 6) And 1)
        Pnl_Monitor.CUM_FLT_IN_CAB_2._Stauts = ((D5072.DebugInfo.CumulativeFault.value >> 7) And 1)


        Pnl_Monitor.CUM_FLT_IN_SPEC_1._Stauts = ((D5072.DebugInfo.CumulativeFault.value >> 8) And 1)
        Pnl_Monitor.CUM_FLT_IN_SPEC_2._Stauts = ((D5072.DebugInfo.CumulativeFault.value >> 9) And 1)


        Pnl_Monitor.CUM_AO_SAT_1._Stauts = ((D5072.DebugInfo.CumulativeFault.value >> 10) And 1)
        Pnl_Monitor.CUM_AO_SAT_2._Stauts = ((D5072.DebugInfo.CumulativeFault.value >> 11) And 1)

        ' Only the lowest bit of Alrm_Val_2 is used for ARLM_2.
        Pnl_Monitor.ARLM_2._Stauts = (D5072.DebugInfo.Alrm_Val_2.value And 1)


        ' Both lists are cleared before filling, so each call leaves seven entries in Head1Faults
        ' and six in Head2Faults. Each entry's position follows the Add order below.
        Head1Faults.Clear()
        Head2Faults.Clear()
        ' ARLM_2 goes only into Head1Faults, as its first entry; Head2Faults has no alarm entry.
        Head1Faults.Add(Pnl_Monitor.ARLM_2._Stauts)
        Head1Faults.Add(Pnl_Monitor.CUM_FLT_INT._Stauts)
        Head1Faults.Add(Pnl_Monitor.CUM_FLT_IN_OPN_1._Stauts)
        Head1Faults.Add(Pnl_Monitor.CUM_FLT_IN_CJN_1._Stauts)
        Head1Faults.Add(Pnl_Monitor.CUM_FLT_IN_CAB_1._Stauts)
        Head1Faults.Add(Pnl_Monitor.CUM_FLT_IN_SPEC_1._Stauts)
        Head1Faults.Add(Pnl_Monitor.CUM_AO_SAT_1._Stauts)

        ' CUM_FLT_INT appears in both lists, while CUM_FLT_CFG appears in neither.
        Head2Faults.Add(Pnl_Monitor.CUM_FLT_INT._Stauts)
        Head2Faults.Add(Pnl_Monitor.CUM_FLT_IN_OPN_2._Stauts)
        Head2Faults.Add(Pnl_Monitor.CUM_FLT_IN_CJN_2._Stauts)
        Head2Faults.Add(Pnl_Monitor.CUM_FLT_IN_CAB_2._Stauts)
        Head2Faults.Add(Pnl_Monitor.CUM_FLT_IN_SPEC_2._Stauts)
        Head2Faults.Add(Pnl_Monitor.CUM_AO_SAT_2._Stauts)


    End Sub

    ''' <summary>
    ''' Only the D5072S1, D5073S1 and D5072D1 models read screen values here. Any other model skips
    ''' straight to faultOnBus.
    ''' </summary>
    Public Sub VarsFromScreen()
        ' For D5072S1 and D5073S1, the head 1 screen read is followed by clearing the channel 2
        ' registers and then applying Ch2_Default, in that order. D5072D1 runs
        ' VarsFromScreen_D5072S first and then VarsFromScreen_D5072D. faultOnBus runs after the
        ' Select for every model.
        Select Case D5000ModelIndex

            Case DModel.D5072S1, DModel.D5073S1
                VarsFromScreen_D5072S()
                Clean_Channel2_Registers()
                Ch2_Default()
            Case DModel.D5072D1
                VarsFromScreen_D5072S()
                VarsFromScreen_D5072D()
        End Select
        faultOnBus()
    End Sub

End Class
