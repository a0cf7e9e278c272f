' Edits the configuration of one analog input as a WinForms panel: input type (current or
' voltage), linear or square-root conversion, module tag, and optional low/high thresholds that
' are only enabled when out-of-range checking is on. Property setters keep the private fields and
' the on-screen controls in step. Setting the input type sets off a chain: it picks the unit,
' relabels the threshold captions, selects the combo entry and asks the parent panel to refresh.
' User edits come back through the same properties and raise OnAnyChange or Input_Type for the
' containing panel. Parent must be assigned before the threshold, tooltip or combo handlers run,
' because they call it late-bound.
#Region " Imports"

Imports System.Globalization

#End Region

Public Class Pnl_Input

#Region " Declarations "


    Private InputId As String

    Private InputType As InType
    Private InputConversion As InConversion
    Private UnitOfMeasure As String

    ''' <summary>
    ''' Caption prefixes that UpdatingFields joins with the current unit, e.g. "Low  threshold [V]".
    ''' </summary>
    Private LowThreshold As String = "Low  threshold"
    Private HighThreshold As String = "High threshold"

    Private ModuleTag As String
    ''' <summary>
    ''' Holds 0 or 1, mirrored by CBOX_OutOfRange.
    ''' </summary>
    Private OutOfRange As Byte
    Private LowThr As String
    Private HighThr As String
    ''' <summary>
    ''' InputTypes and Unit are indexed by the InType value: CURRENT (0) gives "0/4 ÷ 20 mA" and
    ''' "[µA]", VOLT (1) gives "± 12V" and "[V]".
    ''' </summary>
    Private InputTypes() As String = {"0/4 ÷ 20 mA", "± 12V"}
    ''' <summary>
    ''' Late-bound owner panel; this code calls its UpdatingFields, FormattingValues, Input_type and
    ''' Pnl_Debug members.
    ''' </summary>
    Private Parent_pnl As Object = Nothing
    Private Unit() As String = {"[µA]", "[V]"}
    Private In_Conversion As Byte
#End Region

#Region "Inizialization "

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region " Events "

#Region "New Events"
    Event OnAnyChange(sender As Object, e As EventArgs)
    Event InputRange(ByVal sender As Object, ByVal e As EventArgs)
    Event Input_Type(ByVal sender As Object, ByVal e As EventArgs)

#End Region

#Region "Raise Events"


    ''' <summary>
    ''' A committed combo selection is handled here and also by Pnl_InTypeChange and
    ''' CB_InputType_SelectionChangeCommitted.
    ''' </summary>
    Sub Pnl_OnAnyChange(sender As Object, e As EventArgs) Handles TXT_LowThreshold.LostFocus, TXT_HighThreshold.LostFocus, TXT_Tag.LostFocus, CB_InputType.SelectionChangeCommitted, CBOX_OutOfRange.MouseClick
        RaiseEvent OnAnyChange(sender, e)
    End Sub

    Sub Pnl_InTypeChange(sender As Object, e As EventArgs) Handles CB_InputType.SelectionChangeCommitted
        ' The index is converted implicitly to InType, and the assignment runs the full _InputType
        ' setter chain.
        _InputType = Me.CB_InputType.SelectedIndex
        RaiseEvent Input_Type(sender, e)
    End Sub


#End Region

#End Region

#Region " Procedures & Functions "


    Public Enum InType
        CURRENT
        VOLT
        MILLIVOLT
    End Enum

    Public Enum InConversion
        Linear
        Sqrt
    End Enum

    ''' <summary>
    ''' _InputType is assigned while Parent_pnl is still set, so an existing parent is notified
    ''' before being cleared. The numeric zeros are converted to the threshold text "0".
    ''' </summary>
    Public Sub Initialization()
        _HighThr = 0
        _InputId = "Input"
        _InputType = InType.CURRENT
        _LowThr = 0
        _ModuleTag = "D5254S"
        _OutOfRange = 0
        _Parent = Nothing
        _UnitOfMeasure = ""
    End Sub

#Region " Parent"

    Public Property _Parent As Object
        Get
            Return Parent_pnl
        End Get
        Set(value As Object)
            Parent_pnl = value
            Me.Refresh()
        End Set
    End Property

#End Region

#Region " InputId"


    Public Property _InputId As String
        Get
            Return InputId
        End Get
        Set(value As String)
            InputId = value
            Me.GB_Input.Text = InputId
            Me.Refresh()
        End Set
    End Property

#End Region

#Region " _UnitOfMeasure"

    ' [µA]   [V]

    Public Property _UnitOfMeasure As String
        Get
            Return UnitOfMeasure
        End Get
        Set(value As String)

            UnitOfMeasure = value

            ' Rebuilds both threshold captions so they show the new unit.
            UpdatingFields()

            Me.Refresh()
        End Set
    End Property

#End Region

#Region " _InputType"


    Public Property _InputType As InType
        Get
            Return InputType
        End Get
        Set(value As InType)
            ' Stored first because UpdatingRanges reads _InputType back to choose the unit.
            InputType = value
            UpdatingRanges()
            Select Case value
                Case InType.CURRENT
                    Me.LB_Selected_range.Text = Me.InputTypes(value)

                Case InType.VOLT
                    Me.LB_Selected_range.Text = Me.InputTypes(value)

            End Select

            ' A programmatic SelectedIndex change does not raise SelectionChangeCommitted, so this
            ' does not loop back into the commit handlers.
            Me.CB_InputType.SelectedIndex = value

            ' Sets the unit again from the Unit array; for CURRENT and VOLT this is the same value
            ' UpdatingRanges chose.
            _UnitOfMeasure = Unit(_InputType)

            ' The parent's fields and formatting are refreshed only when a parent is attached.
            If Not IsNothing(Me.Parent_pnl) Then
                Me.Parent_pnl.UpdatingFields()
                Me.Parent_pnl.FormattingValues()
            End If

            Me.Refresh()

        End Set
    End Property

    ''' <summary>
    ''' Checking a radio button raises its CheckedChanged, which calls this setter again with the
    ''' same value. A button that is already checked raises nothing more, so the cycle ends.
    ''' </summary>
    Property _InputConversion As InConversion
        Get
            Return Me.In_Conversion
        End Get
        Set(value As InConversion)
            In_Conversion = value
            Select Case In_Conversion
                Case 0
                    Me.RB_IN_LINEAR.Checked = True
                Case 1
                    Me.RB_IN_SQRT.Checked = True
            End Select

        End Set
    End Property


#End Region

#Region " _InputConversion"


#End Region

#Region " ModuleTag"

    Public Property _ModuleTag As String
        Get
            Return ModuleTag
        End Get
        Set(value As String)
            ModuleTag = value
            Me.TXT_Tag.Text = ModuleTag
            Me.Refresh()
        End Set
    End Property
#End Region

#Region " OutOfRange"


    Public Property _OutOfRange As Byte
        Get
            Return OutOfRange
        End Get
        Set(value As Byte)

            OutOfRange = value
            Me.CBOX_OutOfRange.Checked = value
            Me.Refresh()
        End Set
    End Property


#End Region

#Region " LowThr"

    Public Property _LowThr As String
        Get
            Return LowThr
        End Get
        Set(value As String)
            LowThr = value
            Me.TXT_LowThreshold.Text = value
            Me.Refresh()
        End Set
    End Property
#End Region

#Region " _HighThr"

    Public Property _HighThr As String
        Get
            Return HighThr
        End Get
        Set(value As String)
            HighThr = value
            Me.TXT_HighThreshold.Text = value
            Me.Refresh()
        End Set
    End Property
#End Region

#Region "_InputRange"
    ''' <summary>
    ''' The setter ignores its value. The getter returns the selected combo text, a space, then the
    ''' InputTypes text for _InputType; it returns an empty string when no item is selected.
    ''' </summary>
    Property _InputRange As String
        Set(value As String)

        End Set
        Get
            If Not IsNothing(Me.CB_InputType.SelectedItem) Then
                Select Case Me.CB_InputType.SelectedIndex

                    Case 0

                        Return Me.CB_InputType.SelectedItem.ToString() + " " + Me.InputTypes(_InputType)

                    Case 1

                        Return Me.CB_InputType.SelectedItem.ToString() + " " + Me.InputTypes(_InputType)


                End Select
            End If
            Return ""
        End Get
    End Property

#End Region



    ''' <summary>
    ''' Threshold ordering is validated only while out-of-range checking is enabled; otherwise the
    ''' panel always passes.
    ''' </summary>
    Public Function Check() As Boolean

        If Me.CBOX_OutOfRange.CheckState = CheckState.Checked Then
            If Not OutOfRange_Check() Then Return False
        End If


        Return True

    End Function
    Private Sub UpdatingFields()
        LB_LowThreshold.Text = LowThreshold + " " + _UnitOfMeasure
        LB_HighThreshold.Text = HighThreshold + " " + _UnitOfMeasure
    End Sub
    ''' <summary>
    ''' Any type other than CURRENT gets "[V]"; assigning the unit also relabels the captions.
    ''' </summary>
    Private Sub UpdatingRanges()
        Select Case _InputType
            Case InType.CURRENT
                _UnitOfMeasure = "[µA]"

            Case Else
                _UnitOfMeasure = "[V]"
        End Select
    End Sub
    Private Sub RB_IN_LINEAR_CheckedChanged(sender As Object,
     e As EventArgs) Handles RB_IN_LINEAR.CheckedChanged
        If RB_IN_LINEAR.Checked Then
            _InputConversion = InConversion.Linear
        End If
    End Sub

    Private Sub RB_IN_SQRT_CheckedChanged(sender As Object,
                                     e As EventArgs) Handles RB_IN_SQRT.CheckedChanged

        If RB_IN_SQRT.Checked Then
            _InputConversion = InConversion.Sqrt
        End If
    End Sub

    ''' <summary>
    ''' The setter writes Checked back with the same state, so no further CheckedChanged follows.
    ''' Enabling or disabling the threshold controls follows the checkbox.
    ''' </summary>
    Private Sub CBOX_OutOfRange_CheckedChanged(sender As Object, e As EventArgs) Handles CBOX_OutOfRange.CheckedChanged

        Select Case Me.CBOX_OutOfRange.Checked

            Case True
                Me._OutOfRange = 1
                Call Object_enabled_disabled(True)

            Case False
                Me._OutOfRange = 0
                Call Object_enabled_disabled(False)

        End Select

    End Sub
    ''' <summary>
    ''' Msg is forwarded to Txt_Box_Parser together with the parent's input type and
    ''' Structures.InputRanges. The trimmed text is stored only when the parser returns True, so
    ''' rejected text leaves the previous _LowThr.
    ''' </summary>
    Private Sub Low_Thr(ByVal Msg As Boolean)

        If Txt_Box_Parser(TXT_LowThreshold, Msg, Me.Parent_pnl.Input_type, Structures.InputRanges) Then
            _LowThr = TXT_LowThreshold.Text.Trim()
        End If

    End Sub
    ''' <summary>
    ''' Bound to Leave despite its name. It stores the validated value, then compares it with the
    ''' high threshold.
    ''' </summary>
    Private Sub TXT_LowThreshold_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_LowThreshold.Leave
        Call Low_Thr(True)
        Call OutOfRange_Check()

    End Sub
    Private Sub TXT_HighThreshold_LostFocus(sender As Object, e As EventArgs) Handles TXT_HighThreshold.Leave

        Call High_Thr(True)
        Call OutOfRange_Check()


    End Sub
    ''' <summary>
    ''' Mirrors Low_Thr for the high threshold.
    ''' </summary>
    Private Sub High_Thr(ByVal Msg As Boolean)

        If Txt_Box_Parser(TXT_HighThreshold, Msg, Me.Parent_pnl.Input_type, Structures.InputRanges) Then
            _HighThr = TXT_HighThreshold.Text.Trim()
        End If

    End Sub
    Private Sub TXT_Tag_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Tag.LostFocus

        _ModuleTag = TXT_Tag.Text.Trim()

    End Sub
    ''' <summary>
    ''' Index 0 maps to CURRENT and every other index to VOLT. The debug panel's unit is then
    ''' updated, and the conversion options are limited to match.
    ''' </summary>
    Private Sub CB_InputType_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CB_InputType.SelectionChangeCommitted

        Select Case Me.CB_InputType.SelectedIndex

            Case 0
                _InputType = InType.CURRENT

            Case Else
                _InputType = InType.VOLT

        End Select

        Me.Parent_pnl.Pnl_Debug.Update_UnitOfMeasurement()
        Me.Input_conversion()


    End Sub

    ''' <summary>
    ''' Revalidates both thresholds with Msg set to False and stores those that pass.
    ''' </summary>
    Public Sub Parameters_check()
        Call Low_Thr(False)
        Call High_Thr(False)

    End Sub

    Private Sub Object_enabled_disabled(ByVal _enabled As Boolean)
        Me.LB_LowThreshold.Enabled = _enabled
        Me.TXT_LowThreshold.Enabled = _enabled

        Me.LB_HighThreshold.Enabled = _enabled
        Me.TXT_HighThreshold.Enabled = _enabled
    End Sub
    ''' <summary>
    ''' Square-root conversion is allowed only for current inputs. Switching to voltage disables it
    ''' and forces linear, which updates _InputConversion through the radio handler.
    ''' </summary>
    Public Sub Input_conversion()
        Select Case Me._InputType
            Case InType.CURRENT
                Me.RB_IN_SQRT.Enabled = True
            Case InType.VOLT
                Me.RB_IN_SQRT.Enabled = False
                Me.RB_IN_LINEAR.Checked = True
        End Select
    End Sub
#Region " TOOLTIP"

    Private Sub TXT_LowThreshold_MouseEnter(sender As Object, e As EventArgs) Handles TXT_LowThreshold.MouseEnter

        ' The tooltip shows the permitted span from _GetRange with the unit, in the form ".X ÷ .Y
        ' [µA]".
        With _GetRange(Me.Parent_pnl.Input_type, Structures.InputRanges)
            Me.Input_ToolTip.SetToolTip(Me.TXT_LowThreshold, .X & " ÷ " & .Y & " " & _UnitOfMeasure)
        End With
    End Sub


    Private Sub TXT_HighThreshold_MouseEnter(sender As Object, e As EventArgs) Handles TXT_HighThreshold.MouseEnter
        With _GetRange(Me.Parent_pnl.Input_type, Structures.InputRanges)
            Me.Input_ToolTip.SetToolTip(Me.TXT_HighThreshold, .X & " ÷ " & .Y & " " & _UnitOfMeasure)
        End With
    End Sub

    Private Sub TXT_Tag_MouseEnter(sender As Object, e As EventArgs) Handles TXT_Tag.MouseEnter
        Me.Input_ToolTip.SetToolTip(Me.TXT_Tag, "Maximum numbers of characters = 16 ")
    End Sub

#End Region

#Region " OUT OF RANGE CHECK"

    ''' <summary>
    ''' Both thresholds are parsed with en-US culture, so '.' is the decimal separator whatever the
    ''' machine locale is. Equal values fail: 4 and 4 show the message and return False.
    ''' </summary>
    Private Function OutOfRange_Check() As Boolean
        Dim Low As Double = Double.Parse(_LowThr, New CultureInfo("en-US"))
        Dim High As Double = Double.Parse(_HighThr, New CultureInfo("en-US"))

        If Low >= High Then
            MsgBox("High threshold must be greater than low threshold." + vbCrLf +
                   "Please verify inserted values on input configuration tab and retry. ", MsgBoxStyle.Critical, "Out of range thresholds")
            Return False

        End If
        Return True
    End Function

#End Region


#End Region

End Class
