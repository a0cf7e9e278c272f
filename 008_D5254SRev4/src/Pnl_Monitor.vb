''' <summary>
''' Mirrors monitoring values onto the panel's controls: each property setter stores its value in a
''' private field and immediately writes it to a text box, label or coloured indicator, so the
''' display changes only through these setters. Alarm and fault states are AlarmStatus values
''' (Inactive 0, Active 1), used directly as indicator colour indices. The Start button forwards to
''' TmStartStop on the object held in _Parent, which must be assigned before the button is clicked.
''' </summary>
Public Class Pnl_Monitor

    Private MeasureValue As String
    Private VirtualOut As Integer
    Private UnitOfMeasure As String
    Public Enum AlarmStatus
        Inactive = 0
        Active = 1
    End Enum
    Private Alr_A_Status As AlarmStatus
    Private Alr_B_Status As AlarmStatus
    Private Alr_status As AlarmStatus
    Private Flt_status As AlarmStatus
    ''' <summary>
    ''' Declared without a type, so it is Object and TmStartStop is resolved by late binding at run
    ''' time.
    ''' </summary>
    Private Parent_pnl = Nothing

    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            Parent_pnl = value
        End Set
    End Property


    Public Property _MeasuredValue As String
        Get
            Return MeasureValue
        End Get
        Set(ByVal value As String)
            MeasureValue = value
            TXT_IN_MEAS_DATA.Text = MeasureValue
        End Set

    End Property

    Public Property _UnitOfMeasure() As String
        Get
            Return UnitOfMeasure
        End Get
        Set(ByVal value As String)
            UnitOfMeasure = value
            ' Reads back through the getter, which returns the field just assigned, so "mA" shows
            ' "Measured value mA".
            LB_IN_MEAS_DATA.Text = "Measured value " + _UnitOfMeasure
        End Set
    End Property

    Public Property _VirtualOut() As Integer
        Get
            Return VirtualOut
        End Get
        Set(ByVal value As Integer)
            VirtualOut = value
            ' The Integer is converted implicitly to text, so 42 displays as "42".
            TXT_VIRTUAL_OUTPUT.Text = VirtualOut
        End Set
    End Property

    Public Property _Alr_A_Status() As AlarmStatus
        Get
            Return Alr_A_Status
        End Get
        Set(ByVal value As AlarmStatus)
            Alr_A_Status = value
            CC_ALR_A._BoxColorIndex = Alr_A_Status
        End Set
    End Property

    Public Property _Alr_B_Status() As AlarmStatus
        Get
            Return Alr_B_Status
        End Get
        Set(ByVal value As AlarmStatus)
            Alr_B_Status = value
            CC_ALR_B._BoxColorIndex = Alr_B_Status
        End Set
    End Property

    Public Property _Flt_status() As AlarmStatus
        Get
            Return Flt_status
        End Get
        Set(ByVal value As AlarmStatus)
            Flt_status = value
            CC_SensOutOfRangeB._BoxColorIndex = Flt_status
        End Set
    End Property

    Private Sub BT_START_Click(sender As Object, e As System.EventArgs) Handles BT_START.Click

        Parent_pnl.TmStartStop()

    End Sub
End Class
