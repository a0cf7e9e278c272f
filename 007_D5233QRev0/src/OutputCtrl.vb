' Edits the configuration of one output as a 16-bit word. Out decodes _Out_var into the function,
' fault and condition combos and the four input boxes, and Read_Out_Cfg rebuilds _Out_var from
' those controls. In that word, bits 0 to 3 mark inputs, and two or more set bits decode as
' Cumulative fault (function index 4). Bit 8 is added for a checked fault repeater or a cumulative
' output, and bit 9 marks the Open condition. Tag is read as the 1-based output number. User edits
' pass through the combo and check box handlers, which enable, hide or clear the related controls
' and flag the main form as changed.
Imports CommonDll

Public Class OutputCtrl
    ''' <summary>
    ''' Holds the last indices set through _Condition, _Fault and _Outputfunction. The getters
    ''' return these fields, not the combos' current selection, so they lag behind user edits.
    ''' </summary>
    Dim Condition As UShort
    Dim Fault As UShort
    ''' <summary>
    ''' Late-bound flags read by index: fromOut and fromInput index them by output function, and
    ''' CumulativeFault indexes them by input 0 to 3. A value of 0 means the fault repeater is
    ''' normal, and 1 means it is in logic.
    ''' </summary>
    Dim InputCfg As Object
    Dim OutputFunction As UShort
    ''' <summary>
    ''' Encoded word for this output, decoded by Out and rebuilt by Read_Out_Cfg. Because it is an
    ''' Object, its += and comparisons are late-bound.
    ''' </summary>
    Dim Out_var As Object
    Dim SelectedInput As UShort
    Dim Title As String
    ''' <summary>
    ''' _OutCfg refills this structure on every read, and since it is a structure, each caller
    ''' receives its own copy of the current selections.
    ''' </summary>
    Dim OutStru As New outStructure()
    Dim Infunction As String
    Dim Parent_pnl As Object = Nothing


#Region "Control has been Changed"
    ''' <summary>
    ''' Flags an unsaved change only while General.Star is set and the control has a parent. Combo
    ''' indices set before the control is hosted, or while the flag is off, do not mark the
    ''' configuration as modified.
    ''' </summary>
    Private Sub OnAnyChangeIn(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Fault.SelectedIndexChanged, CBox_FltRepeater.CheckStateChanged, CB_OutputFunction.SelectedIndexChanged, CB_Condition.SelectedIndexChanged
        If General.Star = True Then
            If Not IsNothing(Me.Parent) Then
                General.AnyChange = True
                D5233QRev0_General.MainForm.UpdateTitle()
            End If

        End If

    End Sub
#End Region

#Region "Structure for Output Configuration"
    Public Structure outStructure
        Dim condition As String
        Dim fault As String
        Dim fltRepeater As Boolean
        Dim logicFct As String
        Dim outFunction As String
    End Structure


#End Region

#Region "Initialize Variables for the OutputCtrl"

    ''' <summary>
    ''' Snapshot for reporting. outFunction holds the CheckBoxForReport text of the checked inputs,
    ''' not the output function combo's selection.
    ''' </summary>
    Public ReadOnly Property _OutCfg() As outStructure
        Get
            With OutStru
                .condition = CB_Condition.SelectedItem
                .fault = CB_Fault.SelectedItem
                .fltRepeater = CBox_FltRepeater.Checked
                .outFunction = CheckBoxForReport()
            End With

            Return OutStru
        End Get
    End Property

    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            Parent_pnl = value
            Me.Refresh()
        End Set
    End Property


    Public Property _Condition() As UShort
        Get
            Return Condition
        End Get
        Set(ByVal value As UShort)
            Condition = value
            ' Assigning SelectedIndex raises SelectedIndexChanged, which runs OnAnyChangeIn and
            ' CB_Condition_SelectedIndexChanged. An index beyond the item count makes the combo
            ' throw.
            CB_Condition.SelectedIndex = Condition
            Me.Refresh()
        End Set
    End Property

    Public Property _Outputfunction() As UShort
        Get
            Return OutputFunction
        End Get
        Set(ByVal value As UShort)
            OutputFunction = value
            CB_OutputFunction.SelectedIndex = OutputFunction
            Me.Refresh()
        End Set
    End Property

    Public Property _Fault() As UShort
        Get
            Return Fault
        End Get
        Set(ByVal value As UShort)
            Fault = value
            CB_Fault.SelectedIndex = Fault
            Me.Refresh()
        End Set
    End Property

    Public Property _Out_var() As Object
        Get
            Return Out_var
        End Get
        Set(ByVal value As Object)
            Out_var = value
            Me.Refresh()
        End Set
    End Property


    Public Property _SelectedInput() As UShort
        Get

            Return SelectedInput
        End Get
        Set(ByVal value As UShort)
            SelectedInput = value
            Me.Refresh()
        End Set
    End Property

    Public Property _InputCfg() As Object
        Get
            Return InputCfg
        End Get
        Set(ByVal value As Object)
            InputCfg = value
            Me.Refresh()
        End Set
    End Property

    Public Property _Title() As String
        Get
            Return Title
        End Get
        Set(ByVal value As String)
            Title = value
            LBL_Output.Text = value
            Me.Refresh()
        End Set
    End Property


    ''' <summary>
    ''' Resets the three combos to their first item. Each assignment goes through a property setter
    ''' and so fires the combos' change handlers.
    ''' </summary>
    Sub Initialization()
        _Condition = 0
        _Fault = 0
        _Outputfunction = 0
    End Sub
#End Region



    ''' <summary>
    ''' Reapplies the enabled and visible state of the fault controls from _InputCfg for the current
    ''' output function.
    ''' </summary>
    Sub updating_outs()

        fromInput()
    End Sub


    ''' <summary>
    ''' Runs after the user commits a new output function. A normal _InputCfg entry enables the
    ''' fault combo and shows the repeater, except for index 4. An in-logic entry locks both. It
    ''' then hides the cumulative label and clears all four input boxes.
    ''' </summary>
    Private Sub fromOut()

        Dim CB_FaultCtrl As Control = D5233QRev0_General.FindControl("CB_Fault", Me)
        Dim Fault_Repeater As Control = D5233QRev0_General.FindControl("CBox_FltRepeater", Me)
        '___________________________________
        Select Case _InputCfg(CB_OutputFunction.SelectedIndex)
            '--cas fault repeater Case Normal---
            Case 0
                CB_FaultCtrl.Enabled = True
                If CB_OutputFunction.SelectedIndex = 4 Then
                    Fault_Repeater.Visible = False
                Else
                    Fault_Repeater.Visible = True
                End If
                '--cas fault repeater is in logic---
            Case 1 ' fault repeater is in logic
                CB_FaultCtrl.Enabled = False
                Fault_Repeater.Visible = False
        End Select
        LBL_CumulativeFlt.Visible = False
        cbox_unchecked()
    End Sub


    Sub fromInput()

        Dim CB_FaultCtrl As Control = D5233QRev0_General.FindControl("CB_Fault", Me)
        Dim Fault_Repeater As CheckBox = D5233QRev0_General.FindControl("CBox_FltRepeater", Me)
        '*******if output is in cumulative logic, the inputs are handled by CumulativeFault
        Select Case CB_OutputFunction.SelectedIndex
            ' Indices 0 to 3 fall through to the _InputCfg check below, while index 4 is handled
            ' entirely by CumulativeFault.
            Case 0, 1, 2, 3
            Case 4
                CumulativeFault(Tag, True)
                Exit Sub
        End Select
        '*********
        Select Case _InputCfg(CB_OutputFunction.SelectedIndex)
            ' The fault combo stays usable only while the repeater is unchecked, mirroring
            ' CBox_FltRepeater_CheckedChanged.
            Case 0 'fault repeater is normal
                '-------
                If Fault_Repeater.Checked = True Then CB_FaultCtrl.Enabled = False
                '-------
                If Fault_Repeater.Checked = False Then CB_FaultCtrl.Enabled = True
                '--------
                Fault_Repeater.Visible = True
                Fault_Repeater.Enabled = True

            Case 1 'fault repeater is in logic
                CB_FaultCtrl.Enabled = False
                Fault_Repeater.Visible = False
                Fault_Repeater.CheckState = CheckState.Unchecked
        End Select
    End Sub

    'Set all the CBox unchecked
    Private Sub cbox_unchecked()
        ' CBox1 to CBox4 are found by composed name, so the control names must keep that pattern.
        Dim i As UInt16
        For i = 1 To 4
            Dim ctr As CheckBox = D5233QRev0_General.FindControl("CBox" & i, Me)
            ctr.CheckState = CheckState.Unchecked
        Next
    End Sub


    ''' <summary>
    ''' When the given box becomes checked, re-enables the fault combo and repeater. This happens
    ''' only when Tag is not 9 and _SelectedInput is 0.
    ''' </summary>
    Private Sub CboxStatus(ByVal CBox As CheckBox)

        If CBox.CheckState = CheckState.Checked Then
            If Tag - 1 <> 8 Then
                Select Case _SelectedInput
                    Case 0
                        Dim CB_FaultCtrl As Control = D5233QRev0_General.FindControl("CB_Fault", Me)
                        CB_FaultCtrl.Enabled = True
                        Dim Fault_Repeat As Control = D5233QRev0_General.FindControl("CBox_FltRepeater", Me)
                        Fault_Repeat.Enabled = True
                    Case Else
                        'Nothing to do
                End Select
            End If
        End If

    End Sub


    ''' <summary>
    ''' The Output argument is not read. The choice rests on the function combo's displayed text
    ''' matching "Cumulative fault" exactly.
    ''' </summary>
    Private Sub CBox_Visible_Invisible(ByVal Output As String)
        '-----first step > make invisible all cboxes in the control--

        Dim CB_OutputFunction As Control = D5233QRev0_General.FindControl("CB_OutputFunction", Me)
        Dim CBox_FaultRepeater As CheckBox = D5233QRev0_General.FindControl("CBox_FltRepeater", Me)


        ' The repeater is cleared first, so Out has to re-check it afterwards through
        ' FaultRepeaterCheckBoxes.
        CBox_FaultRepeater.CheckState = CheckState.Unchecked


        Dim i As Integer
        For i = 1 To 4
            Dim ctr As Control = D5233QRev0_General.FindControl("CBox" & i, Me)

            ' In cumulative mode the four input boxes replace the repeater. Otherwise the repeater
            ' is shown and the input boxes are hidden.
            If CB_OutputFunction.Text = "Cumulative fault" Then
                CBox_FaultRepeater.Visible = False
                ctr.Visible = True

            Else
                CBox_FaultRepeater.Visible = True
                ctr.Visible = False
            End If

        Next
    End Sub
    ''' <summary>
    ''' Keeps the fault combo usable only while the repeater is unchecked. An indeterminate state
    ''' leaves the combo as it was.
    ''' </summary>
    Private Sub CBox_FltRepeater_CheckedChanged(sender As Object, e As EventArgs) Handles CBox_FltRepeater.CheckedChanged
        If CBox_FltRepeater.CheckState = CheckState.Checked Then
            CB_Fault.Enabled = False
        End If
        If CBox_FltRepeater.CheckState = CheckState.Unchecked Then
            CB_Fault.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Returns True as soon as any of CBox1 to CBox4 is checked. The Output argument is ignored.
    ''' </summary>
    Private Function CheckBoxesChecked(ByVal Output As String) As Boolean

        Dim i As Integer
        For i = 1 To 4
            Dim ctr As CheckBox = D5233QRev0_General.FindControl("CBox" & i, Me)
            If ctr.CheckState = CheckState.Checked Then Return True
        Next
        Return False

    End Function


    '***Pc_not_needed***  
    Public Sub EvaluationCheckBoxes()
        ' Bit 8 (&H100) is added when the repeater is checked or the output is cumulative, and in
        ' both cases this output's DefaultTable cell is zeroed. With neither, the word is
        ' unchanged.
        If CBox_FltRepeater.CheckState = CheckState.Checked Then
            FaultRepeaterWrite(Tag - 1)
            _Out_var += &H100
        Else
            If CB_OutputFunction.SelectedIndex = 4 Then
                _Out_var += &H100
                FaultRepeaterWrite(Tag - 1)
            End If
        End If
    End Sub
    '***Pc_not_needed***  
    Private Sub FaultRepeaterCheckBoxes()
        ' Decoding side of bit 8: any word other than 0 and &H200 (Open condition alone) checks
        ' the repeater and locks the fault combo.
        If (Out_var <> &H200 And Out_var <> 0) Then '--normal

            CBox_FltRepeater.Checked = True
            CB_Fault.Enabled = False

        Else
            CBox_FltRepeater.Checked = False
            CB_Fault.Enabled = True

        End If
    End Sub


    ''' <summary>
    ''' Lists the checked inputs. With CBox1 and CBox3 checked the result is " ,In 1 ,In 3", and
    ''' with none checked it is an empty string.
    ''' </summary>
    Friend Function CheckBoxForReport() As String
        Dim StringCBox As String = ""
        For Idcbox As Integer = 1 To 4
            Dim Cbox As CheckBox = D5233QRev0_General.FindControl("CBox" & Idcbox, Me)
            If Cbox.CheckState = CheckState.Checked Then StringCBox = StringCBox + " ,In " & Idcbox
        Next
        Return StringCBox
    End Function

    ''' <summary>
    ''' Sets up the input boxes for cumulative mode, only when IndexChanged is True. An input whose
    ''' _InputCfg entry is 0 gets an enabled box, and one marked 1 is disabled and unchecked. In
    ''' both cases the fault combo is disabled and the repeater hidden.
    ''' </summary>
    Private Sub CumulativeFault(ByVal Output As String, ByVal IndexChanged As Boolean)
        '****************
        Dim CB_FaultCtrl As Control = D5233QRev0_General.FindControl("CB_Fault", Me)
        Dim Fault_Repeater As Control = D5233QRev0_General.FindControl("CBox_FltRepeater", Me)
        Dim Cbox As CheckBox
        Dim InCumulativeLogic As Boolean = False
        '***Cbox_is_clicked
        If IndexChanged = True Then
            For idctr As Integer = 1 To 4
                Cbox = D5233QRev0_General.FindControl("CBox" & idctr, Me)
                Select Case _InputCfg((idctr - 1))
                    '--cas fault repeater Case Normal---
                    Case 0
                        CB_FaultCtrl.Enabled = False
                        Fault_Repeater.Enabled = True
                        Cbox.Enabled = True
                        Fault_Repeater.Visible = False
                        InCumulativeLogic = True
                    Case 1
                        'SECURITY CASE if FR is disables
                        CB_FaultCtrl.Enabled = False
                        Fault_Repeater.Enabled = False
                        Fault_Repeater.Visible = False
                        Cbox.Enabled = False
                        Cbox.CheckState = CheckState.Unchecked
                End Select
            Next

        End If
        '******************
    End Sub
    ''' <summary>
    ''' Encodes a cumulative output as bit i-1 for each checked CBox i, plus &amp;H200 for Open.
    ''' CBox1 and CBox3 with Open give 1 + 4 + &amp;H200 = &amp;H205. Check reports whether any box
    ''' was checked.
    ''' </summary>
    Private Function CumulativeFault(ByRef Check As Boolean) As UInt16
        Dim i As UInt16
        Dim Cbox As CheckBox
        Dim Value As UInt16 = 0
        Check = False
        For i = 1 To 4
            Cbox = D5233QRev0_General.FindControl("CBox" & i, Me)
            If Cbox.CheckState = CheckState.Checked Then
                ' The ^ operator yields a Double, which is narrowed back to UInt16. The largest
                ' possible sum, 15 + &H200, fits.
                Value += 2 ^ (i - 1)
                Check = True
            End If
        Next

        'SEnding the info of the Logic condition
        Select Case CB_Condition.SelectedIndex
            Case 0 'Closed in normal condition, open in fault condition
                Value += &H0
            Case 1 'open in normal condition closed in fault condition
                Value += &H200
        End Select
        Return Value
    End Function


    ''' <summary>
    ''' Counts '1' characters among the first four and returns True at the second one. Two or more
    ''' of bits 0 to 3 therefore decode as cumulative, while a single set bit does not.
    ''' </summary>
    Private Function Cumulative(ByVal str As String) As Boolean
        Dim Count As UInt16 = 0
        For i As UInt16 = 0 To 3
            If str.Chars(i) = "1" Then Count += 1
            If Count = 2 Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Shows the cumulative label with text for the selected condition. Items other than Closed and
    ''' Open leave the previous text in place.
    ''' </summary>
    Private Sub Cumulative_condition(ByVal CB_Cond As ComboBox)
        LBL_CumulativeFlt.Visible = True
        Select Case CB_Cond.SelectedItem
            Case "Closed"
                LBL_CumulativeFlt.Text = "Cumulative fault :" & vbCrLf & "- Closed in normal condition." & vbCrLf & "- Open in fault condition."
            Case "Open"
                LBL_CumulativeFlt.Text = "Cumulative fault :" & vbCrLf & "- Open in normal condition." & vbCrLf & "- Closed in fault condition."
        End Select

    End Sub
    ''' <summary>
    ''' Zeroes this output's column in the first row of DefaultTable. Out compares that same cell
    ''' with ArrI when decoding a non-cumulative word.
    ''' </summary>
    Private Sub FaultRepeaterWrite(ByVal ColNumber As Integer)
        D5233QRev0_General.DefaultTable(0, ColNumber) = 0
    End Sub

    ''' <summary>
    ''' Handles SelectionChangeCommitted, so it runs only for user selections. Indices set in code,
    ''' as Out does, skip this path.
    ''' </summary>
    Private Sub CB_OutputFunction_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB_OutputFunction.SelectionChangeCommitted
        Dim str As String = ""
        Dim CB_OutF As ComboBox

        CB_OutF = sender
        str = CB_OutF.SelectedItem
        CBox_Visible_Invisible(Tag)

        If str = "Cumulative fault" Then
            CumulativeFault(Me.Tag, True)
            Cumulative_condition(CB_Condition)
            fromOut()
        Else
            LBL_CumulativeFlt.Visible = False
            fromOut()
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the repeater's caption to describe the contact state for the selected condition.
    ''' </summary>
    Private Sub Fault_condition(ByRef Cbox_repeater As CheckBox, ByVal CB_Cond As ComboBox)

        Select Case CB_Cond.SelectedItem
            Case "Closed"
                Cbox_repeater.Text = "Fault repeater" & vbCrLf & "- Closed  in  normal  condition." & vbCrLf & "- Open    in  fault      condition."
            Case "Open"
                Cbox_repeater.Text = "Fault repeater" & vbCrLf & "- Open    in  normal condition." & vbCrLf & "- Closed  in  fault     condition."
        End Select

    End Sub
    ''' <summary>
    ''' Keeps the repeater caption, and in cumulative mode the label, in step with the condition.
    ''' </summary>
    Private Sub CB_Condition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Condition.SelectedIndexChanged

        Fault_condition(CBox_FltRepeater, CB_Condition)
        If CB_OutputFunction.SelectedIndex = 4 Then
            Cumulative_condition(CB_Condition)
        End If
    End Sub

#Region "In Out Config Reading"

    ''' <summary>
    ''' Decodes _Out_var into the controls. outId is the 1-based output number.
    ''' </summary>
    Public Sub Out(ByVal outId As UShort)
        Dim HexNb As UShort = _Out_var
        Dim BinCalibrationData As String = ""
        Dim OutputNb As UShort = 0
        Dim Default_Cumulative As UInt16 = 0
        Dim Cumul As Boolean = False

        ' After reversal, character k is used as bit k. This matches the weights CumulativeFault
        ' gives CBox1 to CBox4 and the bit 8 and 9 tests below.
        BinCalibrationData = D5233QRev0_General.IntToBinD5231(HexNb, 16)
        BinCalibrationData = StrReverse(BinCalibrationData)
        Cumul = Cumulative(BinCalibrationData)

        If Cumul Then
            '**************
            CB_OutputFunction.SelectedIndex = 4

            ' Each input box is checked and enabled for a set bit, and unchecked and disabled
            ' otherwise.
            If BinCalibrationData.Chars(0) = "1" Then
                CBox1.Checked = True : CBox1.Enabled = True
            Else
                CBox1.Checked = False : CBox1.Enabled = False
            End If

            If BinCalibrationData.Chars(1) = "1" Then
                CBox2.Checked = True : CBox2.Enabled = True
            Else
                CBox2.Checked = False : CBox2.Enabled = False
            End If

            If BinCalibrationData.Chars(2) = "1" Then
                CBox3.Checked = True : CBox3.Enabled = True
            Else
                CBox3.Checked = False : CBox3.Enabled = False
            End If

            If BinCalibrationData.Chars(3) = "1" Then
                CBox4.Checked = True : CBox4.Enabled = True
            Else
                CBox4.Checked = False : CBox4.Enabled = False
            End If

        Else

            ' Non-cumulative case: if the DefaultTable cell still equals ArrI for this output, the
            ' function index is outId - 1. Otherwise the highest set bit among 0 to 3 wins,
            ' because later matches overwrite earlier ones. With no set bit, the selection is left
            ' unchanged.
            If D5233QRev0_General.DefaultTable(0, outId - 1) = D5233QRev0_General.ArrI(outId - 1) Then
                CB_OutputFunction.SelectedIndex = outId - 1
            Else
                For OutputNb = 0 To 3
                    If BinCalibrationData.Chars(OutputNb) = "1" Then
                        CB_OutputFunction.SelectedIndex = OutputNb
                    End If
                Next

            End If

        End If
        '****************************************** FAULT ACQUISITION ************************************************
        If HexNb <> &H0 And HexNb <> &H200 Then
            ' The fault index follows bits 8 and 9: differing bits give 1 and equal bits give 2.
            ' For example, &H100 gives 1 and &H300 gives 2, while a word of exactly 0 or &H200
            ' gives 0.
            If BinCalibrationData.Chars(8) = "1" And BinCalibrationData.Chars(9) = "0" Then CB_Fault.SelectedIndex = 1
            If BinCalibrationData.Chars(8) = "0" And BinCalibrationData.Chars(9) = "0" Then CB_Fault.SelectedIndex = 2
            If BinCalibrationData.Chars(8) = "0" And BinCalibrationData.Chars(9) = "1" Then CB_Fault.SelectedIndex = 1
            If BinCalibrationData.Chars(8) = "1" And BinCalibrationData.Chars(9) = "1" Then CB_Fault.SelectedIndex = 2

        End If
        If (HexNb = &H0 Or HexNb = &H200) Then CB_Fault.SelectedIndex = 0


        '****************************************** fault condition ************************************************     
        If BinCalibrationData.Chars(9) = "0" Then CB_Condition.SelectedIndex = 0
        ' A set bit 9 selects Open (index 1) and a clear one selects Closed (index 0). This is the
        ' same bit CumulativeFault sets for Open.
        If BinCalibrationData.Chars(9) = "1" Then CB_Condition.SelectedIndex = 1
        ' Called directly because setting SelectedIndex in code does not raise
        ' SelectionChangeCommitted.
        CBox_Visible_Invisible(Tag)

        If CB_OutputFunction.SelectedIndex <> 4 Then
            ' The repeater state is restored only for non-cumulative outputs whose Outs_TBL entry
            ' is 0.
            If D5233QRev0_General.D5233Info.ConfigInfo.Outs_TBL.value(0, (outId - 1)) = 0 Then
                FaultRepeaterCheckBoxes()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds _Out_var from the controls and returns True. It returns False, without adding bit
    ''' 8, when Cumulative fault is selected with no input checked. For example, CBox1 and CBox3
    ''' with Open give &amp;H205, and EvaluationCheckBoxes then adds &amp;H100 for &amp;H305.
    ''' </summary>
    Public Function Read_Out_Cfg() As Boolean

        Dim Check As Boolean = False
        ' Cleared first because both branches add to it.
        Out_var = 0
        Select Case CB_OutputFunction.SelectedIndex
            Case 4
                '********
                Out_var += CumulativeFault(Check)
                If Check = False Then
                    Return False
                End If
                '********
            Case Else
                _Out_var += OutputCfg((Tag - 1), CB_OutputFunction.SelectedIndex, CB_Fault.SelectedIndex, CB_Condition.SelectedIndex, CB_Fault.Enabled)
        End Select

        EvaluationCheckBoxes()
        Return True
    End Function

#End Region

End Class
