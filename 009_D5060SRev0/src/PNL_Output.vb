''' <summary>
''' Edits the settings of one analog output channel: the output type, the divider, the input scale,
''' five output values (down scale, up scale, under range, over range and fault value) and a DFactor
''' number. Choosing a type in CB_Output_Type writes that type's five preset output values. The
''' three standard types lock the output boxes, while the three custom types unlock them for
''' editing. Each edit box is checked on LostFocus through TXT_Limits and stored back through its
''' property, which reformats the box text, and every committed combo choice or LostFocus is relayed
''' as OnAnyChange. When _OutType is set from outside, it decides between standard and custom by
''' comparing the current output values with the presets, so the output values must be loaded before
''' the type. Until _Parent is set, box checks, SourceType updates and the unit labels are skipped.
''' </summary>
Public Class PNL_Output
#Region "Private variables/Parameter"

    Dim DFactor As String
    Dim OutputId As String
    Dim UnitOfMeasure As String

    Dim InLow As String = "IN"
    Dim InHigh As String = "IN"
    Dim In_down As String
    Dim In_up As String
    Dim Out_down As String
    Dim Out_up As String
    Dim Out_URange As String
    ''' <summary>
    ''' The five output values are stored in FromStringFormat form, and their getters hand them back
    ''' through ToStringFormat.
    ''' </summary>
    Dim Out_ORange As String
    Dim Out_Flt_Value As String
    Dim Out_Type As UInt16
    Dim Out_Value As OutputValueEnum
    Dim In_UpScale As String = "0"
    Dim In_DownScale As String = "0"
    Dim OutUnit As String = "µA"
    Dim InUnit As String = ""
    ''' <summary>
    ''' Stays Nothing until _Parent is set, which gates TXT_Limits and the tail of the _OutType
    ''' setter.
    ''' </summary>
    Dim Parent_pnl As Object = Nothing
    Dim Out_funct As String
    Dim Old_Out_funct As String
    Dim OutDivider As UInt16

    ''' <summary>
    ''' The member order is also the CB_Output_Type index order: 0 and 1 are current, 2 is voltage,
    ''' and 3 to 5 are the editable custom copies of 0 to 2.
    ''' </summary>
    Private Enum OutputTypeEnum
        _4_20_CurrSource = 0
        _4_20_CurrSink
        _1_5_Voltage
        _4_20_CurrCustomSource
        _4_20_CurrCustomSink
        _1_5_CustomVoltage
    End Enum

#End Region

    ''' <summary>
    ''' Starts with the output boxes locked, as for a standard type.
    ''' </summary>
    Public Sub Initialization()
        Object_enabled_disabled(True, Color.Silver)
    End Sub

    ''' <summary>
    ''' The unit goes through the _UnitOfMeasure setter, so it is stored and Refresh runs before all
    ''' five output labels show it as "[unit]".
    ''' </summary>
    Private Sub LB_Update()
        _UnitOfMeasure = GetSensorUnit()
        LBL_UNIT_OUT_DSCALE.Text = "[" & _UnitOfMeasure & "]"
        LBL_UNIT_OUT_USCALE.Text = "[" & _UnitOfMeasure & "]"
        LBL_UNIT_OUT_URANGE.Text = "[" & _UnitOfMeasure & "]"
        LBL_UNIT_OUT_ORANGE.Text = "[" & _UnitOfMeasure & "]"
        LBL_UNIT_OUT_FAULT_VALUE.Text = "[" & _UnitOfMeasure & "]"
    End Sub

    ''' <summary>
    ''' Folds each custom type onto its standard base, for example 4 to 1 and 5 to 2, and maps any
    ''' value above 5 to 0.
    ''' </summary>
    Function decodeOutputType(ByVal val As UInt16) As UInt16
        Select Case val
            Case 0, 3
                Return 0
            Case 1, 4
                Return 1
            Case 2, 5
                Return 2
            Case Else
                Return 0
        End Select
    End Function


#Region "Event clausole"

    Public Event OnAnyChange(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' One public event covers both combo commits and the LostFocus of every edit box, and the
    ''' original control is passed on as sender.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As EventArgs) Handles CB_Output_Type.SelectionChangeCommitted, CB_OUT_DIVIDER.SelectionChangeCommitted, TXT_IN_USCALE.LostFocus, TXT_IN_DSCALE.LostFocus, TXT_OUT_DSCALE.LostFocus, TXT_OUT_USCALE.LostFocus, TXT_OUT_URANGE.LostFocus, TXT_OUT_ORANGE.LostFocus, TXT_OUT_FLT_VALUE.LostFocus, TXT_OUT_DFACTOR.LostFocus
        RaiseEvent OnAnyChange(sender, e)
    End Sub



#End Region


#Region "Public variables/Parameter"

    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            Parent_pnl = value
        End Set
    End Property

    Public Property _UnitOfMeasure() As String
        Get
            Return UnitOfMeasure
        End Get
        Set(ByVal value As String)
            UnitOfMeasure = value
            Refresh()
        End Set
    End Property


    ''' <summary>
    ''' The combo index is set before the field. If this changes the index,
    ''' CB_OUT_DIVIDER_SelectedIndexChanged sets this property again with the same value, and since
    ''' the index no longer changes the loop stops there. A value with no matching item makes
    ''' ComboBox.SelectedIndex throw.
    ''' </summary>
    Public Property _OutDivider As UInt16
        Get
            Return OutDivider
        End Get
        Set(ByVal value As UInt16)
            CB_OUT_DIVIDER.SelectedIndex = value
            OutDivider = value
            If IsNothing(Parent_pnl) Then Exit Property

        End Set
    End Property

    ''' <summary>
    ''' Meant to be called after the five output values are loaded. Given 0, 1 or 2, the type stays
    ''' standard only if all five values equal that type's preset text exactly; otherwise it becomes
    ''' the custom type 3, 4 or 5. For example, 0 with up scale "16000.0" becomes 3 and unlocks the
    ''' boxes. A value of 3 to 5 skips every branch and is kept unchanged, without touching the
    ''' combo or the lock.
    ''' </summary>
    Public Property _OutType As UInt16
        Get
            Return Out_Type
        End Get
        Set(ByVal value As UInt16)

            Out_Type = value

            ' This is a text comparison against the getter output, so it depends on ToStringFormat
            ' giving back these exact strings.
            If _OutputDownScale = "4000.0" And _OutputUpScale = "20000.0" And _OutputOverRange = "22000.0" And _OutputUnderRange = "3600.0" And _OutputFaultValue = "3200.0" And value = OutputTypeEnum._4_20_CurrSource Then
                CB_Output_Type.SelectedIndex = 0
                Object_enabled_disabled(True, Color.Silver)
            ElseIf _OutputDownScale = "4000.0" And _OutputUpScale = "20000.0" And _OutputOverRange = "22000.0" And _OutputUnderRange = "3600.0" And _OutputFaultValue = "3200.0" And value = OutputTypeEnum._4_20_CurrSink Then
                CB_Output_Type.SelectedIndex = 1
                Object_enabled_disabled(True, Color.Silver)
            ElseIf _OutputDownScale = "1.0000" And _OutputUpScale = "5.0000" And _OutputOverRange = "5.5000" And _OutputUnderRange = "0.5000" And _OutputFaultValue = "6.0000" And value = OutputTypeEnum._1_5_Voltage Then
                CB_Output_Type.SelectedIndex = 2
                Object_enabled_disabled(True, Color.Silver)

            Else
                If value = OutputTypeEnum._4_20_CurrSource Then
                    Out_Type = 3
                    CB_Output_Type.SelectedIndex = 3
                    Object_enabled_disabled(False, Color.White)
                ElseIf value = OutputTypeEnum._4_20_CurrSink Then
                    Out_Type = 4
                    CB_Output_Type.SelectedIndex = 4
                    Object_enabled_disabled(False, Color.White)
                ElseIf value = OutputTypeEnum._1_5_Voltage Then
                    Out_Type = 5
                    CB_Output_Type.SelectedIndex = 5
                    Object_enabled_disabled(False, Color.White)
                End If
            End If

            ' Runs on the final Out_Type, after any remapping to 3 to 5.
            If IsNothing(Parent_pnl) Then Exit Property
            Select Case _OutType
                Case 0, 1, 3, 4
                    SourceType = SourceTypeEnum.CURRENT
                Case 2, 5
                    SourceType = SourceTypeEnum.VOLTAGE
            End Select

            LB_Update()

        End Set
    End Property

    Public Property _OutputDownScale() As String
        Get
            Return ToStringFormat(Out_down)
        End Get
        Set(ByVal value As String)
            ' The box is rewritten from the stored value, so what the user typed is replaced by
            ' the formatted form.
            Out_down = FromStringFormat(value)
            TXT_OUT_DSCALE.Text = ToStringFormat(Out_down)
        End Set
    End Property


    Public Property _OutputUpScale() As String
        Get
            Return ToStringFormat(Out_up)
        End Get
        Set(ByVal value As String)
            Out_up = FromStringFormat(value)
            TXT_OUT_USCALE.Text = ToStringFormat(Out_up)

        End Set
    End Property

    Public Property _OutputUnderRange() As String
        Get
            Return ToStringFormat(Out_URange)
        End Get
        Set(ByVal value As String)
            Out_URange = FromStringFormat(value)
            TXT_OUT_URANGE.Text = ToStringFormat(Out_URange)
        End Set
    End Property

    Public Property _OutputOverRange() As String
        Get
            Return ToStringFormat(Out_ORange)
        End Get
        Set(ByVal value As String)
            Out_ORange = FromStringFormat(value)
            TXT_OUT_ORANGE.Text = ToStringFormat(Out_ORange)
        End Set
    End Property

    Public Property _OutputFaultValue() As String
        Get
            Return ToStringFormat(Out_Flt_Value)
        End Get
        Set(ByVal value As String)
            Out_Flt_Value = FromStringFormat(value)
            TXT_OUT_FLT_VALUE.Text = ToStringFormat(Out_Flt_Value)
        End Set
    End Property

    Public Property _DFactor() As String
        Get
            Return DFactor
        End Get
        Set(ByVal value As String)
            DFactor = value
            TXT_OUT_DFACTOR.Text = DFactor
        End Set
    End Property

    ''' <summary>
    ''' Unlike the output properties, the raw text goes into the box before parsing, and the getter
    ''' returns the stored FromStringFormat value without reformatting it.
    ''' </summary>
    Public Property _InputDownScale() As String
        Get
            Return In_DownScale
        End Get
        Set(ByVal value As String)
            TXT_IN_DSCALE.Text = value
            In_DownScale = FromStringFormat(value)
        End Set
    End Property

    Public Property _InputUpScale() As String
        Get
            Return In_UpScale
        End Get
        Set(ByVal value As String)
            TXT_IN_USCALE.Text = value
            In_UpScale = FromStringFormat(value)
        End Set
    End Property
#End Region

    ''' <summary>
    ''' SkipAllEvents lets bulk loading change the combo without resetting the values. Standard and
    ''' custom choices write the same presets and differ only in whether the boxes are locked.
    ''' </summary>
    Private Sub CB_Output_Type_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Output_Type.SelectionChangeCommitted

        If SkipAllEvents Then Exit Sub

        VarType = VarTypeEnum.OutputVar

        Select Case CB_Output_Type.SelectedIndex
            Case 0, 1
                Object_enabled_disabled(True, Color.Silver)
                SourceType = SourceTypeEnum.CURRENT
                _OutputDownScale = "4000.0"
                _OutputUpScale = "20000.0"
                _OutputOverRange = "22000.0"
                _OutputUnderRange = "3600.0"
                _OutputFaultValue = "3200.0"
            Case 2
                Object_enabled_disabled(True, Color.Silver)
                SourceType = SourceTypeEnum.VOLTAGE
                _OutputDownScale = "1.0000"
                _OutputUpScale = "5.0000"
                _OutputOverRange = "5.5000"
                _OutputUnderRange = "0.5000"
                _OutputFaultValue = "6.0000"
            Case 3, 4
                Object_enabled_disabled(False, Color.White)
                SourceType = SourceTypeEnum.CURRENT
                _OutputDownScale = "4000.0"
                _OutputUpScale = "20000.0" 'sensore inserito 4-20mA
                _OutputOverRange = "22000.0"
                _OutputUnderRange = "3600.0"
                _OutputFaultValue = "3200.0"
            Case 5
                Object_enabled_disabled(False, Color.White)
                SourceType = SourceTypeEnum.VOLTAGE
                _OutputDownScale = "1.0000"
                _OutputUpScale = "5.0000"
                _OutputOverRange = "5.5000"
                _OutputUnderRange = "0.5000"
                _OutputFaultValue = "6.0000"
        End Select
        ' valore custom tipo uscita
        _OutType = CB_Output_Type.SelectedIndex
    End Sub

    ''' <summary>
    ''' Checks all five output boxes with messages turned off (False), then stores each one back,
    ''' which also reformats its text.
    ''' </summary>
    Private Sub updateTextBox()

        TXT_Limits(TXT_OUT_DSCALE, False, VarTypeEnum.OutputVar)
        _OutputDownScale = TXT_OUT_DSCALE.Text.Trim

        TXT_Limits(TXT_OUT_USCALE, False, VarTypeEnum.OutputVar)
        _OutputUpScale = TXT_OUT_USCALE.Text.Trim

        TXT_Limits(TXT_OUT_ORANGE, False, VarTypeEnum.OutputVar)
        _OutputOverRange = TXT_OUT_ORANGE.Text.Trim

        TXT_Limits(TXT_OUT_URANGE, False, VarTypeEnum.OutputVar)
        _OutputUnderRange = TXT_OUT_URANGE.Text.Trim

        TXT_Limits(TXT_OUT_FLT_VALUE, False, VarTypeEnum.OutputVar)
        _OutputFaultValue = TXT_OUT_FLT_VALUE.Text.Trim


    End Sub

    ''' <summary>
    ''' User changes and changes made by the _OutDivider setter both pass through here, and
    ''' SkipAllEvents blocks both.
    ''' </summary>
    Private Sub CB_OUT_DIVIDER_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_OUT_DIVIDER.SelectedIndexChanged
        If SkipAllEvents Then Exit Sub
        _OutDivider = CB_OUT_DIVIDER.SelectedIndex

    End Sub

#Region "ChangeOut_type for custom voltage and current output"

    ''' <summary>
    ''' Called as (True, Silver) for standard types and (False, White) for custom types. Only the
    ''' five output value boxes are affected; the input and DFactor boxes stay editable.
    ''' </summary>
    Private Sub Object_enabled_disabled(ByVal _ReadOnly As Boolean, ByVal BColor As Color)

        TXT_OUT_DSCALE.ReadOnly = _ReadOnly
        TXT_OUT_USCALE.ReadOnly = _ReadOnly
        TXT_OUT_ORANGE.ReadOnly = _ReadOnly
        TXT_OUT_URANGE.ReadOnly = _ReadOnly
        TXT_OUT_FLT_VALUE.ReadOnly = _ReadOnly

        TXT_OUT_DSCALE.BackColor = BColor
        TXT_OUT_USCALE.BackColor = BColor
        TXT_OUT_ORANGE.BackColor = BColor
        TXT_OUT_URANGE.BackColor = BColor
        TXT_OUT_FLT_VALUE.BackColor = BColor

    End Sub

#End Region

#Region "CheckTextBox"

    ''' <summary>
    ''' Every keystroke is filtered through TXT_Positive_Numbers, which can change e.
    ''' </summary>
    Private Sub TXT_IN_DSCALE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_IN_DSCALE.KeyPress
        TXT_Positive_Numbers(e)

        TextCheck(e)

    End Sub

    Private Sub TXT_IN_USCALE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_IN_USCALE.KeyPress

        TXT_Positive_Numbers(e)

        TextCheck(e)


    End Sub

    Private Sub TXT_OUT_FLT_VALUE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_OUT_FLT_VALUE.KeyPress

        TXT_Positive_Numbers(e)

        TextCheck(e)

    End Sub

    Private Sub TXT_OUT_DFACTOR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_OUT_DFACTOR.KeyPress
        TXT_Positive_Numbers(e)

        TextCheck(e)

    End Sub

    Private Sub TextCheck(ByVal e As System.Windows.Forms.KeyPressEventArgs)

        TXT_Positive_Numbers(e)


    End Sub

#End Region


#Region "ControlMargins"


    ''' <summary>
    ''' The msg flag goes straight to TXT_Limits, so a caller can check the box quietly, while the
    ''' LostFocus handlers pass True.
    ''' </summary>
    Public Sub Update_InDscale(ByVal msg As Boolean)

        TXT_Limits(TXT_IN_DSCALE, msg, VarTypeEnum.InputVar)
        _InputDownScale = TXT_IN_DSCALE.Text.Trim

    End Sub


    Public Sub Update_InUscale(ByVal msg As Boolean)


        TXT_Limits(TXT_IN_USCALE, msg, VarTypeEnum.InputVar)
        _InputUpScale = TXT_IN_USCALE.Text.Trim

    End Sub

    Private Sub TXT_IN_DSCALE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN_DSCALE.LostFocus

        Update_InDscale(True)

    End Sub


    ''' <summary>
    ''' Does the same work as Update_InUscale(True).
    ''' </summary>
    Private Sub TXT_IN_USCALE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN_USCALE.LostFocus


        TXT_Limits(TXT_IN_USCALE, True, VarTypeEnum.InputVar)
        _InputUpScale = TXT_IN_USCALE.Text.Trim


    End Sub

    ''' <summary>
    ''' The order matters: the box text is checked and adjusted first, and only then read back,
    ''' trimmed and stored.
    ''' </summary>
    Private Sub TXT_OUT_DSCALE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OUT_DSCALE.LostFocus


        TXT_Limits(TXT_OUT_DSCALE, True, VarTypeEnum.OutputVar)
        _OutputDownScale = TXT_OUT_DSCALE.Text.Trim

    End Sub

    Private Sub TXT_OUT_USCALE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OUT_USCALE.LostFocus
        TXT_Limits(TXT_OUT_USCALE, True, VarTypeEnum.OutputVar)
        _OutputUpScale = TXT_OUT_USCALE.Text.Trim 'value trimmed

    End Sub

    Private Sub TXT_OUT_URANGE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OUT_URANGE.LostFocus

        TXT_Limits(TXT_OUT_URANGE, True, VarTypeEnum.OutputVar)
        _OutputUnderRange = TXT_OUT_URANGE.Text.Trim


    End Sub


    Private Sub TXT_OUT_ORANGE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OUT_ORANGE.LostFocus
        TXT_Limits(TXT_OUT_ORANGE, True, VarTypeEnum.OutputVar)
        _OutputOverRange = TXT_OUT_ORANGE.Text.Trim

    End Sub

    Private Sub TXT_OUT_FLT_VALUE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OUT_FLT_VALUE.LostFocus

        TXT_Limits(TXT_OUT_FLT_VALUE, True, VarTypeEnum.OutputVar)
        _OutputFaultValue = TXT_OUT_FLT_VALUE.Text.Trim

    End Sub

    ''' <summary>
    ''' Val reads only a leading number with a dot as the decimal mark, so "2,5" becomes 2.5 and "x"
    ''' becomes 0. The Double is stored as its string form.
    ''' </summary>
    Private Sub TXT_OUT_DFACTOR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OUT_DFACTOR.LostFocus

        Dim Value As Object

        ' The comma becomes a dot so that either decimal mark reaches the 0 to 30 check; an empty
        ' box counts as 0. The designer limits this box to two characters.
        Value = Val(TXT_OUT_DFACTOR.Text.Replace(",", "."))
        Limits_check(Value, 0, 30, True)
        _DFactor = Value
    End Sub


    ''' <summary>
    ''' Before a parent is set this does nothing, so the text is stored without being parsed against
    ''' limits.
    ''' </summary>
    Private Sub TXT_Limits(ByRef txt As TextBox, ByVal Msg As Boolean, ByVal Vtype As VarTypeEnum)
        If IsNothing(Parent_pnl) Then Exit Sub

        Txt_Box_Parser(txt, Msg, Vtype)


    End Sub

#End Region


#Region "TOOL TIP"

    ''' <summary>
    ''' Read-only boxes (the standard types) get no new tip. The limits come from
    ''' Out_Type_Extract_Ranges through the shared Lower_limit and Upper_limit, and are shown with
    ''' the sensor unit.
    ''' </summary>
    Private Sub TXT_OUT_DSCALE_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OUT_DSCALE.MouseEnter

        If TXT_OUT_DSCALE.ReadOnly Then Exit Sub

        Out_Type_Extract_Ranges(Lower_limit, Upper_limit)
        Output_ToolTip.SetToolTip(TXT_OUT_DSCALE, ToStringFormat(Lower_limit) & " ÷ " & ToStringFormat(Upper_limit) & " " & GetSensorUnit())

    End Sub

    Private Sub TXT_OUT_USCALE_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OUT_USCALE.MouseEnter

        If TXT_OUT_USCALE.ReadOnly Then Exit Sub

        Out_Type_Extract_Ranges(Lower_limit, Upper_limit)
        Output_ToolTip.SetToolTip(TXT_OUT_USCALE, ToStringFormat(Lower_limit) & " ÷ " & ToStringFormat(Upper_limit) & " " & GetSensorUnit())

    End Sub

    Private Sub TXT_OUT_URANGE_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OUT_URANGE.MouseEnter

        If TXT_OUT_URANGE.ReadOnly Then Exit Sub

        Out_Type_Extract_Ranges(Lower_limit, Upper_limit)
        Output_ToolTip.SetToolTip(TXT_OUT_URANGE, ToStringFormat(Lower_limit) & " ÷ " & ToStringFormat(Upper_limit) & " " & GetSensorUnit())

    End Sub


    Private Sub TXT_OUT_ORANGE_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OUT_ORANGE.MouseEnter

        If TXT_OUT_ORANGE.ReadOnly Then Exit Sub

        Out_Type_Extract_Ranges(Lower_limit, Upper_limit)
        Output_ToolTip.SetToolTip(TXT_OUT_ORANGE, ToStringFormat(Lower_limit) & " ÷ " & ToStringFormat(Upper_limit) & " " & GetSensorUnit())

    End Sub

    Private Sub TXT_OUT_FLT_VALUE_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OUT_FLT_VALUE.MouseEnter

        If TXT_OUT_FLT_VALUE.ReadOnly Then Exit Sub

        Out_Type_Extract_Ranges(Lower_limit, Upper_limit)
        Output_ToolTip.SetToolTip(TXT_OUT_FLT_VALUE, ToStringFormat(Lower_limit) & " ÷ " & ToStringFormat(Upper_limit) & " " & GetSensorUnit())

    End Sub

    ''' <summary>
    ''' ToolTipTitle belongs to the whole Output_ToolTip, so after this runs the "Allowed Values"
    ''' title also shows on the output box tips, which never set a title themselves. Input limits
    ''' are shown raw, with no ToStringFormat, followed by "Div".
    ''' </summary>
    Private Sub TXT_IN_DSCALE_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN_DSCALE.MouseEnter

        Output_ToolTip.ToolTipTitle = "Allowed Values"
        In_Extract_Ranges(Lower_limit, Upper_limit)
        Output_ToolTip.SetToolTip(TXT_IN_DSCALE, Lower_limit & " ÷ " & Upper_limit & " Div")

    End Sub

    Private Sub TXT_IN_USCALE_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN_USCALE.MouseEnter

        Output_ToolTip.ToolTipTitle = "Allowed Values"

        In_Extract_Ranges(Lower_limit, Upper_limit)
        Output_ToolTip.SetToolTip(TXT_IN_USCALE, Lower_limit & " ÷ " & Upper_limit & " Div")

    End Sub


    ''' <summary>
    ''' A fixed text that matches the 0 to 30 bounds passed to Limits_check on LostFocus.
    ''' </summary>
    Private Sub TXT_OUT_DFACTOR_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OUT_DFACTOR.MouseEnter

        Output_ToolTip.ToolTipTitle = "Allowed Values"

        Output_ToolTip.SetToolTip(TXT_OUT_DFACTOR, "0 to 30")

    End Sub

#End Region

End Class
