Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports CommonDll
Imports CommonDll.General

''' <summary>
''' The File and Module jobs of the main window, clicked on FormMain's own menu items and buttons:
''' offline model selection with its default file, File > Open / Save / Save As, Store to device,
''' the temperature scale, Show Identification and the D5254S advanced options.
''' </summary>
Public Class FileJobsTests

    Friend Shared Started As SWC5090.FormMain

    ''' <summary>
    ''' The program's main window (FormMain's default instance, the one the menu classes name),
    ''' started once with its own ini in a temporary file and the app.ini shipped beside the tests;
    ''' SelectedPwd 1 skips the start's port scan (and hides the menu and Load from device, shown
    ''' again after).
    ''' </summary>
    Friend Shared Function Main() As SWC5090.FormMain
        If Started Is Nothing Then
            Dim myProject = GetType(SWC5090.FormMain).Assembly.GetType("SWC5090.My.MyProject")
            Dim forms = myProject.GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
            Started = CType(forms.GetType().GetProperty("FormMain").GetValue(forms), SWC5090.FormMain)
            Dim ini As String = Path.GetTempFileName()
            SetField(Started, "IniFilePath", ini)
            SetField(Started, "IniAdminFilePath", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "app.ini"))
            Started.IniFileWrite()
            SelectedPwd = 1
            Using d As New Dialogs()
                Started.Show()
            End Using
            SelectedPwd = 0
            Started.MN_Main.Visible = True
            Started.BT_Read.Visible = True
            File.Delete(ini)
        End If
        SWC5090.General.Mform = Started
        SessionRole = SessionRoleEnum.Administrator
        Return Started
    End Function

    Private Shared Sub SetField(ByVal m As SWC5090.FormMain, ByVal name As String, ByVal value As Object)
        GetType(SWC5090.FormMain).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(m, value)
    End Sub

    Private Shared Function Member(ByVal owner As Object, ByVal name As String) As Object
        Return owner.GetType().GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(owner)
    End Function

    Friend Shared Function Menu(ByVal m As SWC5090.FormMain, ByVal name As String) As ToolStripMenuItem
        Return CType(Member(m, "_" & name), ToolStripMenuItem)
    End Function

    ''' <summary>
    ''' A file SWC5090 ships in 004_SWC5090/src/Defaults ("Rev5/D5072S.cfg").
    ''' </summary>
    Private Shared Function Shipped(ByVal file As String) As String
        Return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../004_SWC5090/src/Defaults", file))
    End Function

    ''' <summary>
    ''' Module > Select Model > item, then the model's default file read in as Load Factory Settings
    ''' reads it. The test host's StartupPath is not the program's folder, so the name the program
    ''' builds there is read from the shipped files; that name is returned ("Rev5/D5072S.cfg").
    ''' </summary>
    Friend Shared Function SelectOffline(ByVal item As String) As String
        Dim m = Main()
        Using d As New Dialogs(DialogResult.Yes)
            Menu(m, item).PerformClick()
        End Using
        Dim name As String = FileName.Substring((Application.StartupPath & "\Defaults\").Length).Replace("\", "/")
        Dim revision As Integer = SWC5090.General.CurrentSoftCode
        FileName = Shipped(name)
        Using d As New Dialogs()
            Assert.True(SWC5090.General.MODBUS_Communication.ReadconfigurationFromFile(SWC5090.General.CurrentPanel))
            SWC5090.General.CurrentPanel.ReadFromFile()
            Assert.Empty(d.Texts)
        End Using
        Assert.Equal(revision, SWC5090.General.CurrentSoftCode)
        Return name
    End Function

    ''' <summary>
    ''' Answers the program's next file dialog (Mono's FileDialog) with a file name, as a user typing
    ''' it and clicking Open or Save; the message boxes that follow are answered by Later.
    ''' </summary>
    Private Class FileAnswer
        Implements IDisposable

        Public Later As Dialogs
        Private ReadOnly Box As FileDialog, Name As String
        Private WithEvents Tick As New Timer With {.Interval = 50}

        Public Sub New(ByVal box As FileDialog, ByVal name As String)
            Me.Box = box
            Me.Name = name
            Tick.Start()
        End Sub

        Private Function Part(ByVal field As String) As Object
            Return GetType(FileDialog).GetField(field, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box)
        End Function

        Private Sub OnTick(ByVal sender As Object, ByVal e As EventArgs) Handles Tick.Tick
            Dim form As Form = Part("form")
            If form Is Nothing OrElse Not form.Visible Then Return
            Tick.Stop()
            Later = New Dialogs(DialogResult.Yes)
            CType(Part("fileNameComboBox"), ComboBox).Text = Name
            CType(Part("openSaveButton"), Button).PerformClick()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Tick.Dispose()
            If Later IsNot Nothing Then Later.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' File > Open or File > Save as... with the file name given; returns the messages that followed.
    ''' </summary>
    Private Shared Function FileMenu(ByVal item As String, ByVal dialog As String, ByVal file As String) As List(Of String)
        Dim m = Main()
        Using a As New FileAnswer(Member(m, "_" & dialog), file)
            Menu(m, item).PerformClick()
            Return a.Later.Texts
        End Using
    End Function

    Private Shared ReadOnly Models As String() = {"D5060S", "D5072S", "D5072D", "D5072S_087", "D5072D_087", "D5072S_096", "D5072D_096", "D5212Q", "D5231E",
        "D5232Q", "D5233Q", "D5240T", "D5254S", "D5264S", "D5273S", "D5274S", "D5293S", "D5295S", "D5294S", "5700"}

    Public Shared ReadOnly Property EveryModel As IEnumerable(Of Object())
        Get
            Return Models.Select(Function(model) New Object() {model})
        End Get
    End Property

    ''' <summary>
    ''' In debug mode the HART multiplexer chosen offline shows its debug tab once its panel is on the
    ''' window (shown before, the offline selection ended the program).
    ''' </summary>
    <Fact>
    Public Sub OfflineHartMultiplexerInDebugMode()
        DebugMode = True
        Try
            SelectOffline("MN_ModuleModel5700")
            Assert.Equal(2, CType(SWC5090.General.CurrentPanel, Control).Controls.OfType(Of TabControl)().Single().TabPages.Count)
        Finally
            DebugMode = False
        End Try
    End Sub

    ''' <summary>
    ''' Each model chosen offline names the default file of its software revision, Load Factory
    ''' Settings names it again, and the file shipped under that name holds the model's codes.
    ''' </summary>
    <Theory>
    <MemberData(NameOf(EveryModel))>
    Public Sub OfflineModelsLoadTheirDefaultFile(ByVal model As String)
        Dim name As String = SelectOffline("MN_ModuleModel" & model)
        Using d As New Dialogs(DialogResult.Yes)
            Menu(Main(), "LoadFactorySettings").PerformClick()
        End Using
        Assert.Equal(Application.StartupPath & "\Defaults\" & name.Replace("/", "\"), FileName)
        Select Case SWC5090.General.CommunicationType
            Case SWC5090.General.CommunicationEnum.ASCII
                Assert.Equal({CUInt(D5000ModelIndex), 0UI}, {ModuleInfo.instcode.value, ModuleInfo.optcode.value})
            Case SWC5090.General.CommunicationEnum.ModBus_Group1
                Assert.Equal({D5000ModelIndex, SWC5090.General.Option_Code}, {CInt(ModbusInfo2.instCode.value), CInt(ModbusInfo2.optCode.value)})
            Case Else
                Assert.Equal(D5000ModelIndex, CInt(ModbusInfo3.instCode.value))
        End Select
    End Sub

    ''' <summary>
    ''' Every shipped default file, also those of the revisions only a module read reaches, opens
    ''' with File > Open into the panel of its codes; but for the ASCII D5273S revision 3 file, that
    ''' the file header gives to Modbus, where no D5273S revision 3 panel is (Load Factory Settings
    ''' reads it over ASCII).
    ''' </summary>
    <Fact>
    Public Sub EveryDefaultFileOpens()
        Dim m = Main()
        For Each file In Directory.GetFiles(Shipped(""), "*.cfg", SearchOption.AllDirectories).Where(Function(f) Not f.EndsWith("Rev3/D5273S.cfg"))
            D5000ModelIndex = 0
            Dim texts = FileMenu("MN_FileOpen", "OpenFileDialog1", file)
            Assert.True(texts.Count = 0, file & ": " & String.Join(" | ", texts))
            Assert.Equal(file, ModuleFileName)
            Assert.NotEqual(0, D5000ModelIndex)
            Assert.Contains(SWC5090.General.CurrentPanel, m.Controls.Cast(Of Object))
        Next
    End Sub

    ''' <summary>
    ''' Save as... to a Linux path, Open after another model was chosen, then Save: the model, its
    ''' link and panel come back, and Save writes the bytes Save as... wrote.
    ''' </summary>
    <Theory>
    <MemberData(NameOf(EveryModel))>
    Public Sub OpenSaveAndSaveAsRoundTrip(ByVal model As String)
        SelectOffline("MN_ModuleModel" & model)
        Dim link = SWC5090.General.CommunicationType, index = D5000ModelIndex, panel = SWC5090.General.CurrentPanel.GetType()
        ' One folder for every case: Mono's file dialog starts in the folder it last showed, and
        ' complains when that folder is gone.
        Dim file = Path.Combine(Path.GetTempPath(), "SWC5090 file jobs", model & ".cfg")
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        FileMenu("MN_FileSaveAs", "SaveFileDialog1", file)
        Assert.Equal({file, Path.GetDirectoryName(file), model & ".cfg"}, {ModuleFileName, SelectedDir, SelectedFileName})
        Assert.EndsWith("File Name: " & model & ".cfg", Main().Text)
        Dim saved = IO.File.ReadAllBytes(file)

        SelectOffline(If(model = "D5060S", "MN_ModuleModelD5274S", "MN_ModuleModelD5060S"))
        Assert.Empty(FileMenu("MN_FileOpen", "OpenFileDialog1", file).Where(Function(t) Not t.Contains("reloaded from File")))
        Assert.Equal(link, SWC5090.General.CommunicationType)
        Assert.Equal(index, D5000ModelIndex)
        Assert.Equal(panel, SWC5090.General.CurrentPanel.GetType())
        Assert.Equal(file, ModuleFileName)

        IO.File.Delete(file)
        Using d As New Dialogs()
            Menu(Main(), "MN_FileSave").PerformClick()
        End Using
        Assert.Equal(saved, IO.File.ReadAllBytes(file))
        IO.File.Delete(file)
    End Sub

    ''' <summary>
    ''' A file that is not a configuration, or one that can't be opened (held by another program),
    ''' is refused, and the configuration loaded keeps its link and its file, the one Save then writes.
    ''' </summary>
    <Fact>
    Public Sub OpenRefusesAFileThatIsNotAConfiguration()
        SelectOffline("MN_ModuleModelD5072S")
        Dim file = Path.GetTempFileName(), notes = Path.GetTempFileName()
        FileMenu("MN_FileSaveAs", "SaveFileDialog1", file)
        IO.File.WriteAllText(notes, "Readings of pump 1, taken by hand on Monday: 4.2 mA, 11.9 mA, 19.8 mA.")
        Dim texts = FileMenu("MN_FileOpen", "OpenFileDialog1", notes)
        Assert.Contains(texts, Function(t) t.StartsWith("Error:"))
        FileMenu("MN_FileOpen", "OpenFileDialog1", file)
        Using IO.File.Open(file, FileMode.Open, FileAccess.Read, FileShare.None)
            FileMenu("MN_FileOpen", "OpenFileDialog1", file)
        End Using
        Assert.Equal(SWC5090.General.CommunicationEnum.ModBus_Group1, SWC5090.General.CommunicationType)
        Assert.Equal(file, ModuleFileName)
        Using d As New Dialogs()
            Menu(Main(), "MN_FileSave").PerformClick()
        End Using
        Assert.StartsWith("Readings", IO.File.ReadAllText(notes))
        IO.File.Delete(file)
        IO.File.Delete(notes)
    End Sub

    ''' <summary>
    ''' An edit's unsaved-change mark stays, and later edits still set it, when File > Save as... or
    ''' File > Open is cancelled.
    ''' </summary>
    <Fact>
    Public Sub CancelledSaveAsAndOpenKeepTheUnsavedMark()
        SelectOffline("MN_ModuleModelD5072S")
        D5072Tests.Pick(SWC5090.General.CurrentPanel.Pnl_Input1, "CB_BURNOUT", 1)
        Assert.True(AnyChange)
        Using d As New Dialogs(DialogResult.Cancel)
            Menu(Main(), "MN_FileSaveAs").PerformClick()
            Menu(Main(), "MN_FileOpen").PerformClick()
        End Using
        Assert.Equal({True, True}, {AnyChange, Star})
    End Sub

    ''' <summary>
    ''' Save as... on the HART multiplexer writes the file alone: the module connected gets no store
    ''' command (10 at 200; the save wrote the screen to the module and stored it).
    ''' </summary>
    <Fact>
    Public Sub SaveAsOnTheHartMultiplexerLeavesItsModule()
        SelectOffline("MN_ModuleModel5700")
        Using m As New StandIn("modbus2", inst:=13, sw:=2, hw:=1)
            m.OpenModbus()
            Dim file = Path.GetTempFileName()
            FileMenu("MN_FileSaveAs", "SaveFileDialog1", file)
            Dim store As New Modbus_Vars.VarUshort(200, 0, ModbusServices.Cmd_enum.ReadHoldingRegisters)
            Assert.True(store.Read(1))
            Assert.Equal(0US, store.value)
            Assert.True(New FileInfo(file).Length > 0)
            IO.File.Delete(file)
        End Using
    End Sub

    ''' <summary>
    ''' Store to device writes the panel to the module the scan finds (the D5254S tag at code 548,
    ''' its output downscale at 160); a module of another model is refused and nothing is written.
    ''' </summary>
    <Theory>
    <InlineData(11, "TANK7")>
    <InlineData(12, "")>
    Public Sub StoreWritesThePanelToAModuleOfItsModel(ByVal inst As Integer, ByVal stored As String)
        Using m As New StandIn("ascii", inst, 0, 0, 1)
            SelectOffline("MN_ModuleModelD5254S")
            SWC5090.General.CurrentPanel.Pnl_Input._ModuleTag = "TANK7"
            Using d As New Dialogs(DialogResult.Yes)
                Main().BT_Write.PerformClick()
                Assert.Contains(d.Texts, Function(t) t.Contains(If(stored = "", "Current configuration is for D5254S", "written successfully")))
            End Using
            Dim tag As New VarTag(548, 0, "?"), downscale As New VarInt32(160, 0, -1)
            Assert.True(tag.ReadFromSerial() And downscale.ReadFromSerial())
            Assert.Equal(stored, tag.value.Trim(ChrW(0)))
            Assert.Equal(If(stored = "", 0, 40000), downscale.value)
        End Using
    End Sub

    ''' <summary>
    ''' Settings > Temperature Scale turns the temperatures shown to °F and back, on a Modbus model
    ''' and on an ASCII one (a D5072S default opened from its file).
    ''' </summary>
    <Theory>
    <InlineData("MN_ModuleModelD5072S")>
    <InlineData("MN_ModuleModelD5274S")>
    <InlineData("Rev2/D5072S.cfg")>
    Public Sub TemperatureScaleShowsFahrenheitAndCelsius(ByVal model As String)
        Dim m = Main()
        If model.EndsWith(".cfg") Then
            FileMenu("MN_FileOpen", "OpenFileDialog1", Shipped(model))
            Assert.Equal(SWC5090.General.CommunicationEnum.ASCII, SWC5090.General.CommunicationType)
        Else
            SelectOffline(model)
        End If
        Assert.True(Menu(m, "TemperatureScaleMenu").Available)
        Menu(m, "CelsiusToolStripMenuItem").PerformClick()
        Assert.Equal("0.0 [°C]", Shown())
        Menu(m, "FahrenheitToolStripMenuItem").PerformClick()
        Assert.Equal("32.0 [°F]", Shown())
        Assert.Equal(TempScale.Fahrenheit, CType(TemperatureScaleSelected, TempScale))
        Assert.False(Menu(m, "FahrenheitToolStripMenuItem").Enabled)
        Menu(m, "CelsiusToolStripMenuItem").PerformClick()
        Assert.Equal("0.0 [°C]", Shown())
    End Sub

    ''' <summary>
    ''' The cold junction reference and its unit, as the Input tab shows them ("0.0 [°C]").
    ''' </summary>
    Private Shared Function Shown() As String
        Return SWC5090.General.CurrentPanel.Controls.Find("TXT_ColdJunctionReference", True)(0).Text & " " &
               SWC5090.General.CurrentPanel.Controls.Find("LB_CJRefUnit", True)(0).Text
    End Function

    ''' <summary>
    ''' In °F, File > Open of a 0 °C configuration shows 32.0 °F, and 0.0 °C after Celsius; Save as...
    ''' in °F writes what Save as... in °C writes, and Open in °C gives back 0.0 °C.
    ''' </summary>
    <Fact>
    Public Sub OpenAndSaveAsInFahrenheitKeepTheCelsiusValues()
        Dim m = Main()
        SelectOffline("MN_ModuleModelD5072S")
        Dim files = {"Celsius", "Fahrenheit"}.Select(Function(f) Path.Combine(Path.GetTempPath(), "SWC5090 file jobs", f & ".cfg")).ToArray()
        Directory.CreateDirectory(Path.GetDirectoryName(files(0)))
        For Each scale In {0, 1}
            Menu(m, If(scale = 0, "CelsiusToolStripMenuItem", "FahrenheitToolStripMenuItem")).PerformClick()
            FileMenu("MN_FileOpen", "OpenFileDialog1", Shipped("Rev2/D5072S.cfg"))
            Assert.Equal(If(scale = 0, "0.0 [°C]", "32.0 [°F]"), Shown())
            FileMenu("MN_FileSaveAs", "SaveFileDialog1", files(scale))
        Next
        Assert.Equal(IO.File.ReadAllBytes(files(0)), IO.File.ReadAllBytes(files(1)))
        Menu(m, "CelsiusToolStripMenuItem").PerformClick()
        Assert.Equal("0.0 [°C]", Shown())
        FileMenu("MN_FileOpen", "OpenFileDialog1", files(1))
        Assert.Equal("0.0 [°C]", Shown())
        Array.ForEach(files, AddressOf IO.File.Delete)
    End Sub

    ''' <summary>
    ''' File > Open of an ASCII D5072D configuration shows the file's values on both inputs, not the
    ''' panel's starting ones (its Load, run when the panel joined the window, reset them).
    ''' </summary>
    <Fact>
    Public Sub OpenShowsTheValuesOfAnAsciiD5072DFile()
        FileMenu("MN_FileOpen", "OpenFileDialog1", Shipped("Rev2/D5072D.cfg"))
        Dim file = Path.Combine(Path.GetTempPath(), "SWC5090 file jobs", "D5072D ascii.cfg")
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Dim p = SWC5090.General.CurrentPanel
        For Each i In {p.Pnl_Input1, p.Pnl_Input2}
            i._ColdJunctionSource = "Fixed"
            i._ColdJunctionReference = If(i Is p.Pnl_Input1, 250, 300)
        Next
        FileMenu("MN_FileSaveAs", "SaveFileDialog1", file)
        FileMenu("MN_FileOpen", "OpenFileDialog1", file)
        p = SWC5090.General.CurrentPanel
        Assert.Equal(SWC5090.General.CommunicationEnum.ASCII, SWC5090.General.CommunicationType)
        Assert.Equal({"Fixed", "250", "Fixed", "300"}, {p.Pnl_Input1, p.Pnl_Input2}.SelectMany(
                     Function(i) {CStr(i._ColdJunctionSource), CStr(i._ColdJunctionReference)}))
        IO.File.Delete(file)
    End Sub

    ''' <summary>
    ''' The cold junction reference (tenths of °C) keeps its value when the sensor type is set again,
    ''' in °C and in °F (it was multiplied by 10 in °C and divided by 10 in °F).
    ''' </summary>
    <Fact>
    Public Sub ColdJunctionReferenceKeepsItsValueOnASensorChange()
        Dim m = Main()
        SelectOffline("MN_ModuleModelD5072S")
        Dim input = SWC5090.General.CurrentPanel.Pnl_Input1
        For Each scale In {"CelsiusToolStripMenuItem", "FahrenheitToolStripMenuItem"}
            Menu(m, scale).PerformClick()
            input._ColdJunctionReference = 250
            input._SensorType = input._SensorType
            Assert.Equal(250, CInt(input._ColdJunctionReference))
        Next
    End Sub

    ''' <summary>
    ''' Module > Show Identification shows the codes read from the module (instrument, option,
    ''' hardware, software), on a Modbus and on an ASCII module.
    ''' </summary>
    <Theory>
    <InlineData("modbus1", 20, 0, 1, 3)>
    <InlineData("ascii", 11, 0, 0, 2)>
    Public Sub ShowIdentificationShowsTheCodesRead(ByVal protocol As String, ByVal inst As Integer, ByVal opt As Integer, ByVal sw As Integer, ByVal hw As Integer)
        Dim main = FileJobsTests.Main()
        Using m As New StandIn(protocol, inst, opt, sw, hw), d As New Dialogs(DialogResult.Yes)
            main.BT_Read.PerformClick()
        End Using
        Dim shown As String = Nothing
        Using peek As New Timer With {.Interval = 50}
            AddHandler peek.Tick, Sub()
                                      Dim f = Application.OpenForms.OfType(Of SWC5090.FormIdentify).FirstOrDefault()
                                      If f Is Nothing Then Return
                                      shown = String.Join(" ", {"InstrumentCode", "OptionCode", "HardwareRevision", "SoftwareRevision"}.Select(
                                          Function(n) CStr(CObj(f.Controls.Find("CC_" & n, True)(0))._Text)))
                                      f.Close()
                                  End Sub
            peek.Start()
            Menu(main, "MN_ModuleIdentify").PerformClick()
        End Using
        Assert.Equal(String.Join(" ", inst, opt, hw, sw), shown)
    End Sub

    ''' <summary>
    ''' The D5254S shows its Advanced Options; Maintenance mode opens the maintenance panel with the
    ''' module's maintenance switch (code 530) off, and leaving it gives the menu back.
    ''' </summary>
    <Fact>
    Public Sub D5254SAdvancedOptionsReachTheMaintenancePanel()
        Dim main = FileJobsTests.Main()
        SelectOffline("MN_ModuleModelD5060S")
        Assert.False(Menu(main, "MN_AdvancedOptions_D5254S").Available)
        SelectOffline("MN_ModuleModelD5254S")
        Assert.True(Menu(main, "MN_AdvancedOptions_D5254S").Available)
        Using m As New StandIn("ascii", 11, 0, 0, 1)
            Dim switch As New VarUInt16(530, 0, 125)
            Assert.True(m.OpenAscii() And switch.WriteToSerial())
            Menu(main, "MN_MAINTENANCE_MODE").PerformClick()
            Dim maintenance As Control = SWC5090.General.CurrentPanel.Pnl_Maintenance
            Assert.True(maintenance.Visible)
            Assert.False(main.MN_Main.Enabled)
            Assert.True(switch.ReadFromSerial())
            Assert.Equal(0UI, switch.value)
            Using d As New Dialogs(DialogResult.OK)
                CType(maintenance.Controls.Find("BTN_MNT_INACTIVE", True)(0), Button).PerformClick()
            End Using
            Assert.False(maintenance.Visible)
            Assert.True(main.MN_Main.Enabled)
        End Using
    End Sub

End Class
