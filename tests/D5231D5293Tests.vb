Imports System.IO
Imports Xunit
Imports CommonDll
Imports Tests.D5233D5240Tests

''' <summary>
''' SWC5090's D5231E and D5293S family panels (004), created as SWC5090 creates them and driven late
''' bound. The Advanced options values are those of SWC5090's enums: LoadType {AUTO, GENERIC_LOAD,
''' SOLENOID}, polarity {unipolar, bipolar}, InputImpedanceEnum {ALWAYSON, ALWAYSOFF, MIRRORON}.
''' </summary>
Public Class D5231D5293Tests

    ''' <summary>
    ''' Show builds the panel on a fresh main form and returns it as Object, so Load_Module and
    ''' Pnl_Cfg are resolved late bound, in that order, on the shown panel; a renamed member fails
    ''' only when a test runs.
    ''' </summary>
    Private Shared Function D5293S() As Object
        Dim p = Show(Function(f) New SWC5090.D5293S_94S_95S_Rev2.Pnl_D5293S_94S_95S_rev2(f))
        p.Load_Module()
        p.Pnl_Cfg(General.ModelTypes.D5293S)
        Return p
    End Function

    ''' <summary>
    ''' Joins the four option labels with "|" in a fixed order (load type, polarity, impedance,
    ''' hysteresis), which is the shape of every expected string here; Shown throws if a label is
    ''' not found.
    ''' </summary>
    Private Shared Function Options(ByVal p As Object) As String
        Return String.Join("|", {"LB_LoadType", "LB_Polarity", "LB_Impedance", "LB_Hysteresis"}.Select(Function(n) Shown(p, n).Text))
    End Function

    <Fact>
    Public Sub D5293SAdvancedOptionsShowAndSurviveTheFile()
        Dim p = D5293S()
        ' Chooses index 2 of LoadType (SOLENOID), 1 of polarity (bipolar), 2 of InputImpedanceEnum
        ' (MIRRORON) and hysteresis 1, which are the four values the expected string names.
        p._LoadType(2, 1)
        p._PloarityLoad(1, 1)
        p._InputImpedance(2, 1)
        p._Hysteresis(1, 1)
        Dim shownOptions = "Load type: Solenoid|Load interruption: Bipolar|Input impedance: Mirror|Hysteresis: ON"
        Assert.Equal(shownOptions, Options(p))
        Dim ms As New MemoryStream
        Assert.True(p.WriteToFile(New BinaryWriter(ms)))
        ' After the write, every option goes back to index 0, so the final match can only come
        ' from the file image read back.
        p._LoadType(0, 1)
        p._PloarityLoad(0, 1)
        p._InputImpedance(0, 1)
        p._Hysteresis(0, 1)
        Assert.True(p.ReadFromFile(New BinaryReader(New MemoryStream(ms.ToArray()))))
        ' The labels are compared only after this parameterless ReadFromFile, which follows the
        ' read from the stream.
        p.ReadFromFile()
        Assert.Equal(shownOptions, Options(p))
    End Sub

    <Fact>
    Public Sub D5293SOfflineLoadOfTheDefaultFile()
        Dim p = D5293S()
        ' Hysteresis is set to 1 before the load, but the expected text says OFF, so the file's
        ' value has to replace it.
        p._Hysteresis(1)
        Assert.True(ReadConfiguration(p, Defaults("Rev2/D5293S.cfg")))
        p.VarsToScreen()
        ' The default file is expected to carry instrument code 1 and software code 2, the same
        ' codes the module test below gives its StandIn.
        Assert.Equal({1UI, 2UI}, {General.ModuleInfo.instcode.value, General.ModuleInfo.softcode.value})
        Assert.Equal("Load type: Generic load|Load interruption: Unipolar|Input impedance: Always ON|Hysteresis: OFF", Options(p))
        ' Although its text is set, the hysteresis label is expected to be hidden after this
        ' default file is loaded.
        Assert.False(Shown(p, "LB_Hysteresis").Visible)
    End Sub

    <Fact>
    Public Sub D5293SModuleReadAndWrite()
        Using m As New StandIn("ascii", inst:=1, sw:=2)
            Assert.True(m.OpenAscii())
            ' And, not AndAlso, so both seed writes run. The value 2 at code 102 is expected to
            ' show as "Solenoid", which is index 2 of LoadType.
            Assert.True(New VarUInt16(102, 0, 2).WriteToSerial() And New VarTag(548, 0, "PUMP 3").WriteToSerial())
            Dim p = D5293S()
            Assert.True(p.ReadFromModule())
            Assert.StartsWith("Load type: Solenoid", Options(p))
            ' The tag is checked in a shared field of SWC5090.D5293S_D5294S_Rev0.General, not on
            ' the panel.
            Assert.Equal("PUMP 3", SWC5090.D5293S_D5294S_Rev0.General.ModuleTag)
            p._InputImpedance(1, 1)
            Assert.True(p.WriteToModule())
            ' Both holders start at 0. Reading 1 from both shows that the write set code 104 to
            ' impedance index 1 and set code 464.
            Dim impedance As New VarUInt16(104, 0, 0), command As New VarUInt16(464, 0, 0)
            Assert.True(impedance.ReadFromSerial() And command.ReadFromSerial())
            Assert.Equal({1UI, 1UI}, {impedance.value, command.value})
        End Using
    End Sub

    <Fact>
    Public Sub D5231EOfflineLoadOfTheDefaultFile()
        ' Communication type is a shared setting, so it stays ASCII for any test that runs after
        ' this one.
        SWC5090.General.CommunicationType = SWC5090.General.CommunicationEnum.ASCII
        Dim p = Show(Function(f) New SWC5090.D5231_Rev6.Pnl_5231(f))
        p.Load_ModuleD5231E()
        p.VariablesInitialization()
        Assert.True(ReadConfiguration(p, Defaults("Rev0/D5231E.cfg")))
        p.VarsToScreen()
        Assert.Equal(CUInt(General.ModelTypes.D5231E), General.ModuleInfo.instcode.value)
        ' The default file is expected to give Modbus address 1 at 4800 baud.
        Assert.Equal("Modbus: address 1, 4800 baud, no parity 1 stop bit", Shown(p, "LB_Modbus").Text)
    End Sub

    ''' <summary>
    ''' Each panel chosen offline fills the window: its tab control is the panel's size and all it
    ''' shows lies within its parent (before, the tab control kept its default 200 x 100, as Mono
    ''' never lays out the panel to dock it, and cut the rest off).
    ''' </summary>
    <Theory>
    <InlineData("D5231E")>
    <InlineData("D5240T")>
    <InlineData("D5293S")>
    Public Sub OfflinePanelShowsAllItsControls(ByVal model As String)
        ' The model is chosen through the main form's menu item MN_ModuleModel plus the model
        ' name, while Dialogs answers Yes to any dialog the click raises.
        Using d As New Dialogs(DialogResult.Yes)
            FileJobsTests.Menu(FileJobsTests.Main(), "MN_ModuleModel" & model).PerformClick()
        End Using
        ' The shared CurrentPanel is expected to hold the panel the menu click created.
        Dim p As Control = SWC5090.General.CurrentPanel
        Assert.Equal(p.Size, p.Controls("TabControl1").Size)
        ' The panel and each visible descendant must lie inside the rectangle from (0,0) to its
        ' parent's size. The failure message names the control and its bounds.
        Assert.All({p}.Concat(SettingsJobsTests.Descendants(p)).Where(Function(c) c.Visible),
                   Sub(c) Assert.True(New Rectangle(Point.Empty, c.Parent.Size).Contains(c.Bounds), c.Name & " " & c.Bounds.ToString()))
    End Sub

    <Fact>
    Public Sub D5231EReadWithoutModuleFails()
        ' No StandIn is opened here, so the read is expected to fail and to show a message
        ' containing "Communication Error".
        Dim p = Show(Function(f) New SWC5090.D5231_Rev6.Pnl_5231(f))
        Using d As New Dialogs
            Assert.False(p.ReadFromModule())
            Assert.Contains("Communication Error", String.Join("|", d.Texts))
        End Using
    End Sub

End Class
