Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports CommonDll

''' <summary>
''' The D5254S (008) and D5212Q (017) panels, created and loaded as SWC5090 creates them.
''' </summary>
Public Class D5254D5212Tests

    ''' <summary>
    ''' The members of SWC5090's FormMain that these panels call late bound on the paths tested.
    ''' ModuleCheck answers False, so no scan timer starts.
    ''' </summary>
    Public Class MainForm
        Inherits Form
        ''' <summary>
        ''' The panels reach these members late bound by name, so they must stay Public and keep
        ''' these names.
        ''' </summary>
        Public ReadOnly MN_Main As New MenuStrip, BT_Read As New Button, BT_Write As New Button
        Public Sub UpdateTitle()
        End Sub
        Public Function ModuleCheck() As Boolean
            Return False
        End Function
    End Class

    ''' <summary>
    ''' New, _Load, then on the shown form, as SWC5090's model menu does.
    ''' </summary>
    Private Shared Function Shown(Of T As UserControl)(ByVal make As Func(Of Form, T)) As T
        Dim frm As New MainForm
        ' Held as Object so that _Load is resolved late bound, then converted back to T on return.
        Dim pnl As Object = make(frm)
        pnl._Load()
        frm.Controls.Add(pnl)
        frm.Show()
        Return pnl
    End Function

    ''' <summary>A D5254S panel set to current input, with output scales that pass its checks.</summary>
    Private Shared Function D5254S() As D5254S_Rev4.Pnl_D5254S_Rev4
        Dim pnl = Shown(Function(f) New D5254S_Rev4.Pnl_D5254S_Rev4(f))
        ' The input is current, output scales are 4000 to 20000, and the range limits are 3600 and
        ' 20800.
        pnl.Pnl_Input._InputType = D5254S_Rev4.Pnl_Input.InType.CURRENT
        Dim out = Find(Of D5254S_Rev4.Pnl_Output)(pnl, "Pnl_Output")
        out._InputDownScale = "4000" : out._InputUpScale = "20000"
        out._OutputDownScale = "4000" : out._OutputUpScale = "20000"
        out._OutputUnderRange = "3600" : out._OutputOverRange = "20800"
        Return pnl
    End Function

    ''' <summary>
    ''' Throws when no control has that name; CType throws when the control is of another type.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal root As Control, ByVal name As String) As T
        Return CType(root.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Raises a control's Click, as the operator's click does.</summary>
    Private Shared Sub Click(ByVal root As Control, ByVal name As String)
        ' Goes through OnClick by name, so any control type can be clicked, not only a Button.
        D5274D5060Tests.Raise(Find(Of Control)(root, name), "OnClick")
    End Sub

    ''' <summary>
    ''' Runs job with an ASCII module of model code inst on the program's port, in debug mode
    ''' (pwd=r&amp;d) when asked.
    ''' </summary>
    Private Shared Sub OnModule(ByVal inst As Integer, ByVal job As Action, Optional ByVal protocol As String = "ascii", Optional ByVal debug As Boolean = False)
        ' Protocol defaults to "ascii"; the silent-module test passes "none".
        Using m As New StandIn(protocol, inst:=inst)
            Assert.True(m.OpenAscii())
            ' DebugMode is shared. It is cleared in Finally so that a failing job does not leave
            ' debug mode on for later tests.
            General.DebugMode = debug
            Try
                job()
            Finally
                General.DebugMode = False
            End Try
        End Using
    End Sub

    ''' <summary>The module's Int32 at code (two codes), or with word16 its 16-bit word.</summary>
    Private Shared Function Word(ByVal code As Integer, Optional ByVal word16 As Boolean = False) As Long
        ' Both holders are built, but only the chosen one is read.
        Dim v32 As New VarInt32(code, 0, 0), v16 As New VarUInt16(code, 0, 0)
        Assert.True(If(word16, v16.ReadFromSerial(), v32.ReadFromSerial()))
        Return If(word16, v16.value, v32.value)
    End Function

    Private Shared Function Tag(ByVal code As Integer) As String
        Dim v As New VarTag(code, 0, "")
        Assert.True(v.ReadFromSerial())
        Return v.value
    End Function

    ''' <summary>
    ''' The operator of the output calibration: types the next reading into each calibration dialog
    ''' and confirms it.
    ''' </summary>
    Private Class CalibrationOperator
        Implements IDisposable
        Private ReadOnly Readings As Queue(Of String)
        ''' <summary>
        ''' A Windows Forms timer ticks on the UI thread every 50 ms from construction, so it can
        ''' answer a modal calibration dialog while that dialog's message loop runs.
        ''' </summary>
        Private WithEvents Tick As New Timer With {.Interval = 50, .Enabled = True}

        Public Sub New(ByVal ParamArray readings() As String)
            Me.Readings = New Queue(Of String)(readings)
        End Sub

        Private Sub OnTick(ByVal sender As Object, ByVal e As EventArgs) Handles Tick.Tick
            ' Only dialogs that are still open are handled. ToArray copies the list first, because
            ' setting DialogResult closes a modal dialog and so changes OpenForms.
            For Each dlg In Application.OpenForms.OfType(Of DBOX_Calibration).Where(Function(f) f.DialogResult = DialogResult.None).ToArray()
                ' Before the last reading the module's store command is cleared, so that the test
                ' sees whether the measured points are stored after it.
                If Readings.Count = 1 Then Assert.True(New VarUInt16(464, 0, 0).WriteToSerial())
                ' Readings are used in order. One more dialog than readings makes Dequeue throw on
                ' the tick.
                dlg.Controls("TXT_MEAS").Text = Readings.Dequeue()
                dlg.DialogResult = DialogResult.OK
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stopping the timer means no dialog after the Using block is answered.
            Tick.Dispose()
        End Sub
    End Class

    Private Shared Function RoundTrip(ByVal pnl As Object) As Boolean
        Dim ms As New MemoryStream
        ' VarsFromScreen runs before the write, so the file holds what the screen shows. Dialogs
        ' answers OK, and any message it saw becomes the assertion's failure text.
        pnl.VarsFromScreen()
        Using d As New Dialogs(DialogResult.OK)
            Assert.True(pnl.WriteToFile(New BinaryWriter(ms)), String.Join("|", d.Texts))
        End Using
        ' Only the stream read is done here; callers refresh the screen with the parameterless
        ' ReadFromFile.
        Return pnl.ReadFromFile(New BinaryReader(New MemoryStream(ms.ToArray())))
    End Function

    <Fact>
    Public Sub D5254S_FileRoundTrip()
        Dim pnl = D5254S()
        pnl.Pnl_Input._ModuleTag = "TT-101"
        pnl.Pnl_Input._HighThr = "20500"
        Assert.True(RoundTrip(pnl))
        ' Screen values are changed after the round trip, so matching them later proves the file
        ' restored them.
        pnl.Pnl_Input._ModuleTag = "x"
        pnl.Pnl_Input._HighThr = "1"
        pnl.ReadFromFile()
        Assert.Equal({"TT-101", "20500"}, {pnl.Pnl_Input._ModuleTag, pnl.Pnl_Input._HighThr})
    End Sub

    <Fact>
    Public Sub D5212Q_FileRoundTrip()
        Dim pnl = Shown(Function(f) New D5212Q_Rev1.Pnl_D5212Q_Rev1(f))
        Dim in3 = Find(Of D5212Q_Rev1.Pnl_Input)(pnl, "Pnl_Input3")
        in3._ModuleTag = "FT-3"
        in3._LowThr = "4500"
        Assert.True(RoundTrip(pnl))
        in3._ModuleTag = "x"
        in3._LowThr = "1"
        pnl.ReadFromFile()
        Assert.Equal({"FT-3", "4500"}, {in3._ModuleTag, in3._LowThr})
    End Sub

    <Fact>
    Public Sub D5254S_ReadFillsScreen()
        OnModule(11, Sub()
                         ' 205000 at code 111 is expected to show as high threshold "20500", so
                         ' the screen shows a tenth of the module value.
                         Assert.True(New VarTag(548, 0, "TT-101").WriteToSerial() And New VarInt32(111, 0, 205000).WriteToSerial())
                         Dim pnl = D5254S()
                         Assert.True(pnl.ReadFromModule())
                         Assert.Equal({"TT-101", "20500"}, {pnl.Pnl_Input._ModuleTag, pnl.Pnl_Input._HighThr})
                     End Sub)
    End Sub

    <Fact>
    Public Sub D5254S_WriteStoresScreen()
        OnModule(11, Sub()
                         Dim pnl = D5254S()
                         pnl.Pnl_Input._ModuleTag = "TT-202"
                         Assert.True(pnl.WriteToModule())
                         ' Store runs after the write. Code 464 is expected to hold 1, the same
                         ' code CalibrationOperator clears.
                         Assert.True(pnl.ModuleEepromStore())
                         Assert.Equal("TT-202", Tag(548))
                         ' Scales typed as 4000 and 20000 are expected at codes 160 and 162 as
                         ' 40000 and 200000, ten times the screen value.
                         Assert.Equal({40000L, 200000L, 1L}, {Word(160), Word(162), Word(464, True)})
                     End Sub)
    End Sub

    <Fact>
    Public Sub D5254S_OutputCalibrationStep()
        OnModule(11, Sub()
                         Dim pnl = D5254S()
                         ' Runs with debug:=True; only the calibration tests set it.
                         pnl.Tab_Visibility()
                         Using New CalibrationOperator("40210", "199500")
                             Click(pnl, "BT_Output_calibration")
                         End Using
                         ' Readings 40210 and 199500 are expected at codes 384 and 388, and 200000
                         ' (the upper scale, times ten) at 537. Because 464 was cleared before the
                         ' last reading, the 1 there shows a store after it.
                         Assert.Equal({40210L, 199500L, 200000L, 0L, 1L}, {Word(384), Word(388), Word(537), Word(536, True), Word(464, True)})
                         Assert.Equal(40210L, Find(Of D5254S_Rev4.Pnl_Calibration)(pnl, "Pnl_Calibration")._OUT_Meas_Low)
                     End Sub, debug:=True)
    End Sub

    ''' <summary>
    ''' An output value typed above the output's range (0 to 240000) is clamped to it when the
    ''' operator leaves the box, and the clamped value is the one kept.
    ''' </summary>
    <Fact>
    Public Sub D5254S_OutputAboveItsRangeIsClamped()
        Dim pnl = D5254S()
        ' 250000 is above the output range; the summary gives the clamped result.
        Find(Of TextBox)(pnl, "TXT_OverRange").Text = "250000"
        Using New Dialogs(DialogResult.OK)
            D5274D5060Tests.Raise(Find(Of TextBox)(pnl, "TXT_OverRange"), "OnLeave")
        End Using
        Assert.Equal({"240000", "240000"}, {Find(Of TextBox)(pnl, "TXT_OverRange").Text, Find(Of D5254S_Rev4.Pnl_Output)(pnl, "Pnl_Output")._OutputOverRange})
    End Sub

    <Fact>
    Public Sub D5254S_MaintenanceOnOff()
        OnModule(11, Sub()
                         Dim pnl = D5254S()
                         ' Seeds 7 at code 530. _LOAD is expected to clear it, RB_ON to set 125,
                         ' and the inactive button to clear it again and hide the panel.
                         Assert.True(New VarUInt16(530, 0, 7).WriteToSerial())
                         pnl.Pnl_Maintenance._LOAD()
                         Assert.Equal(0L, Word(530, True))
                         Find(Of RadioButton)(pnl.Pnl_Maintenance, "RB_ON").Checked = True
                         Assert.Equal(125L, Word(530, True))
                         Using New Dialogs(DialogResult.OK)
                             Click(pnl.Pnl_Maintenance, "BTN_MNT_INACTIVE")
                         End Using
                         Assert.Equal(0L, Word(530, True))
                         Assert.False(pnl.Pnl_Maintenance.Visible)
                     End Sub)
    End Sub

    <Fact>
    Public Sub D5254S_ReadFromSilentModuleFails()
        OnModule(11, Sub()
                         Dim pnl = D5254S()
                         Using d As New Dialogs(DialogResult.OK)
                             Assert.False(pnl.ReadFromModule())
                             ' Single requires exactly one dialog. The tag keeps its initial
                             ' "D5254S", so a failed read leaves the screen as it was.
                             Assert.Contains("Communication Error", d.Texts.Single())
                         End Using
                         Assert.Equal("D5254S", pnl.Pnl_Input._ModuleTag)
                     End Sub, "none")
    End Sub

    <Fact>
    Public Sub D5212Q_ReadFillsScreen()
        OnModule(12, Sub()
                         ' 45000 at code 125 is expected as input 3's low threshold "4500". Input
                         ' 3's tag is code 616; inputs 1 and 2 use 600 and 608.
                         Assert.True(New VarTag(616, 0, "FT-3").WriteToSerial() And New VarInt32(125, 0, 45000).WriteToSerial())
                         Dim pnl = Shown(Function(f) New D5212Q_Rev1.Pnl_D5212Q_Rev1(f))
                         Assert.True(pnl.ReadFromModule())
                         Dim in3 = Find(Of D5212Q_Rev1.Pnl_Input)(pnl, "Pnl_Input3")
                         Assert.Equal({"FT-3", "4500"}, {in3._ModuleTag, in3._LowThr})
                     End Sub)
    End Sub

    <Fact>
    Public Sub D5212Q_WriteStoresScreen()
        OnModule(12, Sub()
                         Dim pnl = Shown(Function(f) New D5212Q_Rev1.Pnl_D5212Q_Rev1(f))
                         Find(Of D5212Q_Rev1.Pnl_Input)(pnl, "Pnl_Input2")._ModuleTag = "FT-2"
                         Find(Of D5212Q_Rev1.Pnl_Input)(pnl, "Pnl_Input2")._HighThr = "19000"
                         Assert.True(pnl.WriteToModule())
                         Assert.True(pnl.ModuleEepromStore())
                         ' The high threshold "19000" typed for input 2 is expected at code 118 as
                         ' 190000.
                         Assert.Equal("FT-2", Tag(608))
                         Assert.Equal({190000L, 1L}, {Word(118), Word(464, True)})
                     End Sub)
    End Sub

    <Fact>
    Public Sub D5212Q_OutputCalibrationStep()
        OnModule(12, Sub()
                         Dim pnl = Shown(Function(f) New D5212Q_Rev1.Pnl_D5212Q_Rev1(f))
                         pnl.Tab_Visibility()
                         ' Shows the calibration page and selects output 1. The D5212Q results are
                         ' then expected at codes 546 and 545, where the D5254S used 537 and 536.
                         pnl.UnHideTabPageD5212Q(0)
                         Find(Of RadioButton)(pnl.Pnl_Calibration, "RB_OUT1").Checked = True
                         Using New CalibrationOperator("40120", "199800")
                             Click(pnl.Pnl_Calibration, "BT_Output_calibration")
                         End Using
                         Assert.Equal({40120L, 199800L, 200000L, 0L, 1L}, {Word(384), Word(388), Word(546), Word(545, True), Word(464, True)})
                     End Sub, debug:=True)
    End Sub

    ''' <summary>
    ''' Alarm 1's input B holds the input its list shows: at start (A and B both set to Input 1, and
    ''' the list without Input 1) and after A is picked as the input B held.
    ''' </summary>
    <Fact>
    Public Sub D5212Q_AlarmInputBIsTheOneShown()
        Dim alarm = Find(Of D5212Q_Rev1.Pnl_Alarm)(Shown(Function(f) New D5212Q_Rev1.Pnl_D5212Q_Rev1(f)), "Pnl_Alarm1")
        Dim b = Find(Of ComboBox)(alarm, "CB_Input_B_selector")
        ' Turns underscores in the enum name into spaces, so the result compares with the combo's
        ' text.
        Dim held = Function() alarm._Alr_IN_B_Selector.ToString.Replace("_", " ")
        Assert.Equal(b.Text, held())
        ' Index 1 in B's list is expected to be Input 3. Picking index 2 for A, the input B held,
        ' is expected to move B back to Input 1.
        D5072Tests.Pick(alarm, "CB_Input_B_selector", 1)
        Assert.Equal("Input 3", held())
        D5072Tests.Pick(alarm, "CB_Input_selector", 2)
        Assert.Equal({"Input 1", "Input 1"}, {b.Text, held()})
    End Sub

    <Fact>
    Public Sub D5212Q_WriteRefusedByThresholdCheck()
        OnModule(12, Sub()
                         Dim pnl = Shown(Function(f) New D5212Q_Rev1.Pnl_D5212Q_Rev1(f))
                         Dim in1 = Find(Of D5212Q_Rev1.Pnl_Input)(pnl, "Pnl_Input1")
                         ' Low threshold 20000 above high threshold 4000 is refused. Tag 600 keeps
                         ' "FT-0", which shows that nothing was written before the check.
                         in1._OutOfRange = 1
                         in1._LowThr = "20000"
                         in1._HighThr = "4000"
                         in1._ModuleTag = "FT-1"
                         Assert.True(New VarTag(600, 0, "FT-0").WriteToSerial())
                         Using d As New Dialogs(DialogResult.OK)
                             Assert.False(pnl.WriteToModule())
                             Assert.Contains("High threshold must be greater", d.Texts.Single())
                         End Using
                         Assert.Equal("FT-0", Tag(600))
                     End Sub)
    End Sub

End Class
