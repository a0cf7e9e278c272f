' Drives the two-point calibration of four current inputs and four current outputs of a D5212Q
' device from a WinForms panel. For each channel it keeps the low and high forced (expected) and
' measured values both in Long fields and in matching text boxes. UpdateValues loads the device's
' calibration objects into the fields and boxes through the property setters, while Refresh_value
' and CalibRefresh read the boxes back. An input calibration writes a default pair, asks the
' operator to force 4 mA and then 20 mA with a calibrator, averages ten serial readings for each
' point and writes the measured pair to the device. An output calibration forces the output to the
' low and then the high value, lets the operator enter the measurement in a modal dialog and
' writes the pair; both paths call members of the parent panel, so _Parent must be set first.
Imports System.Windows.Forms
Imports System.Runtime.CompilerServices
Imports System.Math
Imports CommonDll
Partial Public Class Pnl_Calibration


#Region "Class Cariabiles"

    ''' <summary>
    ''' Input current limits in the scale of the default calibration. The range checks in
    ''' IN_Calibration multiply them by 10, so 4000 gives the 40000 lower bound of the 4 mA step and
    ''' 20000 gives the 200000 lower bound of the 20 mA step.
    ''' </summary>
    Private Const IN_I_Low As Long = 4000            '4 mA
    Private Const IN_I_High As Long = 20000           '20 mA
    Private Const IN_VH_Low As Long = 0
    Private Const IN_VH_High As Long = 100000
    ''' <summary>
    ''' Output values in the same 40000..200000 scale as the input readings. They are used as the
    ''' forced output values and as the default expected and measured pair written before an output
    ''' calibration, and they seed the forced fields below.
    ''' </summary>
    Private Const OUT_Low As Long = 4 * 10000         '4mA
    Private Const OUT_High As Long = 20 * 10000       '20mA
    ''' <summary>
    ''' Per-channel pairs mirrored by the text boxes: Frc is the forced (expected) value and Meas
    ''' the reading, Low for the 1st point and High for the 2nd. Each property setter writes both
    ''' the field and its box, and Refresh_value copies every box back.
    ''' </summary>
    Dim IN1_Frc_Low As Long = OUT_Low
    Dim IN1_Frc_High As Long = OUT_High
    Dim IN1_Meas_Low As Long = 0
    Dim IN1_Meas_High As Long = 0
    Dim IN2_Frc_Low As Long = OUT_Low
    Dim IN2_Frc_High As Long = OUT_High
    Dim IN2_Meas_Low As Long = 0
    Dim IN2_Meas_High As Long = 0
    Dim IN3_Frc_Low As Long = OUT_Low
    Dim IN3_Frc_High As Long = OUT_High
    Dim IN3_Meas_Low As Long = 0
    Dim IN3_Meas_High As Long = 0
    Dim IN4_Frc_Low As Long = OUT_Low
    Dim IN4_Frc_High As Long = OUT_High
    Dim IN4_Meas_Low As Long = 0
    Dim IN4_Meas_High As Long = 0
    Dim OUT1_Meas_Low As Long = 0
    Dim OUT1_Meas_High As Long = 0
    Dim OUT1_Frc_Low As Long = OUT_Low
    Dim OUT1_Frc_High As Long = OUT_High
    Dim OUT2_Meas_Low As Long = 0
    Dim OUT2_Meas_High As Long = 0
    Dim OUT2_Frc_Low As Long = OUT_Low
    Dim OUT2_Frc_High As Long = OUT_High
    Dim OUT3_Meas_Low As Long = 0
    Dim OUT3_Meas_High As Long = 0
    Dim OUT3_Frc_Low As Long = OUT_Low
    Dim OUT3_Frc_High As Long = OUT_High
    Dim OUT4_Meas_Low As Long = 0
    Dim OUT4_Meas_High As Long = 0
    Dim OUT4_Frc_Low As Long = OUT_Low
    Dim OUT4_Frc_High As Long = OUT_High
#End Region


#Region "Class Calibration"
    Public Sub delme()
        Dim SKDJ = 0
    End Sub

    ''' <summary>
    ''' Last average computed by the matching _INx_Value getter. The setters store a value without
    ''' reading the device.
    ''' </summary>
    Dim IN1_MeasuredValue As Long = 0
    Dim IN2_MeasuredValue As Long = 0
    Dim IN3_MeasuredValue As Long = 0
    Dim IN4_MeasuredValue As Long = 0
    ''' <summary>
    ''' Cleared at the start of each input calibration and set only when the 20 mA step has written
    ''' its readings, so the EEPROM store in BT_Input_calibration_Click runs only after a complete
    ''' calibration.
    ''' </summary>
    Private IN_Calib_Done As Boolean = False
    ''' <summary>
    ''' Parent panel, used late-bound: Timerstart, ModuleEepromStore and Read_Calibration_parameters
    ''' are called on it, so a calibration started while it is Nothing fails at the first such call.
    ''' </summary>
    Dim Parent_pnl = Nothing
    Dim RB_Current As Object

#Region "Class Instance Cariabiles"

#End Region

#Region "Calibration subs"

#Region "Properties"

    ''' <summary>
    ''' Setting the parent also repaints this panel.
    ''' </summary>
    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal Value As Object)
            Parent_pnl = Value
            Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Every Meas and Frc property below follows one pattern. The setter stores the value, shows it
    ''' in the matching 1st (Low) or 2nd (High) box through implicit Long-to-String conversion and
    ''' repaints. The getter returns the field, which can differ from the box until Refresh_value
    ''' runs.
    ''' </summary>
    Public Property _IN1_Meas_Low() As Long
        Get
            Return IN1_Meas_Low
        End Get
        Set(ByVal Value As Long)
            IN1_Meas_Low = Value
            TXT_IN1_1st_MEAS.Text = IN1_Meas_Low
            Refresh()
        End Set
    End Property

    Public Property _IN1_Meas_High() As Long
        Get
            Return IN1_Meas_High
        End Get
        Set(ByVal Value As Long)
            IN1_Meas_High = Value
            TXT_IN1_2nd_MEAS.Text = IN1_Meas_High
            Refresh()
        End Set
    End Property

    Public Property _IN1_Frc_Low() As Long
        Get
            Return IN1_Frc_Low
        End Get
        Set(ByVal Value As Long)
            IN1_Frc_Low = Value
            TXT_IN1_1st_FRC.Text = IN1_Frc_Low
            Refresh()
        End Set
    End Property

    Public Property _IN1_Frc_High() As Long
        Get
            Return IN1_Frc_High
        End Get
        Set(ByVal Value As Long)
            IN1_Frc_High = Value
            TXT_IN1_2nd_FRC.Text = IN1_Frc_High
            Refresh()
        End Set
    End Property


    Public Property _IN2_Meas_Low() As Long
        Get
            Return IN2_Meas_Low
        End Get
        Set(ByVal Value As Long)
            IN2_Meas_Low = Value
            TXT_IN2_1st_MEAS.Text = IN2_Meas_Low
            Refresh()
        End Set
    End Property

    Public Property _IN2_Meas_High() As Long
        Get
            Return IN2_Meas_High
        End Get
        Set(ByVal Value As Long)
            IN2_Meas_High = Value
            TXT_IN2_2nd_MEAS.Text = IN2_Meas_High
            Refresh()
        End Set
    End Property

    Public Property _IN2_Frc_Low() As Long
        Get
            Return IN2_Frc_Low
        End Get
        Set(ByVal Value As Long)
            IN2_Frc_Low = Value
            TXT_IN2_1st_FRC.Text = IN2_Frc_Low
            Refresh()
        End Set
    End Property

    Public Property _IN2_Frc_High() As Long
        Get
            Return IN2_Frc_High
        End Get
        Set(ByVal Value As Long)
            IN2_Frc_High = Value
            TXT_IN2_2nd_FRC.Text = IN2_Frc_High
            Refresh()
        End Set
    End Property

    Public Property _IN3_Meas_Low() As Long
        Get
            Return IN3_Meas_Low
        End Get
        Set(ByVal Value As Long)
            IN3_Meas_Low = Value
            TXT_IN3_1st_MEAS.Text = IN3_Meas_Low
            Refresh()
        End Set
    End Property

    Public Property _IN3_Meas_High() As Long
        Get
            Return IN3_Meas_High
        End Get
        Set(ByVal Value As Long)
            IN3_Meas_High = Value
            TXT_IN3_2nd_MEAS.Text = IN3_Meas_High
            Refresh()
        End Set
    End Property

    Public Property _IN3_Frc_Low() As Long
        Get
            Return IN3_Frc_Low
        End Get
        Set(ByVal Value As Long)
            IN3_Frc_Low = Value
            TXT_IN3_1st_FRC.Text = IN3_Frc_Low
            Refresh()
        End Set
    End Property

    Public Property _IN3_Frc_High() As Long
        Get
            Return IN3_Frc_High
        End Get
        Set(ByVal Value As Long)
            IN3_Frc_High = Value
            TXT_IN3_2nd_FRC.Text = IN3_Frc_High
            Refresh()
        End Set
    End Property

    Public Property _IN4_Meas_Low() As Long
        Get
            Return IN4_Meas_Low
        End Get
        Set(ByVal Value As Long)
            IN4_Meas_Low = Value
            TXT_IN4_1st_MEAS.Text = IN4_Meas_Low
            Refresh()
        End Set
    End Property

    Public Property _IN4_Meas_High() As Long
        Get
            Return IN4_Meas_High
        End Get
        Set(ByVal Value As Long)
            IN4_Meas_High = Value
            TXT_IN4_2nd_MEAS.Text = IN4_Meas_High
            Refresh()
        End Set
    End Property

    Public Property _IN4_Frc_Low() As Long
        Get
            Return IN4_Frc_Low
        End Get
        Set(ByVal Value As Long)
            IN4_Frc_Low = Value
            TXT_IN4_1st_FRC.Text = IN4_Frc_Low
            Refresh()
        End Set
    End Property

    Public Property _IN4_Frc_High() As Long
        Get
            Return IN4_Frc_High
        End Get
        Set(ByVal Value As Long)
            IN4_Frc_High = Value
            TXT_IN4_2nd_FRC.Text = IN4_Frc_High
            Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Output properties mirror the input ones: the 1st boxes hold the low point and the 2nd boxes
    ''' the high point.
    ''' </summary>
    Public Property _OUT1_Meas_Low() As Long
        Get
            Return OUT1_Meas_Low
        End Get
        Set(ByVal Value As Long)
            OUT1_Meas_Low = Value
            TXT_OUT1_1st_MEAS.Text = OUT1_Meas_Low
            Refresh()
        End Set
    End Property

    Public Property _OUT1_Meas_High() As Long
        Get
            Return OUT1_Meas_High
        End Get
        Set(ByVal Value As Long)
            OUT1_Meas_High = Value
            TXT_OUT1_2nd_MEAS.Text = OUT1_Meas_High
            Refresh()
        End Set
    End Property

    Public Property _OUT1_Frc_Low() As Long
        Get
            Return OUT1_Frc_Low
        End Get
        Set(ByVal Value As Long)
            OUT1_Frc_Low = Value
            TXT_OUT1_1st_FRC.Text = OUT1_Frc_Low
            Refresh()
        End Set
    End Property

    Public Property _OUT1_Frc_High() As Long
        Get
            Return OUT1_Frc_High
        End Get
        Set(ByVal Value As Long)
            OUT1_Frc_High = Value
            TXT_OUT1_2nd_FRC.Text = OUT1_Frc_High
            Refresh()
        End Set
    End Property

    Public Property _OUT2_Meas_Low() As Long
        Get
            Return OUT2_Meas_Low
        End Get
        Set(ByVal Value As Long)
            OUT2_Meas_Low = Value
            TXT_OUT2_1st_MEAS.Text = OUT2_Meas_Low
            Refresh()
        End Set
    End Property

    Public Property _OUT2_Meas_High() As Long
        Get
            Return OUT2_Meas_High
        End Get
        Set(ByVal Value As Long)
            OUT2_Meas_High = Value
            TXT_OUT2_2nd_MEAS.Text = OUT2_Meas_High
            Refresh()
        End Set
    End Property

    Public Property _OUT2_Frc_Low() As Long
        Get
            Return OUT2_Frc_Low
        End Get
        Set(ByVal Value As Long)
            OUT2_Frc_Low = Value
            TXT_OUT2_1st_FRC.Text = OUT2_Frc_Low
            Refresh()
        End Set
    End Property

    Public Property _OUT2_Frc_High() As Long
        Get
            Return OUT2_Frc_High
        End Get
        Set(ByVal Value As Long)
            OUT2_Frc_High = Value
            TXT_OUT2_2nd_FRC.Text = OUT2_Frc_High
            Refresh()
        End Set
    End Property

    Public Property _OUT3_Meas_Low() As Long
        Get
            Return OUT3_Meas_Low
        End Get
        Set(ByVal Value As Long)
            OUT3_Meas_Low = Value
            TXT_OUT3_1st_MEAS.Text = OUT3_Meas_Low
            Refresh()
        End Set
    End Property

    Public Property _OUT3_Meas_High() As Long
        Get
            Return OUT3_Meas_High
        End Get
        Set(ByVal Value As Long)
            OUT3_Meas_High = Value
            TXT_OUT3_2nd_MEAS.Text = OUT3_Meas_High
            Refresh()
        End Set
    End Property

    Public Property _OUT3_Frc_Low() As Long
        Get
            Return OUT3_Frc_Low
        End Get
        Set(ByVal Value As Long)
            OUT3_Frc_Low = Value
            TXT_OUT3_1st_FRC.Text = OUT3_Frc_Low
            Refresh()
        End Set
    End Property

    Public Property _OUT3_Frc_High() As Long
        Get
            Return OUT3_Frc_High
        End Get
        Set(ByVal Value As Long)
            OUT3_Frc_High = Value
            TXT_OUT3_2nd_FRC.Text = OUT3_Frc_High
            Refresh()
        End Set
    End Property

    Public Property _OUT4_Meas_Low() As Long
        Get
            Return OUT4_Meas_Low
        End Get
        Set(ByVal Value As Long)
            OUT4_Meas_Low = Value
            TXT_OUT4_1st_MEAS.Text = OUT4_Meas_Low
            Refresh()
        End Set
    End Property

    Public Property _OUT4_Meas_High() As Long
        Get
            Return OUT4_Meas_High
        End Get
        Set(ByVal Value As Long)
            OUT4_Meas_High = Value
            TXT_OUT4_2nd_MEAS.Text = OUT4_Meas_High
            Refresh()
        End Set
    End Property

    Public Property _OUT4_Frc_Low() As Long
        Get
            Return OUT4_Frc_Low
        End Get
        Set(ByVal Value As Long)
            OUT4_Frc_Low = Value
            TXT_OUT4_1st_FRC.Text = OUT4_Frc_Low
            Refresh()
        End Set
    End Property

    Public Property _OUT4_Frc_High() As Long
        Get
            Return OUT4_Frc_High
        End Get
        Set(ByVal Value As Long)
            OUT4_Frc_High = Value
            TXT_OUT4_2nd_FRC.Text = OUT4_Frc_High
            Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Reads input 1 from the device ten times, 200 ms apart, and returns the average, so each Get
    ''' blocks the UI thread for about two seconds. Each sample is shown in TextBox1 and the panel
    ''' is repainted so the operator sees progress.
    ''' </summary>
    Public Property _IN1_Value() As Integer
        Get
            Dim v As Integer = 0
            For i As UShort = 0 To 9
                Threading.Thread.Sleep(200)
                D5212Q.InputInfo.IN1_DATA.ReadFromSerial()
                v += D5212Q.InputInfo.IN1_DATA.value
                TextBox1.Text = D5212Q.InputInfo.IN1_DATA.value
                TextBox1.Refresh()
                Me.Refresh()
            Next
            ' The / operator gives a Double that is rounded when stored in the Long field, with
            ' halves going to the even value. For example, samples summing to 400005 give 40000.5,
            ' which is stored as 40000.
            IN1_MeasuredValue = v / 10
            Return IN1_MeasuredValue
        End Get
        Set(ByVal Value As Integer)
            IN1_MeasuredValue = Value
        End Set
    End Property

    ''' <summary>
    ''' Same ten-sample average as _IN1_Value, for input 2.
    ''' </summary>
    Public Property _IN2_Value() As Integer
        Get
            Dim v As Integer = 0
            For i As UShort = 0 To 9
                Threading.Thread.Sleep(200)
                D5212Q.InputInfo.IN2_DATA.ReadFromSerial()
                v += D5212Q.InputInfo.IN2_DATA.value
                TextBox1.Text = D5212Q.InputInfo.IN2_DATA.value
                TextBox1.Refresh()
                Me.Refresh()

            Next
            IN2_MeasuredValue = v / 10
            Return IN2_MeasuredValue
        End Get
        Set(ByVal Value As Integer)
            IN2_MeasuredValue = Value
        End Set
    End Property

    ''' <summary>
    ''' Same ten-sample average as _IN1_Value, for input 3.
    ''' </summary>
    Public Property _IN3_Value() As Integer
        Get
            Dim v As Integer = 0
            For i As UShort = 0 To 9
                Threading.Thread.Sleep(200)
                D5212Q.InputInfo.IN3_DATA.ReadFromSerial()
                v += D5212Q.InputInfo.IN3_DATA.value
                TextBox1.Text = D5212Q.InputInfo.IN3_DATA.value
                TextBox1.Refresh()
                Me.Refresh()

            Next
            IN3_MeasuredValue = v / 10
            Return IN3_MeasuredValue
        End Get
        Set(ByVal Value As Integer)
            IN3_MeasuredValue = Value
        End Set
    End Property

    ''' <summary>
    ''' Same ten-sample average as _IN1_Value, for input 4.
    ''' </summary>
    Public Property _IN4_Value() As Integer
        Get
            Dim v As Integer = 0
            For i As UShort = 0 To 9
                Threading.Thread.Sleep(200)
                D5212Q.InputInfo.IN4_DATA.ReadFromSerial()
                v += D5212Q.InputInfo.IN4_DATA.value
                TextBox1.Text = D5212Q.InputInfo.IN4_DATA.value
                TextBox1.Refresh()
                Me.Refresh()

            Next
            IN4_MeasuredValue = v / 10
            Return IN4_MeasuredValue
        End Get
        Set(ByVal Value As Integer)
            IN4_MeasuredValue = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Copies every text box back into its field by implicit String-to-Long conversion. A box that
    ''' does not hold a number makes the conversion throw, and the fields after it keep their old
    ''' values. Call this before reading the properties whenever the operator may have edited the
    ''' boxes.
    ''' </summary>
    Public Sub Refresh_value()
        IN1_Meas_Low = TXT_IN1_1st_MEAS.Text
        IN1_Meas_High = TXT_IN1_2nd_MEAS.Text
        IN1_Frc_Low = TXT_IN1_1st_FRC.Text
        IN1_Frc_High = TXT_IN1_2nd_FRC.Text

        IN2_Meas_Low = TXT_IN2_1st_MEAS.Text
        IN2_Meas_High = TXT_IN2_2nd_MEAS.Text
        IN2_Frc_Low = TXT_IN2_1st_FRC.Text
        IN2_Frc_High = TXT_IN2_2nd_FRC.Text

        IN3_Meas_Low = TXT_IN3_1st_MEAS.Text
        IN3_Meas_High = TXT_IN3_2nd_MEAS.Text
        IN3_Frc_Low = TXT_IN3_1st_FRC.Text
        IN3_Frc_High = TXT_IN3_2nd_FRC.Text

        IN4_Meas_Low = TXT_IN4_1st_MEAS.Text
        IN4_Meas_High = TXT_IN4_2nd_MEAS.Text
        IN4_Frc_Low = TXT_IN4_1st_FRC.Text
        IN4_Frc_High = TXT_IN4_2nd_FRC.Text

        OUT1_Meas_Low = TXT_OUT1_1st_MEAS.Text
        OUT1_Meas_High = TXT_OUT1_2nd_MEAS.Text
        OUT1_Frc_Low = TXT_OUT1_1st_FRC.Text
        OUT1_Frc_High = TXT_OUT1_2nd_FRC.Text

        OUT2_Meas_Low = TXT_OUT2_1st_MEAS.Text
        OUT2_Meas_High = TXT_OUT2_2nd_MEAS.Text
        OUT2_Frc_Low = TXT_OUT2_1st_FRC.Text
        OUT2_Frc_High = TXT_OUT2_2nd_FRC.Text

        OUT3_Meas_Low = TXT_OUT3_1st_MEAS.Text
        OUT3_Meas_High = TXT_OUT3_2nd_MEAS.Text
        OUT3_Frc_Low = TXT_OUT3_1st_FRC.Text
        OUT3_Frc_High = TXT_OUT3_2nd_FRC.Text

        OUT4_Meas_Low = TXT_OUT4_1st_MEAS.Text
        OUT4_Meas_High = TXT_OUT4_2nd_MEAS.Text
        OUT4_Frc_Low = TXT_OUT4_1st_FRC.Text
        OUT4_Frc_High = TXT_OUT4_2nd_FRC.Text
    End Sub

    ''' <summary>
    ''' Selecting an input channel enables only its group box. The handler runs both when its button
    ''' is checked and when it is unchecked, and it passes the same flags in either case.
    ''' </summary>
    Private Sub RB_IN1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_IN1.CheckedChanged
        Input_Object_enabled_disabled(True, False, False, False)
    End Sub

    Private Sub RB_IN2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_IN2.CheckedChanged
        Input_Object_enabled_disabled(False, True, False, False)
    End Sub

    Private Sub RB_IN3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_IN3.CheckedChanged
        Input_Object_enabled_disabled(False, False, True, False)
    End Sub

    Private Sub RB_IN4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_IN4.CheckedChanged
        Input_Object_enabled_disabled(False, False, False, True)
    End Sub

    ''' <summary>
    ''' Same as the input handlers, for the output group boxes.
    ''' </summary>
    Private Sub RB_OUT1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_OUT1.CheckedChanged
        Output_Object_enabled_disabled(True, False, False, False)
    End Sub

    Private Sub RB_OUT2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_OUT2.CheckedChanged
        Output_Object_enabled_disabled(False, True, False, False)
    End Sub

    Private Sub RB_OUT3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_OUT3.CheckedChanged
        Output_Object_enabled_disabled(False, False, True, False)
    End Sub

    Private Sub RB_OUT4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_OUT4.CheckedChanged
        Output_Object_enabled_disabled(False, False, False, True)
    End Sub

    ''' <summary>
    ''' Each flag enables or disables one input group. The handlers above pass exactly one True.
    ''' </summary>
    Private Sub Input_Object_enabled_disabled(ByVal In1 As Boolean, ByVal In2 As Boolean, ByVal In3 As Boolean, ByVal In4 As Boolean)
        GB_IN1.Enabled = In1
        GB_IN2.Enabled = In2
        GB_IN3.Enabled = In3
        GB_IN4.Enabled = In4
    End Sub

    Private Sub Output_Object_enabled_disabled(ByVal Out1 As Boolean, ByVal Out2 As Boolean, ByVal Out3 As Boolean, ByVal Out4 As Boolean)
        GB_OUT1.Enabled = Out1
        GB_OUT2.Enabled = Out2
        GB_OUT3.Enabled = Out3
        GB_OUT4.Enabled = Out4
    End Sub

    ''' <summary>
    ''' Loads the device calibration objects into the fields and boxes through the property setters,
    ''' so each assignment also repaints the panel. Inputs get both the measured and the expected
    ''' pairs. Outputs get only the measured pair, so the output Frc boxes keep whatever they held.
    ''' </summary>
    Public Sub UpdateValues()

        _IN1_Meas_Low = D5212Q.CalibInfo.IN1_FIRST_MEAS.value
        _IN1_Meas_High = D5212Q.CalibInfo.IN1_SECOND_MEAS.value
        _IN2_Meas_Low = D5212Q.CalibInfo.IN2_FIRST_MEAS.value
        _IN2_Meas_High = D5212Q.CalibInfo.IN2_SECOND_MEAS.value
        _IN3_Meas_Low = D5212Q.CalibInfo.IN3_FIRST_MEAS.value
        _IN3_Meas_High = D5212Q.CalibInfo.IN3_SECOND_MEAS.value
        _IN4_Meas_Low = D5212Q.CalibInfo.IN4_FIRST_MEAS.value
        _IN4_Meas_High = D5212Q.CalibInfo.IN4_SECOND_MEAS.value

        _IN1_Frc_Low = D5212Q.CalibInfo.IN1_FIRST_EXP.value
        _IN1_Frc_High = D5212Q.CalibInfo.IN1_SECOND_EXP.value
        _IN2_Frc_Low = D5212Q.CalibInfo.IN2_FIRST_EXP.value
        _IN2_Frc_High = D5212Q.CalibInfo.IN2_SECOND_EXP.value
        _IN3_Frc_Low = D5212Q.CalibInfo.IN3_FIRST_EXP.value
        _IN3_Frc_High = D5212Q.CalibInfo.IN3_SECOND_EXP.value
        _IN4_Frc_Low = D5212Q.CalibInfo.IN4_FIRST_EXP.value
        _IN4_Frc_High = D5212Q.CalibInfo.IN4_SECOND_EXP.value

        _OUT1_Meas_Low = D5212Q.CalibInfo.OUT1_FIRST_MEAS.value
        _OUT1_Meas_High = D5212Q.CalibInfo.OUT1_SECOND_MEAS.value
        _OUT2_Meas_Low = D5212Q.CalibInfo.OUT2_FIRST_MEAS.value
        _OUT2_Meas_High = D5212Q.CalibInfo.OUT2_SECOND_MEAS.value
        _OUT3_Meas_Low = D5212Q.CalibInfo.OUT3_FIRST_MEAS.value
        _OUT3_Meas_High = D5212Q.CalibInfo.OUT3_SECOND_MEAS.value
        _OUT4_Meas_Low = D5212Q.CalibInfo.OUT4_FIRST_MEAS.value
        _OUT4_Meas_High = D5212Q.CalibInfo.OUT4_SECOND_MEAS.value

    End Sub

    ''' <summary>
    ''' Reads the boxes into the fields first, so the input measured pairs copied into the device
    ''' objects are the values on screen. Only the objects' values are set here; nothing is written
    ''' to the serial line.
    ''' </summary>
    Public Sub CalibRefresh()
        Refresh_value()

        D5212Q.CalibInfo.IN1_FIRST_MEAS.value = _IN1_Meas_Low
        D5212Q.CalibInfo.IN1_SECOND_MEAS.value = _IN1_Meas_High
        D5212Q.CalibInfo.IN2_FIRST_MEAS.value = _IN2_Meas_Low
        D5212Q.CalibInfo.IN2_SECOND_MEAS.value = _IN2_Meas_High
        D5212Q.CalibInfo.IN3_FIRST_MEAS.value = _IN3_Meas_Low
        D5212Q.CalibInfo.IN3_SECOND_MEAS.value = _IN3_Meas_High
        D5212Q.CalibInfo.IN4_FIRST_MEAS.value = _IN4_Meas_Low
        D5212Q.CalibInfo.IN4_SECOND_MEAS.value = _IN4_Meas_High

    End Sub

    ''' <summary>
    ''' Runs the two-step calibration for each input whose radio button is checked. The read-back at
    ''' the end runs in every case, including after a Cancel.
    ''' </summary>
    Private Sub BT_Input_calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Input_calibration.Click

        ' Reset so that a result left over from an earlier run cannot trigger the EEPROM store
        ' below.
        IN_Calib_Done = False
        If (RB_IN1.Checked) Then
            IN1_Calibration()
        End If
        If (RB_IN2.Checked) Then
            IN2_Calibration()
        End If
        If (RB_IN3.Checked) Then
            IN3_Calibration()
        End If
        If (RB_IN4.Checked) Then
            IN4_Calibration()
        End If


        ' ModuleEepromStore is called only when the 20 mA step was completed. A False result only shows a
        ' message, and the read-back below still runs.
        If IN_Calib_Done AndAlso (Not Parent_pnl.ModuleEepromStore) Then
            ASCII.MsgError("Communication Error")
        End If

        ' Runs after success, Cancel, or a failed store alike.
        Parent_pnl.Read_Calibration_parameters()
    End Sub

    ''' <summary>
    ''' Steps of an input calibration. Initialization also performs the 4 mA measurement, because it
    ''' shares a Case with Current_4mA. Current_4mA is passed only by the retry after a rejected
    ''' reading.
    ''' </summary>
    Enum Calibration_step
        Initialization
        Current_4mA
        Current_20mA
    End Enum

    ''' <summary>
    ''' Runs Initialization (defaults plus the 4 mA point) and then the 20 mA point for input 1. The
    ''' second call is skipped when the first returns False after a Cancel. The 4 mA prompt reads
    ''' the 1st FRC box and the 20 mA prompt reads the 2nd.
    ''' </summary>
    Friend Sub IN1_Calibration()


        If Not IN_Calibration(Calibration_step.Initialization, D5212Q.CalibInfo.IN1_FIRST_EXP, D5212Q.CalibInfo.IN1_FIRST_MEAS, D5212Q.CalibInfo.IN1_SECOND_EXP, D5212Q.CalibInfo.IN1_SECOND_MEAS, Me.TXT_IN1_1st_FRC, TXT_IN1_1st_MEAS, 1) Then Exit Sub

        If Not IN_Calibration(Calibration_step.Current_20mA, D5212Q.CalibInfo.IN1_FIRST_EXP, D5212Q.CalibInfo.IN1_FIRST_MEAS, D5212Q.CalibInfo.IN1_SECOND_EXP, D5212Q.CalibInfo.IN1_SECOND_MEAS, Me.TXT_IN1_2nd_FRC, TXT_IN1_2nd_MEAS, 1) Then Exit Sub

    End Sub

    ''' <summary>
    ''' Same sequence for input 2, with its own boxes and device objects, and 2 as the GetInput
    ''' number.
    ''' </summary>
    Friend Sub IN2_Calibration()

        If Not IN_Calibration(Calibration_step.Initialization, D5212Q.CalibInfo.IN2_FIRST_EXP, D5212Q.CalibInfo.IN2_FIRST_MEAS, D5212Q.CalibInfo.IN2_SECOND_EXP, D5212Q.CalibInfo.IN2_SECOND_MEAS, Me.TXT_IN2_1st_FRC, TXT_IN2_1st_MEAS, 2) Then Exit Sub

        If Not IN_Calibration(Calibration_step.Current_20mA, D5212Q.CalibInfo.IN2_FIRST_EXP, D5212Q.CalibInfo.IN2_FIRST_MEAS, D5212Q.CalibInfo.IN2_SECOND_EXP, D5212Q.CalibInfo.IN2_SECOND_MEAS, Me.TXT_IN2_2nd_FRC, TXT_IN2_2nd_MEAS, 2) Then Exit Sub

    End Sub

    ''' <summary>
    ''' Same sequence for input 3, with 3 as the GetInput number.
    ''' </summary>
    Friend Sub IN3_Calibration()
        If Not IN_Calibration(Calibration_step.Initialization, D5212Q.CalibInfo.IN3_FIRST_EXP, D5212Q.CalibInfo.IN3_FIRST_MEAS, D5212Q.CalibInfo.IN3_SECOND_EXP, D5212Q.CalibInfo.IN3_SECOND_MEAS, Me.TXT_IN3_1st_FRC, TXT_IN3_1st_MEAS, 3) Then Exit Sub

        If Not IN_Calibration(Calibration_step.Current_20mA, D5212Q.CalibInfo.IN3_FIRST_EXP, D5212Q.CalibInfo.IN3_FIRST_MEAS, D5212Q.CalibInfo.IN3_SECOND_EXP, D5212Q.CalibInfo.IN3_SECOND_MEAS, Me.TXT_IN3_2nd_FRC, TXT_IN3_2nd_MEAS, 3) Then Exit Sub

    End Sub

    ''' <summary>
    ''' Same sequence for input 4, with 4 as the GetInput number.
    ''' </summary>
    Friend Sub IN4_Calibration()

        If Not IN_Calibration(Calibration_step.Initialization, D5212Q.CalibInfo.IN4_FIRST_EXP, D5212Q.CalibInfo.IN4_FIRST_MEAS, D5212Q.CalibInfo.IN4_SECOND_EXP, D5212Q.CalibInfo.IN4_SECOND_MEAS, Me.TXT_IN4_1st_FRC, TXT_IN4_1st_MEAS, 4) Then Exit Sub

        If Not IN_Calibration(Calibration_step.Current_20mA, D5212Q.CalibInfo.IN4_FIRST_EXP, D5212Q.CalibInfo.IN4_FIRST_MEAS, D5212Q.CalibInfo.IN4_SECOND_EXP, D5212Q.CalibInfo.IN4_SECOND_MEAS, Me.TXT_IN4_2nd_FRC, TXT_IN4_2nd_MEAS, 4) Then Exit Sub

    End Sub

    ''' <summary>
    ''' Runs one step of an input calibration and returns False only when the operator cancels a
    ''' prompt. The device objects are used late-bound through FromStringFormat, WriteToSerial and
    ''' value. The reading from GetInput goes into TXT_IN_MEAS and into the 1st or 2nd measured
    ''' object. Only the 20 mA step writes both measured objects to the serial line, so after a
    ''' Cancel at 20 mA the device keeps the default pair written by Initialization.
    ''' </summary>
    Private Function IN_Calibration(ByVal Stp As Calibration_step, ByRef IN_1st_EXP As Object, ByRef IN_1st_Meas As Object, ByRef IN_2nd_EXP As Object, ByRef IN_2nd_Meas As Object, ByVal TXT_IN_FRC As TextBox, ByRef TXT_IN_MEAS As TextBox, ByVal INPUT As Integer) As Boolean


        Dim v As Object = Nothing


        ' [4 - 20mA] --> [40000 - 200000] --> [40000 - 2000] --> [40000 - 60000]

        If Stp = Calibration_step.Initialization Then
            ' Initialization resets the input's expected and measured pairs on the device to
            ' IN_I_Low and IN_I_High, writes all four objects, and asks the parent to read the
            ' parameters back before the first prompt.
            Parent_pnl.Timerstart()
            ' Predispongo valori predefiniti di calibrazione
            IN_1st_EXP.FromStringFormat(IN_I_Low, 1, 0)
            IN_1st_Meas.FromStringFormat(IN_I_Low, 1, 0)
            IN_2nd_Meas.FromStringFormat(IN_I_High, 1, 0)
            IN_2nd_EXP.FromStringFormat(IN_I_High, 1, 0)
            IN_1st_EXP.WriteToSerial()
            IN_1st_Meas.WriteToSerial()
            IN_2nd_EXP.WriteToSerial()
            IN_2nd_Meas.WriteToSerial()
            Parent_pnl.Read_Calibration_parameters()
        End If

        Select Case Stp
            Case Calibration_step.Initialization, Calibration_step.Current_4mA
                ' The prompt converts the forced box to mA: a box holding 40000 gives CLng(40000 /
                ' 10000) = 4. A box that does not hold a number makes CDbl throw. Go is set
                ' through Global_module and then read unqualified.
                Global_module.Go = MsgBox("Forzare in ingresso tramite un calibratore una corrente di " & CLng(CDbl(TXT_IN_FRC.Text.Trim) / 10000) & " mA" & vbCrLf & "Premere Ok per proseguire", MsgBoxStyle.OkCancel, "Input calibration - 4 mA-")
                If Go = MsgBoxResult.Cancel Then Return False
                v = GetInput(INPUT)
                ' Accepts readings from 40000 (IN_I_Low * 10) to 60000. For example, 39990 is
                ' rejected and the step is retried after a message, while 40120 is accepted.
                If (v < IN_I_Low * 10) Or (v > 60000) Then
                    MsgBox("Verificare il valore impostato sul calibratore" & vbCrLf & "Valore misurato : " & v & " [100nA] " & vbCrLf & "Valore minimo  accettato : " & IN_I_Low * 10 & " [100nA] " & vbCrLf & "Valore massimo accettato : 60000 [100nA] " & vbCrLf & "Premere Ok per proseguire", MsgBoxStyle.OkOnly, "Input calibration - 4 mA-")
                    ' The retry re-enters with Current_4mA, so the default pair is not written
                    ' again and Timerstart is not called again. Each rejected reading nests one
                    ' more call, with no limit other than Cancel or an in-range reading. The
                    ' nested call's result is returned from this level.
                    Return IN_Calibration(Calibration_step.Current_4mA, IN_1st_EXP, IN_1st_Meas, IN_2nd_EXP, IN_2nd_Meas, TXT_IN_FRC, TXT_IN_MEAS, INPUT)
                End If
                ' The value stored is the v checked above.
                TXT_IN_MEAS.Text = v
                ' Only the in-memory value is set here; it reaches the device in the 20 mA step.
                IN_1st_Meas.value = TXT_IN_MEAS.Text

            Case Calibration_step.Current_20mA
                ' Same prompt conversion as the 4 mA step: a 2nd FRC box holding 200000 shows 20
                ' mA.
                Global_module.Go = MsgBox("Forzare in ingresso tramite un calibratore una corrente di " & CLng(CDbl(TXT_IN_FRC.Text.Trim) / 10000) & " mA" & vbCrLf & "Premere Ok per proseguire", MsgBoxStyle.OkCancel, "Input calibration - 20 mA-")
                If Go = MsgBoxResult.Cancel Then Return False
                v = GetInput(INPUT)

                ' Accepts readings from 200000 (IN_I_High * 10) to 220000. For example, 199500 is
                ' rejected and the step is retried, while 200350 is accepted. The retry nests a
                ' call, as in the 4 mA step, with no limit other than Cancel or an in-range
                ' reading.
                If (v < IN_I_High * 10) Or (v > 220000) Then
                    MsgBox("Verificare il valore impostato sul calibratore" & vbCrLf & "Valore misurato : " & v & " [100nA] " & vbCrLf & "Valore minimo  accettato : 200000 [100nA] " & vbCrLf & "Valore massimo accettato : 220000 [100nA] " & vbCrLf & "Premere Ok per proseguire", MsgBoxStyle.OkOnly, "Input calibration - 20 mA-")
                    Return IN_Calibration(Calibration_step.Current_20mA, IN_1st_EXP, IN_1st_Meas, IN_2nd_EXP, IN_2nd_Meas, TXT_IN_FRC, TXT_IN_MEAS, INPUT)
                End If

                TXT_IN_MEAS.Text = v
                IN_2nd_Meas.value = TXT_IN_MEAS.Text
                ' Both measured points are sent together, only after both readings have passed
                ' their range checks.
                IN_1st_Meas.WriteToSerial()
                IN_2nd_Meas.WriteToSerial()
                ' Allows the EEPROM store in BT_Input_calibration_Click.
                IN_Calib_Done = True
        End Select

        ' Reached after an accepted reading on either step.
        Return True

    End Function

    ''' <summary>
    ''' Returns the ten-sample average of input 1 to 4, which takes about two seconds per call. Any
    ''' other Id returns Nothing. IN_Calibration compares the Object result late-bound.
    ''' </summary>
    Public Function GetInput(ByVal Id As UShort) As Object


        Select Case Id

            Case 1
                Return _IN1_Value

            Case 2
                Return _IN2_Value

            Case 3
                Return _IN3_Value

            Case 4
                Return _IN4_Value
        End Select

        Return Nothing

    End Function

    ''' <summary>
    ''' Runs the output calibration for each output whose radio button is checked. Each of those
    ''' calibrations stores the EEPROM itself, so only the read-back is done here.
    ''' </summary>
    Private Sub BT_Output_calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Output_calibration.Click

        If (RB_OUT1.Checked) Then
            OUT1_Calibration()
        End If
        If (RB_OUT2.Checked) Then
            OUT2_Calibration()
        End If
        If (RB_OUT3.Checked) Then
            OUT3_Calibration()
        End If
        If (RB_OUT4.Checked) Then
            OUT4_Calibration()
        End If

        Parent_pnl.Read_Calibration_parameters()

    End Sub

    ''' <summary>
    ''' Low point and then high point for output 1. The box passed to each step is the output's
    ''' measured box: the 1st for the low point and the 2nd for the high point. It is prefilled with
    ''' the forced value and handed to the dialog.
    ''' </summary>
    Friend Sub OUT1_Calibration()
        OUT_Calibration_4mA(D5212Q.DebugInfo.OUT1_FORCE_SWITCH, D5212Q.DebugInfo.OUT1_FORCED_VALUE, D5212Q.CalibInfo.OUT1_FIRST_EXP, D5212Q.CalibInfo.OUT1_FIRST_MEAS, D5212Q.CalibInfo.OUT1_SECOND_EXP, D5212Q.CalibInfo.OUT1_SECOND_MEAS, TXT_OUT1_1st_MEAS)
        OUT_Calibration_20mA(D5212Q.DebugInfo.OUT1_FORCE_SWITCH, D5212Q.DebugInfo.OUT1_FORCED_VALUE, TXT_OUT1_2nd_MEAS, 1)
    End Sub

    ''' <summary>
    ''' Same sequence for output 2, with 2 as the id for WriteCalibration.
    ''' </summary>
    Friend Sub OUT2_Calibration()

        OUT_Calibration_4mA(D5212Q.DebugInfo.OUT2_FORCE_SWITCH, D5212Q.DebugInfo.OUT2_FORCED_VALUE, D5212Q.CalibInfo.OUT2_FIRST_EXP, D5212Q.CalibInfo.OUT2_FIRST_MEAS, D5212Q.CalibInfo.OUT2_SECOND_EXP, D5212Q.CalibInfo.OUT2_SECOND_MEAS, TXT_OUT2_1st_MEAS)
        OUT_Calibration_20mA(D5212Q.DebugInfo.OUT2_FORCE_SWITCH, D5212Q.DebugInfo.OUT2_FORCED_VALUE, TXT_OUT2_2nd_MEAS, 2)

    End Sub

    ''' <summary>
    ''' Same sequence for output 3, with 3 as the id for WriteCalibration.
    ''' </summary>
    Friend Sub OUT3_Calibration()
        OUT_Calibration_4mA(D5212Q.DebugInfo.OUT3_FORCE_SWITCH, D5212Q.DebugInfo.OUT3_FORCED_VALUE, D5212Q.CalibInfo.OUT3_FIRST_EXP, D5212Q.CalibInfo.OUT3_FIRST_MEAS, D5212Q.CalibInfo.OUT3_SECOND_EXP, D5212Q.CalibInfo.OUT3_SECOND_MEAS, TXT_OUT3_1st_MEAS)
        OUT_Calibration_20mA(D5212Q.DebugInfo.OUT3_FORCE_SWITCH, D5212Q.DebugInfo.OUT3_FORCED_VALUE, TXT_OUT3_2nd_MEAS, 3)
    End Sub

    ''' <summary>
    ''' Same sequence for output 4, with 4 as the id for WriteCalibration.
    ''' </summary>
    Friend Sub OUT4_Calibration()
        OUT_Calibration_4mA(D5212Q.DebugInfo.OUT4_FORCE_SWITCH, D5212Q.DebugInfo.OUT4_FORCED_VALUE, D5212Q.CalibInfo.OUT4_FIRST_EXP, D5212Q.CalibInfo.OUT4_FIRST_MEAS, D5212Q.CalibInfo.OUT4_SECOND_EXP, D5212Q.CalibInfo.OUT4_SECOND_MEAS, TXT_OUT4_1st_MEAS)
        OUT_Calibration_20mA(D5212Q.DebugInfo.OUT4_FORCE_SWITCH, D5212Q.DebugInfo.OUT4_FORCED_VALUE, TXT_OUT4_2nd_MEAS, 4)

    End Sub

    ''' <summary>
    ''' Low-point output calibration. It resets the device's expected and measured pairs to OUT_Low
    ''' and OUT_High and stores them to EEPROM. Only after that does it force the output to OUT_Low,
    ''' by writing the forced value and then the switch set to 1. The Object parameters are ByVal
    ''' but refer to the device objects, so FromStringFormat and value changes reach those objects.
    ''' </summary>
    Private Sub OUT_Calibration_4mA(ByVal Switch As Object, ByVal Out_Frc_Value As Object, ByVal Out_1st_Exp As Object, ByVal Out_1st_Meas As Object, ByVal Out_2nd_Exp As Object, ByVal Out_2nd_Meas As Object, ByRef TXT_OUT_FRC As TextBox)
        Dim D As New DBOX_Calibration()

        Parent_pnl.Timerstart()
        ' Only the in-memory switch value is set here. The device receives it after the
        ' calibration defaults and the forced value have been written.
        Switch.value = 1
        Out_Frc_Value.FromStringFormat(OUT_Low, 0, 0)
        Out_1st_Exp.FromStringFormat(OUT_Low, 0, 0)
        Out_1st_Meas.FromStringFormat(OUT_Low, 0, 0)
        Out_2nd_Exp.FromStringFormat(OUT_High, 0, 0)
        Out_2nd_Meas.FromStringFormat(OUT_High, 0, 0)
        Out_1st_Exp.WriteToSerial()
        Out_1st_Meas.WriteToSerial()
        Out_2nd_Exp.WriteToSerial()
        Out_2nd_Meas.WriteToSerial()
        ' A failed store only shows a message; the forcing below still runs.
        If (Not Parent_pnl.ModuleEepromStore) Then
            ASCII.MsgError("Communication Error")
        End If
        ' The forced value goes out before the switch, so the switch is turned on with the low
        ' value already sent.
        Out_Frc_Value.WriteToSerial()
        Switch.WriteToSerial()
        ' Prefills the measured box with OUT_Low (40000). The matching Write_OUTx_Calibration
        ' later sends this text unless it has been changed.
        TXT_OUT_FRC.Text = OUT_Low

        D._Parent = Me
        D._FrcValue = DBOX_Calibration.Out_calibration._4_mA
        D.Text = "Output calibration -4mA-"
        D._TXT_OUT = TXT_OUT_FRC
        ' ShowDialog is modal, so this method returns only when the dialog closes, and the output
        ' stays forced in the meantime.
        D.ShowDialog()

    End Sub


    ''' <summary>
    ''' High-point output calibration. Only the forced value changes, to OUT_High; the switch is
    ''' still on from the low step. After the dialog it sends both measured boxes to the device,
    ''' turns forcing off and stores the EEPROM. The ShowDialog result is not read, so these writes
    ''' follow however the dialog is closed.
    ''' </summary>
    Private Sub OUT_Calibration_20mA(ByVal Switch As Object, ByVal Out_Frc_Value As Object, ByRef TXT_OUT_FRC As TextBox, ByVal Output_ID As UShort)
        Dim D As New DBOX_Calibration()

        Out_Frc_Value.FromStringFormat(OUT_High, 0, 0)
        Out_Frc_Value.WriteToSerial()
        ' Prefills the 2nd measured box with OUT_High (200000), which is sent as is if it is not
        ' changed.
        TXT_OUT_FRC.Text = OUT_High

        D._Parent = Me
        D._FrcValue = DBOX_Calibration.Out_calibration._20_mA
        D.Text = "Output calibration -20mA-"
        D._TXT_OUT = TXT_OUT_FRC
        D.ShowDialog()

        ' Sends both measured boxes of this output. This happens before the switch is cleared and
        ' before the EEPROM store.
        WriteCalibration(Output_ID)
        ' Turns off forcing of the output on the device.
        Switch.value = 0
        Switch.WriteToSerial()
        ' As in the low step, a failed store only shows a message.
        If (Not Parent_pnl.ModuleEepromStore) Then
            ASCII.MsgError("Communication Error")
        End If


    End Sub

    ''' <summary>
    ''' Dispatches to the writer for output 1 to 4; any other id writes nothing.
    ''' </summary>
    Private Sub WriteCalibration(ByVal Output_ID As UShort)


        Select Case Output_ID

            Case 1

                Write_OUT1_Calibration()

            Case 2

                Write_OUT2_Calibration()

            Case 3

                Write_OUT3_Calibration()

            Case 4

                Write_OUT4_Calibration()

        End Select

    End Sub

    ''' <summary>
    ''' Parses the trimmed 1st and 2nd measured boxes of output 1 into the device objects and writes
    ''' both to the serial line. The typed values are not range-checked here.
    ''' </summary>
    Private Sub Write_OUT1_Calibration()


        D5212Q.CalibInfo.OUT1_FIRST_MEAS.FromStringFormat(TXT_OUT1_1st_MEAS.Text.Trim, 0, 0)
        D5212Q.CalibInfo.OUT1_SECOND_MEAS.FromStringFormat(TXT_OUT1_2nd_MEAS.Text.Trim, 0, 0)

        D5212Q.CalibInfo.OUT1_FIRST_MEAS.WriteToSerial()
        D5212Q.CalibInfo.OUT1_SECOND_MEAS.WriteToSerial()


    End Sub

    ''' <summary>
    ''' Same parse-and-write for the measured boxes of output 2.
    ''' </summary>
    Private Sub Write_OUT2_Calibration()


        D5212Q.CalibInfo.OUT2_FIRST_MEAS.FromStringFormat(TXT_OUT2_1st_MEAS.Text.Trim, 0, 0)
        D5212Q.CalibInfo.OUT2_SECOND_MEAS.FromStringFormat(TXT_OUT2_2nd_MEAS.Text.Trim, 0, 0)

        D5212Q.CalibInfo.OUT2_FIRST_MEAS.WriteToSerial()
        D5212Q.CalibInfo.OUT2_SECOND_MEAS.WriteToSerial()


    End Sub

    ''' <summary>
    ''' Same parse-and-write for the measured boxes of output 3.
    ''' </summary>
    Private Sub Write_OUT3_Calibration()


        D5212Q.CalibInfo.OUT3_FIRST_MEAS.FromStringFormat(TXT_OUT3_1st_MEAS.Text.Trim, 0, 0)
        D5212Q.CalibInfo.OUT3_SECOND_MEAS.FromStringFormat(TXT_OUT3_2nd_MEAS.Text.Trim, 0, 0)

        D5212Q.CalibInfo.OUT3_FIRST_MEAS.WriteToSerial()
        D5212Q.CalibInfo.OUT3_SECOND_MEAS.WriteToSerial()


    End Sub

    ''' <summary>
    ''' Same parse-and-write for the measured boxes of output 4.
    ''' </summary>
    Private Sub Write_OUT4_Calibration()


        D5212Q.CalibInfo.OUT4_FIRST_MEAS.FromStringFormat(TXT_OUT4_1st_MEAS.Text.Trim, 0, 0)
        D5212Q.CalibInfo.OUT4_SECOND_MEAS.FromStringFormat(TXT_OUT4_2nd_MEAS.Text.Trim, 0, 0)

        D5212Q.CalibInfo.OUT4_FIRST_MEAS.WriteToSerial()
        D5212Q.CalibInfo.OUT4_SECOND_MEAS.WriteToSerial()


    End Sub

#End Region

#End Region

End Class
