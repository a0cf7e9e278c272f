''' <summary>
''' Shows a monitor panel with four input measurements, four virtual outputs, one alarm and four
''' fault indicators. Each property setter stores the value in its backing field and then pushes it
''' straight to the matching display control, so the screen only changes when a property is
''' assigned. Getters return the stored field, not the control's contents. The start button hands
''' control back to the object stored through _Parent, which must be assigned before the button is
''' clicked.
''' </summary>
Public Class Pnl_Monitor
    ''' <summary>
    ''' These cached values stay at 0 until assigned, and the text boxes show nothing from them
    ''' until the first setter call.
    ''' </summary>
    Dim IN1_MEAS As Integer = 0
    Dim IN2_MEAS As Integer = 0
    Dim IN3_MEAS As Integer = 0
    Dim IN4_MEAS As Integer = 0

    Dim OUT1_VIRTUAL As Integer = 0
    Dim OUT2_VIRTUAL As Integer = 0
    Dim OUT3_VIRTUAL As Integer = 0
    Dim OUT4_VIRTUAL As Integer = 0

    Dim ALR1_Status As AlarmStatus = AlarmStatus.Inactive
    Dim FLT1_status As AlarmStatus = AlarmStatus.Inactive
    Dim FLT2_status As AlarmStatus = AlarmStatus.Inactive
    Dim FLT3_status As AlarmStatus = AlarmStatus.Inactive
    Dim FLT4_status As AlarmStatus = AlarmStatus.Inactive

    ''' <summary>
    ''' Declared without a type, so it is Object and calls on it are late-bound, resolved at run
    ''' time by name.
    ''' </summary>
    Dim Parent_pnl = Nothing
    ''' <summary>
    ''' Inactive is 0 and Active is 1. The status setters pass these numbers straight to
    ''' _BoxColorIndex, so reordering the members changes which color each indicator shows.
    ''' </summary>
    Public Enum AlarmStatus
        Inactive
        Active
    End Enum
    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            Parent_pnl = value
        End Set
    End Property

    Public Property _IN1_MEAS() As Integer
        Get
            Return IN1_MEAS
        End Get
        Set(ByVal value As Integer)
            IN1_MEAS = value
            ' The Integer is converted to text implicitly, so a value of 25 shows as "25".
            TXT_IN1_MEAS.Text = Me.IN1_MEAS
        End Set
    End Property

    Public Property _IN2_MEAS() As Integer
        Get
            Return IN2_MEAS
        End Get
        Set(ByVal value As Integer)
            IN2_MEAS = value
            TXT_IN2_MEAS.Text = Me.IN2_MEAS
        End Set
    End Property
    Public Property _IN3_MEAS() As Integer
        Get
            Return IN3_MEAS
        End Get
        Set(ByVal value As Integer)
            IN3_MEAS = value
            TXT_IN3_MEAS.Text = Me.IN3_MEAS
        End Set
    End Property
    Public Property _IN4_MEAS() As Integer
        Get
            Return IN4_MEAS
        End Get
        Set(ByVal value As Integer)
            IN4_MEAS = value
            TXT_IN4_MEAS.Text = Me.IN4_MEAS
        End Set
    End Property

    Public Property _OUT1_VIRTUAL() As Integer
        Get
            Return OUT1_VIRTUAL
        End Get
        Set(ByVal value As Integer)
            OUT1_VIRTUAL = value
            TXT_VIRTUAL_OUT1.Text = Me.OUT1_VIRTUAL
        End Set
    End Property
    Public Property _OUT2_VIRTUAL() As Integer
        Get
            Return OUT2_VIRTUAL
        End Get
        Set(ByVal value As Integer)
            OUT2_VIRTUAL = value
            TXT_VIRTUAL_OUT2.Text = Me.OUT2_VIRTUAL
        End Set
    End Property
    Public Property _OUT3_VIRTUAL() As Integer
        Get
            Return OUT3_VIRTUAL
        End Get
        Set(ByVal value As Integer)
            OUT3_VIRTUAL = value
            TXT_VIRTUAL_OUT3.Text = Me.OUT3_VIRTUAL
        End Set
    End Property
    Public Property _OUT4_VIRTUAL() As Integer
        Get
            Return OUT4_VIRTUAL
        End Get
        Set(ByVal value As Integer)
            OUT4_VIRTUAL = value
            TXT_VIRTUAL_OUT4.Text = Me.OUT4_VIRTUAL
        End Set
    End Property


    Public Property _ALR1_Status() As AlarmStatus
        Get
            Return ALR1_Status
        End Get
        Set(ByVal value As AlarmStatus)
            ALR1_Status = value
            ' The enum is passed as its number, so Active gives color index 1 and Inactive gives
            ' 0.
            CC_ALR_A._BoxColorIndex = ALR1_Status
        End Set
    End Property
    Public Property _Flt1_status() As AlarmStatus
        Get
            Return FLT1_status
        End Get
        Set(ByVal value As AlarmStatus)
            FLT1_status = value
            CC_IN1_OOF._BoxColorIndex = FLT1_status
        End Set
    End Property

    Public Property _Flt2_status() As AlarmStatus
        Get
            Return FLT2_status
        End Get
        Set(ByVal value As AlarmStatus)
            FLT2_status = value
            CC_IN2_OOF._BoxColorIndex = FLT2_status
        End Set
    End Property
    Public Property _Flt3_status() As AlarmStatus
        Get
            Return FLT3_status
        End Get
        Set(ByVal value As AlarmStatus)
            FLT3_status = value
            CC_IN3_OOF._BoxColorIndex = FLT3_status
        End Set
    End Property
    Public Property _Flt4_status() As AlarmStatus
        Get
            Return FLT4_status
        End Get
        Set(ByVal value As AlarmStatus)
            FLT4_status = value
            CC_IN4_OOF._BoxColorIndex = FLT4_status
        End Set
    End Property

    Private Sub BT_START_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_START.Click
        ' The method TmStartStop is looked up by name on the parent at run time. If _Parent was
        ' never set, Parent_pnl is Nothing and the call throws.
        Parent_pnl.TmStartStop()
    End Sub
End Class
