Public Class Pnl_Input

    Dim InputId As String
    Dim LowThreshold As String = "Low  threshold"
    Dim HighThreshold As String = "High threshold"
    Dim ModuleTag As String = "D5212Q"
    Dim LowThr As String = 1
    Dim HighThr As String = 2
    Dim Parent_pnl = Nothing
    Dim OutOfRange As Byte = 0

    'OnAnyChange event to notify the user about every modification in panel area
    Public Event OnAnyChange(ByVal sender As Object, ByVal e As EventArgs)
    Public Sub Initialization(ByVal Id As String)
        ' Going through the properties also writes the text boxes. Setting the flag to 0 unchecks
        ' the box, which the designer leaves checked, so CheckedChanged fires and disables the
        ' threshold fields.
        _LowThr = 4000         '4mA  = 4000uA
        _HighThr = 20000  '20mA = 20000uA
        _InputId = Id
        _OutOfRange = 0
        _ModuleTag = "D5212Q"
        _Parent = Nothing


    End Sub

    ''' <summary>
    ''' This method generates an event to notify the user about every modification in panel area.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_LowThreshold.LostFocus, _
           TXT_HighThreshold.LostFocus, TXT_Tag.LostFocus, CBOX_OutOfRange.MouseClick

        ' Thresholds are parsed on Leave, which comes before LostFocus, so listeners see the value
        ' already stored. Only mouse clicks on the check box are forwarded here.
        RaiseEvent OnAnyChange(sender, e)
    End Sub
    ''' <summary>
    ''' Input parent property
    ''' </summary>
    ''' <value>OBJECT</value>
    ''' <returns>OBJECT</returns>
    ''' <remarks></remarks>
    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)

            Parent_pnl = value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Input Id property
    ''' </summary>
    ''' <value>STRING</value>
    ''' <returns>STRING</returns>
    ''' <remarks></remarks>
    Public Property _InputId() As String
        Get
            Return InputId
        End Get
        Set(ByVal value As String)

            InputId = value
            GB_Input.Text = InputId
            ' The channel number is the last character of the id, so "Input 3" gives "Tag [Channel
            ' 3]". The id must not be empty, or Chars(-1) throws.
            GB_Tag.Text = "Tag [Channel " & InputId.Chars(InputId.Length - 1) & "]"
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Input module tag property
    ''' </summary>
    ''' <value>STRING</value>
    ''' <returns>STRING</returns>
    ''' <remarks></remarks>
    Public Property _ModuleTag() As String
        Get
            Return ModuleTag
        End Get
        Set(ByVal value As String)

            ModuleTag = value
            TXT_Tag.Text = ModuleTag
            Me.Refresh()
        End Set

    End Property

    ''' <summary>
    ''' Input low threshold property
    ''' Range : 4000 ... 20000 uA
    ''' </summary>
    ''' <value>STRING</value>
    ''' <returns>STRING</returns>
    ''' <remarks></remarks>
    Public Property _LowThr() As String
        Get
            Return LowThr
        End Get
        Set(ByVal value As String)
            ' No range check is made here; 4000 ... 20000 holds only for text that passed the
            ' parser.
            LowThr = value
            TXT_LowThreshold.Text = value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Input high threshold property
    ''' Range : 4000 ... 20000 uA
    ''' </summary>
    ''' <value>STRING</value>
    ''' <returns>STRING</returns>
    ''' <remarks></remarks>
    Public Property _HighThr() As String
        Get
            Return HighThr
        End Get

        Set(ByVal value As String)
            HighThr = value
            TXT_HighThreshold.Text = value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Out of range property (behaviour during an out of range event)
    '''0 = the input is cut off from the consistency /validity checks, when the current input is out of range
    '''1 = the input is evaluated always by the consistency /validity checks
    ''' </summary>
    ''' <value>0/1</value>
    ''' <returns>0/1 </returns>
    ''' <remarks></remarks>
    Public Property _OutOfRange() As Byte
        Get
            Return OutOfRange
        End Get
        Set(ByVal value As Byte)
            OutOfRange = value
            ' Any nonzero byte checks the box. If that changes Checked, CheckedChanged stores 1,
            ' so 5 becomes 1. If the box was already checked, 5 stays as it is.
            CBOX_OutOfRange.Checked = value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    '''Event: OnCheckedChanged (enables/disables the input threshold fields)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CBOX_OutOfRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBOX_OutOfRange.CheckedChanged
        ' Writing _OutOfRange sets Checked to the value it already has, so no further
        ' CheckedChanged is raised and this does not loop.
        Select Case CBOX_OutOfRange.Checked
            Case True 'out of range enabled
                _OutOfRange = 1
                ' The threshold fields can be edited only while the flag is 1.
                Object_enabled_disabled(True)
            Case Else ' out of range disabled or false
                _OutOfRange = 0
                Object_enabled_disabled(False)
        End Select
    End Sub

    ''' <summary>
    ''' Perform input extraction and verfications from user inserted values on GUI.
    ''' </summary>
    ''' <param name="Msg">Force mesasage to be displayed on invalid input text </param>
    ''' <remarks></remarks>
    Private Sub Low_Thr(ByVal Msg As Boolean)

        'Input text parsing & filtering
        If (Txt_Box_Parser(TXT_LowThreshold, Msg, InputType.Current_0_20_mA, Structures.InputRanges)) = True Then
            ' If the parser rejects the text, the stored threshold keeps its last accepted value.
            _LowThr = TXT_LowThreshold.Text.Trim
        End If

    End Sub

    ''' <summary>
    ''' shows a message if the inserted value is not consistent in range[4mA.... 20mA]
    ''' check also if inserted low value is less than high value (in range of high value)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TXT_LowThreshold_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_LowThreshold.Leave
        Low_Thr(True)
        ' The return value is ignored here; only the message box matters. The comparison uses the
        ' stored values, so a rejected entry is compared by its previous value.
        OutOfRange_Check()
    End Sub

    Private Sub TXT_HighThreshold_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_HighThreshold.Leave
        High_Thr(True)
        OutOfRange_Check()
    End Sub

    ''' <summary>
    ''' Perform input extraction and verfications from user inserted values on GUI
    ''' </summary>
    ''' <param name="Msg">Force MessageBox to be displayed on invalid input text </param>
    ''' <remarks></remarks>
    Private Sub High_Thr(ByVal Msg As Boolean)

        ' Input text parsing & filtering

        If (Txt_Box_Parser(TXT_HighThreshold, Msg, InputType.Current_0_20_mA, Structures.InputRanges)) = True Then
            _HighThr = TXT_HighThreshold.Text.Trim
        End If

    End Sub

    ''' <summary>
    ''' Module tag extraction
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TXT_Tag_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Tag.LostFocus
        ' The setter writes the trimmed text back, so surrounding spaces disappear from the box.
        _ModuleTag = TXT_Tag.Text.Trim
    End Sub

    ''' <summary>
    ''' Verify all inserted fields in GUI
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Parameters_check()
        ' No message is forced here, and low is not compared with high; Check does that.
        Low_Thr(False)
        High_Thr(False)
    End Sub

    ''' <summary>
    ''' Enable / Disable input range object when out of range is disabled / enabled
    ''' </summary>
    ''' <param name="_enabled">Enable / Disable</param>
    ''' <remarks></remarks>
    Private Sub Object_enabled_disabled(ByVal _enabled As Boolean)
        LB_LowThreshold.Enabled = _enabled
        TXT_LowThreshold.Enabled = _enabled
        LB_HighThreshold.Enabled = _enabled
        TXT_HighThreshold.Enabled = _enabled
    End Sub

    ''' <summary>
    '''It will be invoked then there is a configuration issue for Low threshold > High threshold
    '''On Input range tab/D5212Q module
    ''' </summary>
    ''' <returns>TRUE/FALSE</returns>
    ''' <remarks></remarks>
    Private Function OutOfRange_Check() As Boolean
        ' Parsing with en-US fixes the decimal separator whatever the machine culture is. The
        ' setters accept any string, so a non-numeric stored value makes Double.Parse throw.
        Dim Low_Threshold_value As Double = Double.Parse(_LowThr, New System.Globalization.CultureInfo("en-US"))
        Dim High_Threshold_value As Double = Double.Parse(_HighThr, New System.Globalization.CultureInfo("en-US"))

        ' Equal thresholds are rejected too, so 4000 and 4000 fail.
        If Low_Threshold_value >= High_Threshold_value Then
            MsgBox("High threshold must be greater than low threshold." & vbNewLine & _
                   "Please verify inserted values on input configuration tab and retry. ", MsgBoxStyle.Critical, "Out of range thresholds")
            Return False
        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' Checks that the low threshold is below the high threshold when out of range is enabled
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Check() As Boolean
        ' With the box unchecked the thresholds are not compared and the result is always True.
        If CBOX_OutOfRange.CheckState = CheckState.Checked Then
            If OutOfRange_Check() = False Then
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub TXT_LowThreshold_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_LowThreshold.MouseEnter
        ' The tooltip is rebuilt on each entry, so it follows the current Structures.InputRanges.
        Dim _Range As PointF = _GetRange(InputType.Current_0_20_mA, Structures.InputRanges)
        Input_ToolTip.SetToolTip(TXT_LowThreshold, _Range.X & " ÷ " & _Range.Y & " [µA]")

    End Sub

    Private Sub TXT_HighThreshold_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_HighThreshold.MouseEnter
        Dim _Range As PointF = _GetRange(InputType.Current_0_20_mA, Structures.InputRanges)
        Input_ToolTip.SetToolTip(TXT_HighThreshold, _Range.X & " ÷ " & _Range.Y & " [µA]")

    End Sub

End Class
