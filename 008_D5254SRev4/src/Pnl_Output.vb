' Holds one analog output's settings: input downscale and upscale, output downscale, upscale,
' under range, over range, fault value, fault enable and sink/source type, each kept as a string
' or enum and mirrored into its text box. When a text box is left, its value goes through
' Txt_Box_Parser and is stored through the matching property, then the related range check runs.
' Choosing a type in the combo box fills in preset output values, then resolves the actual type
' from those values. Check runs all range checks before the settings are used, and OnAnyChange
' tells the owner that something was edited.
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Globalization

Public Class Pnl_Output

    Private OutputId As String
    Private UnitOfMeasure As String
    ''' <summary>
    ''' Prefix for the input labels; UpdatingFields joins it with the unit of measure.
    ''' </summary>
    Private InLow As String = "IN"
    Private InHigh As String = "IN"
    ''' <summary>
    ''' Late-bound owner panel: the code calls its ChartUpdating method and reads its Input_type
    ''' member. While it is Nothing, the input setters skip the chart update, but the input parse
    ''' and tooltip routines still dereference it.
    ''' </summary>
    Private Parent_pnl As Object = Nothing
    Private In_down As String 'Input downscale
    Private In_up As String 'Input upscale
    Private Out_down As String 'Output downscale
    Private Out_up As String 'Output upscale
    Private Out_URange As String 'Output under range
    Private Out_ORange As String 'Output over range
    Private Out_Flt_Value As String 'Output fault value
    ''' <summary>
    ''' Its values 0 and 1 line up with CheckState Unchecked and Checked, so the two convert into
    ''' each other directly in the checkbox handler and the property setter.
    ''' </summary>
    Private Out_Flt As OutputFault 'Output fault enablrd(active)\disabled(inactive)
    Private Out_Type As OutputType 'Output type (4-20 ; 0-20 ; custom)

    Public Enum OutputFault
        Incative = 0
        Active = 1
    End Enum
    ''' <summary>
    ''' The numeric values double as CB_Output_Type item indexes. The _OutputType setter writes the
    ''' enum into SelectedIndex, and the combo handler groups indexes 0/3, 1/4 and 2/5 as the 4-20,
    ''' 0-20 and custom presets.
    ''' </summary>
    Public Enum OutputType
        Sink_4_20 = 0
        Sink_0_20 = 1
        Sink_Custom = 2
        Source_4_20 = 3
        Source_0_20 = 4
        SourceCustom = 5
    End Enum
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub


    Public Sub delme()


    End Sub
    ''' <summary>
    ''' Properties are assigned one by one, and the _OutputType setter reads the output values
    ''' already stored. Here the fault value is 0, not 3200, so no preset matches during this call.
    ''' The closing Object_enabled_disabled call then makes the output fields read-only and silver
    ''' whatever the type setter chose.
    ''' </summary>
    Public Sub Initialization()
        _InputDownScale = 0
        _InputUpScale = 0
        _OutputDownScale = 0
        _OutputFault = OutputFault.Incative
        _OutputFaultValue = 0
        _OutputId = "Output"
        _OutputOverRange = 0
        _OutputType = OutputType.Sink_4_20
        _OutputUnderRange = 0
        _OutputUpScale = 0
        _UnitOfMeasure = "[µA]"
        Object_enabled_disabled(True, Color.Silver)

    End Sub
    ''' <summary>
    ''' Runs the checks in order and stops at the first failure, so at most one message box appears
    ''' per call. Double.Parse throws if any stored value is Nothing or not a number in en-US
    ''' format, so Initialization or the setters must run first.
    ''' </summary>
    Public Function Check() As Boolean
        If Input_upscale_check() = False Then Return False
        If Input_downscale_check() = False Then Return False
        If Output_upscale_downscale_check() = False Then Return False
        If Output_under_range_check() = False Then Return False
        If Output_Over_range_check() = False Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Raised for LostFocus on the text boxes, a committed combo selection and a mouse click on the
    ''' fault checkbox. Toggling the checkbox with the keyboard does not raise it.
    ''' </summary>
    Public Event OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs)
    Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            TXT_InputLow.LostFocus, _
            TXT_InputHigh.LostFocus, _
            TXT_UnderRange.LostFocus, _
            TXT_OverRange.LostFocus, _
            CB_Output_Type.SelectionChangeCommitted, _
            CBOX_OutOfRange.MouseClick, _
            TXT_FaultOutputValue.LostFocus, _
            TXT_OutputHigh.LostFocus, _
            TXT_OutputLow.LostFocus

        RaiseEvent OnAnyChange(sender, e)

    End Sub

    Public Property _Parent As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            Parent_pnl = value
        End Set
        'Il Property Get specifica il codice da eseguire quando il valore della proprietà viene recuperato
        'Il Property Set viene utilizzato al momento dell'assegnazione di un valore alla proprietà. Utilizza una 
        'parola chiave implicita denominata "value" per rappresentare il nuovo valore assegnato.
    End Property
    Public Property _OutputId As String
        Get
            Return OutputId
        End Get
        Set(ByVal value As String)
            OutputId = value
            GB_Output.Text = OutputId
        End Set
    End Property

    ''' <summary>
    ''' Setting the unit also rewrites both input labels through UpdatingFields.
    ''' </summary>
    Public Property _UnitOfMeasure As String
        Get
            Return UnitOfMeasure
        End Get
        Set(ByVal value As String)
            UnitOfMeasure = value
            UpdatingFields()
        End Set
    End Property
    ''' <summary>
    ''' Besides storing the value and showing it, this setter asks the owner panel to redraw its
    ''' chart. Only the two input scale setters do this.
    ''' </summary>
    Public Property _InputDownScale As String
        Get
            Return In_down
        End Get
        Set(value As String)
            In_down = value
            TXT_InputLow.Text = In_down

            If IsNothing(Me._Parent) = False Then Me._Parent.ChartUpdating()

        End Set
    End Property
    Public Property _InputUpScale As String
        Get
            Return In_up
        End Get
        Set(value As String)
            In_up = value
            TXT_InputHigh.Text = In_up

            If IsNothing(Me._Parent) = False Then Me._Parent.ChartUpdating()

        End Set
    End Property
    ''' <summary>
    ''' Output values are stored as strings but compared with numbers in the _OutputType setter, so
    ''' they must hold numeric text for those comparisons.
    ''' </summary>
    Public Property _OutputDownScale As String
        Get
            Return Out_down
        End Get
        Set(value As String)
            Out_down = value
            TXT_OutputLow.Text = Out_down
        End Set
    End Property
    Public Property _OutputUpScale As String
        Get
            Return Out_up
        End Get
        Set(value As String)
            Out_up = value
            TXT_OutputHigh.Text = Out_up
        End Set
    End Property
    Public Property _OutputUnderRange As String
        Get
            Return Out_URange
        End Get
        Set(value As String)
            Out_URange = value
            TXT_UnderRange.Text = Out_URange
        End Set
    End Property
    Public Property _OutputOverRange As String
        Get
            Return Out_ORange
        End Get
        Set(value As String)
            Out_ORange = value
            TXT_OverRange.Text = Out_ORange
        End Set
    End Property
    Public Property _OutputFaultValue As String
        Get
            Return Out_Flt_Value
        End Get
        Set(value As String)
            Out_Flt_Value = value
            TXT_FaultOutputValue.Text = Out_Flt_Value
        End Set
    End Property
    ''' <summary>
    ''' Assigning Checked raises CheckedChanged only when the state actually changes, so the handler
    ''' writing back here does not loop.
    ''' </summary>
    Public Property _OutputFault As OutputFault
        Get
            Return Out_Flt
        End Get
        Set(value As OutputFault)
            Out_Flt = value
            CBOX_OutOfRange.Checked = Out_Flt
        End Set
    End Property
    ''' <summary>
    ''' The value passed in selects a family, not the final type: Sink_4_20 means sink and Sink_0_20
    ''' means source. The final type is taken from the stored values. For example, the sink family
    ''' with 4000, 20000, 20800, 3600 and fault value 3200, and a read-only low field, yields
    ''' Sink_4_20. Any other combination yields the family's custom type and makes the fields
    ''' editable.
    ''' </summary>
    Public Property _OutputType As OutputType
        Get
            Return Out_Type
        End Get
        Set(value As OutputType)


            ' The ReadOnly test means that once the fields are editable, a preset match is
            ' impossible. Any other value passed in leaves Out_Type unchanged.
            Select Case value
                Case OutputType.Sink_4_20
                    If _OutputDownScale = 0 And _
                    _OutputUpScale = 20000 And _
                    _OutputOverRange = 20800 And _
                    _OutputUnderRange = 0 And _
                    _OutputFaultValue = 3200 And _
                    TXT_OutputLow.ReadOnly = True Then


                        Out_Type = OutputType.Sink_0_20
                        Object_enabled_disabled(True, Color.Silver)

                    ElseIf _OutputDownScale = 4000 And _
                    _OutputUpScale = 20000 And _
                    _OutputOverRange = 20800 And _
                    _OutputUnderRange = 3600 And _
                    _OutputFaultValue = 3200 And _
                    TXT_OutputLow.ReadOnly = True Then
                        Out_Type = OutputType.Sink_4_20
                        Object_enabled_disabled(True, Color.Silver)
                    Else
                        Out_Type = OutputType.Sink_Custom
                        Object_enabled_disabled(False, Color.White)
                    End If
                Case OutputType.Sink_0_20
                    If _OutputDownScale = 0 And _
                   _OutputUpScale = 20000 And _
                   _OutputOverRange = 20800 And _
                   _OutputUnderRange = 0 And _
                   _OutputFaultValue = 3200 And _
                   TXT_OutputLow.ReadOnly = True Then

                        Out_Type = OutputType.Source_0_20
                        Object_enabled_disabled(True, Color.Silver)

                    ElseIf _OutputDownScale = 4000 And _
                                         _OutputUpScale = 20000 And _
                                         _OutputOverRange = 20800 And _
                                         _OutputUnderRange = 3600 And _
                                         _OutputFaultValue = 3200 And _
                                         TXT_OutputLow.ReadOnly = True Then
                        Out_Type = OutputType.Source_4_20
                        Object_enabled_disabled(True, Color.Silver)
                    Else
                        Out_Type = OutputType.SourceCustom
                        Object_enabled_disabled(False, Color.White)
                    End If
                Case Else
            End Select
            ' A changed index re-enters CB_Output_Type_SelectedIndexChanged, which calls this
            ' setter again. The recursion ends once the resolved type equals the current index.
            CB_Output_Type.SelectedIndex = _OutputType
            Refresh()

        End Set
    End Property
    ''' <summary>
    ''' CheckState is 0 or 1 here (Unchecked or Checked) and maps directly onto OutputFault.
    ''' </summary>
    Private Sub CBOX_OutOfRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBOX_OutOfRange.CheckedChanged
        _OutputFault = CBOX_OutOfRange.CheckState

    End Sub

    ''' <summary>
    ''' Txt_Box_Parser validates the text box against the range chosen by the owner's Input_type.
    ''' Only on success is the trimmed text stored, which also rewrites the box and updates the
    ''' chart.
    ''' </summary>
    Private Sub InputLow(ByVal Msg As Boolean)
        Dim K As Boolean = Txt_Box_Parser(TXT_InputLow, Msg, Parent_pnl.Input_type, Structures.InputRanges)
        If K = True Then _InputDownScale = TXT_InputLow.Text.Trim
    End Sub
    ''' <summary>
    ''' Runs on Leave, separately from the LostFocus handler that raises OnAnyChange. The parsed
    ''' value is stored first so the equality check reads the new downscale.
    ''' </summary>
    Private Sub TXT_InputLow_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_InputLow.Leave

        InputLow(True)
        Input_downscale_check()
    End Sub
    Private Sub TXT_InputHigh_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_InputHigh.Leave
        InputHigh(True)
        Input_upscale_check()
    End Sub
    Private Sub TXT_OutputLow_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_OutputLow.Leave
        Output_low(True)
        Output_upscale_downscale_check()
    End Sub
    Private Sub TXT_OutputHigh_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_OutputHigh.Leave
        Output_high(True)
        Output_upscale_downscale_check()
    End Sub
    Private Sub TXT_UnderRange_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_UnderRange.Leave
        URange(True)
        Output_under_range_check()
    End Sub

    Private Sub TXT_OverRange_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_OverRange.Leave
        ORange(True)
        Output_Over_range_check()
    End Sub

    ''' <summary>
    ''' No range check follows, since no check compares the fault value with the other values.
    ''' </summary>
    Private Sub TXT_FaultOutputValue_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_FaultOutputValue.Leave
        Flt_out(True)

    End Sub

    Private Sub InputHigh(ByVal Msg As Boolean)
        Dim K As Boolean = Txt_Box_Parser(TXT_InputHigh, Msg, Parent_pnl.Input_type, Structures.InputRanges)
        If K = True Then _InputUpScale = TXT_InputHigh.Text.Trim
    End Sub
    ''' <summary>
    ''' Output fields are checked against the Output_current_values table, each using its own Value
    ''' selector.
    ''' </summary>
    Private Sub Output_low(ByVal Msg As Boolean)
        Dim K As Boolean = Txt_Box_Parser(TXT_OutputLow, Msg, Value.Downscale, Structures.Output_current_values)
        If K = True Then _OutputDownScale = TXT_OutputLow.Text.Trim

    End Sub
    Private Sub Output_high(ByVal Msg As Boolean)
        Dim K As Boolean = Txt_Box_Parser(TXT_OutputHigh, Msg, Value.Upscale, Structures.Output_current_values)
        If K = True Then _OutputUpScale = TXT_OutputHigh.Text.Trim
    End Sub
    Private Sub URange(ByVal Msg As Boolean)
        Dim K As Boolean = Txt_Box_Parser(TXT_UnderRange, Msg, Value.Underrange, Structures.Output_current_values)
        If K = True Then _OutputUnderRange = TXT_UnderRange.Text.Trim
    End Sub
    Private Sub ORange(ByVal Msg As Boolean)
        Dim K As Boolean = Txt_Box_Parser(TXT_OverRange, Msg, Value.Overrange, Structures.Output_current_values)
        If K = True Then _OutputOverRange = TXT_OverRange.Text.Trim
    End Sub
    Private Sub Flt_out(ByVal Msg As Boolean)
        Dim K As Boolean = Txt_Box_Parser(TXT_FaultOutputValue, Msg, Value.Flt_Value, Structures.Output_current_values)
        If K = True Then _OutputFaultValue = TXT_FaultOutputValue.Text.Trim
    End Sub

    ''' <summary>
    ''' The first Select fills in the preset output values for 0-20 or 4-20, or unlocks the fields
    ''' for custom. The second passes Sink_4_20 for indexes 0 to 2 and Sink_0_20 for 3 to 5, so the
    ''' setter can resolve the exact type. Example: index 4 sets 0, 20000, 20800 and 0, then
    ''' resolves Source_0_20 only if the fault value is 3200; otherwise it resolves SourceCustom and
    ''' moves the index to 5. The fault value itself is never set here.
    ''' </summary>
    Private Sub CB_Output_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Output_Type.SelectedIndexChanged
        Select Case CB_Output_Type.SelectedIndex
            Case 1, 4
                Object_enabled_disabled(True, Color.Silver)
                _OutputDownScale = 0
                _OutputUpScale = 20000
                _OutputOverRange = 20800
                _OutputUnderRange = 0
            Case 0, 3
                Object_enabled_disabled(True, Color.Silver)
                _OutputDownScale = 4000
                _OutputUpScale = 20000
                _OutputOverRange = 20800
                _OutputUnderRange = 3600

            Case 2, 5
                Object_enabled_disabled(False, Color.White)
        End Select
        Select Case CB_Output_Type.SelectedIndex

            Case Is < 3
                _OutputType = OutputType.Sink_4_20
            Case Else
                _OutputType = OutputType.Sink_0_20
        End Select

    End Sub

    ''' <summary>
    ''' Re-parses every field with the Msg flag False, where the Leave handlers pass True. Range
    ''' checks are not run; Check does that.
    ''' </summary>
    Public Sub Parameters_check()
        InputLow(False)
        InputHigh(False)
        Output_low(False)
        Output_high(False)
        URange(False)
        ORange(False)
        Flt_out(False)
    End Sub

    ''' <summary>
    ''' The parameter sets ReadOnly, so True locks the four output fields. The fault value and input
    ''' fields are not affected.
    ''' </summary>
    Private Sub Object_enabled_disabled(ByVal _enabled As Boolean, ByVal BColor As Color)
        TXT_OutputLow.ReadOnly = _enabled
        TXT_OutputHigh.ReadOnly = _enabled
        TXT_UnderRange.ReadOnly = _enabled
        TXT_OverRange.ReadOnly = _enabled

        TXT_OutputLow.BackColor = BColor
        TXT_OutputHigh.BackColor = BColor
        TXT_UnderRange.BackColor = BColor
        TXT_OverRange.BackColor = BColor

    End Sub

    ''' <summary>
    ''' Both labels use the same "IN" prefix followed by the current unit.
    ''' </summary>
    Private Sub UpdatingFields()

        LB_InputLow.Text = ""
        LB_InputHigh.Text = ""

        LB_InputLow.Text = InLow & " " & _UnitOfMeasure
        LB_InputHigh.Text = InHigh & " " & _UnitOfMeasure

    End Sub

    ''' <summary>
    ''' The tooltip shows X and Y of the PointF from _GetRange, joined with ÷ and followed by the
    ''' unit of measure.
    ''' </summary>
    Private Sub TXT_InputLow_MouseEnter(sender As Object, e As EventArgs) Handles TXT_InputLow.MouseEnter

        Dim Msg As PointF = _GetRange(Parent_pnl.Input_type, Structures.InputRanges)
        Output_ToolTip.SetToolTip(TXT_InputLow, Msg.X & " ÷ " & Msg.Y & " " & _UnitOfMeasure)
    End Sub
    Private Sub TXT_InputHigh_MouseEnter(sender As Object, e As EventArgs) Handles TXT_InputHigh.MouseEnter
        Dim Msg As PointF = _GetRange(Parent_pnl.Input_type, Structures.InputRanges)
        Output_ToolTip.SetToolTip(TXT_InputHigh, Msg.X & " ÷ " & Msg.Y & " " & _UnitOfMeasure)

    End Sub

    ''' <summary>
    ''' Read-only preset fields get no new tooltip. One set earlier while the field was editable
    ''' stays attached to the control.
    ''' </summary>
    Private Sub TXT_OutputLow_MouseEnter(sender As Object, e As EventArgs) Handles TXT_OutputLow.MouseEnter
        If TXT_OutputLow.ReadOnly = True Then Exit Sub
        Dim Msg As PointF = _GetRange(Global_module.Value.Downscale, Structures.Output_current_values)
        Output_ToolTip.SetToolTip(TXT_OutputLow, Msg.X & " ÷ " & Msg.Y & " mA")
    End Sub
    Private Sub TXT_OutputHigh_MouseEnter(sender As Object, e As EventArgs) Handles TXT_OutputHigh.MouseEnter
        If TXT_OutputHigh.ReadOnly = True Then Exit Sub
        Dim Msg As PointF = _GetRange(Global_module.Value.Upscale, Structures.Output_current_values)
        Output_ToolTip.SetToolTip(TXT_OutputHigh, Msg.X & " ÷ " & Msg.Y & " mA")
    End Sub

    Private Sub TXT_UnderRange_MouseEnter(sender As Object, e As EventArgs) Handles TXT_UnderRange.MouseEnter
        If TXT_UnderRange.ReadOnly = True Then Exit Sub
        Dim Msg As PointF = _GetRange(Global_module.Value.Underrange, Structures.Output_current_values)
        Output_ToolTip.SetToolTip(TXT_UnderRange, Msg.X & " ÷ " & Msg.Y & " mA")
    End Sub

    Private Sub TXT_OverRange_MouseEnter(sender As Object, e As EventArgs) Handles TXT_OverRange.MouseEnter
        If TXT_OverRange.ReadOnly = True Then Exit Sub
        Dim Msg As PointF = _GetRange(Global_module.Value.Overrange, Structures.Output_current_values)
        Output_ToolTip.SetToolTip(TXT_OverRange, Msg.X & " ÷ " & Msg.Y & " mA")
    End Sub

    Private Sub TXT_FaultOutputValue_MouseEnter(sender As Object, e As EventArgs) Handles TXT_FaultOutputValue.MouseEnter
        Dim Msg As PointF = _GetRange(Global_module.Value.Flt_Value, Structures.Output_current_values)
        Output_ToolTip.SetToolTip(TXT_FaultOutputValue, Msg.X & " ÷ " & Msg.Y & " mA")
    End Sub

    ''' <summary>
    ''' The en-US culture makes "." the decimal separator whatever the machine's regional settings
    ''' are. Only equal values are rejected, so a downscale above the upscale is accepted.
    ''' </summary>
    Private Function Input_upscale_check() As Boolean
        Dim Prov As Double = Double.Parse(_InputDownScale, New CultureInfo("en-US"))
        Dim Prov1 As Double = Double.Parse(_InputUpScale, New CultureInfo("en-US"))
        If Prov = Prov1 Then
            MsgBox("Downscale and upscale values mustn't be equal. " & vbNewLine & _
            "Please verify inserted values on output configuration tab and retry. ", MsgBoxStyle.Critical, "Upscale value")

            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs the same equality test as Input_upscale_check, with a different message box caption.
    ''' </summary>
    Private Function Input_downscale_check() As Boolean
        Dim Prov As Double = Double.Parse(_InputDownScale, New CultureInfo("en-US"))
        Dim Prov1 As Double = Double.Parse(_InputUpScale, New CultureInfo("en-US"))
        If Prov = Prov1 Then

            MsgBox("Downscale and upscale values mustn't be equal. " & vbNewLine & _
            "Please verify inserted values on output configuration tab and retry.", MsgBoxStyle.Critical, "Downscale value")

            Return False
        End If
        Return True
    End Function

    Private Function Output_upscale_downscale_check() As Boolean
        Dim Prov As Double = Double.Parse(_OutputDownScale, New CultureInfo("en-US"))
        Dim Prov1 As Double = Double.Parse(_OutputUpScale, New CultureInfo("en-US"))

        If Prov = Prov1 Then
            MsgBox("Downscale and upscale values mustn't be equal. " & vbNewLine & _
            "Please verify inserted values on output configuration tab and retry.", MsgBoxStyle.Critical, "Output upscale\downscale")

            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Using Math.Min allows reversed scaling. For example, with downscale 4000 and upscale 20000,
    ''' an under range of 3600 passes and 4100 fails. With downscale 20000 and upscale 4000, the
    ''' same limit of 4000 applies.
    ''' </summary>
    Private Function Output_under_range_check() As Boolean
        Dim Out_down As Double = Double.Parse(_OutputDownScale, New CultureInfo("en-US"))
        Dim up As Double = Double.Parse(_OutputUpScale, New CultureInfo("en-US"))
        Dim Under As Double = Double.Parse(_OutputUnderRange, New CultureInfo("en-US"))

        If Under > Math.Min(Out_down, up) Then
            MsgBox("Under range must be equal or lower than upscale and downascale values. " & vbNewLine & _
            "Please verify inserted values on output configuration tab and retry.", MsgBoxStyle.Critical, "Under range value")

            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The mirror of the under range rule, using Math.Max. For example, with downscale 4000 and
    ''' upscale 20000, an over range of 20800 passes and 19000 fails.
    ''' </summary>
    Private Function Output_Over_range_check() As Boolean
        Dim Out_down As Double = Double.Parse(_OutputDownScale, New CultureInfo("en-US"))
        Dim up As Double = Double.Parse(_OutputUpScale, New CultureInfo("en-US"))
        Dim Over As Double = Double.Parse(_OutputOverRange, New CultureInfo("en-US"))
        If Over < Math.Max(Out_down, up) Then
            MsgBox("Over range must be equal or greater than upscale and downascale values. " & vbNewLine & _
            "Please verify inserted values on output configuration tab and retry.", MsgBoxStyle.Critical, "Over range value")

            Return False
        End If
        Return True
    End Function

End Class
