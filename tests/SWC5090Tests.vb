Imports System.Windows.Forms
Imports Xunit
Imports SWC5090
Imports CommonDll.General

''' <summary>
''' The program's own jobs, through FormMain and its helpers as the program joins them.
''' </summary>
Public Class SWC5090Tests

    ''' <summary>
    ''' A main form whose SWC5090.ini is a file of the test's own, not one beside the test host.
    ''' </summary>
    Private Shared Function NewMain(Optional ByVal iniPath As String = Nothing) As FormMain
        ' Sets the private IniFilePath through reflection after construction, so IniFileWrite and
        ' IniFileRead use this path, or a new empty temp file when none is given, rather than the
        ' SWC5090.ini beside the test host.
        Dim main As New FormMain()
        GetType(FormMain).GetField("IniFilePath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(main, If(iniPath, IO.Path.GetTempFileName()))
        Return main
    End Function

    Private Shared Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        ' Searches the whole control tree of f and takes the first control with that name; a name
        ' with no match indexes an empty array and throws IndexOutOfRangeException.
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' The start's scan (ASCII, then Modbus group 1, then group 2), run by ModuleCheck when no link
    ''' is chosen yet, finds the module on the line and accepts it as the model loaded.
    ''' </summary>
    <Theory>
    <InlineData("ascii", 11, SWC5090.General.CommunicationEnum.ASCII)>
    <InlineData("modbus1", 3, SWC5090.General.CommunicationEnum.ModBus_Group1)>
    <InlineData("modbus2", 13, SWC5090.General.CommunicationEnum.ModBus_Group2)>
    Public Sub ScanFindsTheModulesLink(ByVal protocol As String, ByVal inst As Integer, ByVal link As SWC5090.General.CommunicationEnum)
        ' m answers on the line in the given protocol with these codes, and its Port is where the
        ' scan must settle; Dialogs answers any message box the scan opens and keeps its text.
        Using m As New StandIn(protocol, inst, 0, 0, 1), d As New Dialogs()
            ' None means no link is chosen yet, so ModuleCheck runs the whole scan;
            ' D5000ModelIndex is the model loaded, which the found module must match.
            SWC5090.General.CommunicationType = SWC5090.General.CommunicationEnum.None
            D5000ModelIndex = inst
            SWC5090.General.Option_Code = 0
            Assert.True(NewMain().ModuleCheck())
            ' The found link is recorded in CommunicationType and the port in MainComName, which
            ' is how the test learns which protocol matched.
            Assert.Equal(link, SWC5090.General.CommunicationType)
            Assert.Equal(MainComName, m.Port)
        End Using
    End Sub

    ''' <summary>
    ''' The panel each chooser creates for a module's codes (read here from a file that is not there,
    ''' so the panel keeps its defaults).
    ''' </summary>
    <Theory>
    <InlineData("modbus1", 3, 0, 5, "Pnl_D5072_Rev3")>
    <InlineData("modbus1", 4, 1, 4, "Pnl_D5072SD_087_Rev3")>
    <InlineData("modbus1", 3, 4, 3, "Pnl_D5072SD_096_Rev5")>
    <InlineData("modbus1", 5, 0, 4, "Pnl_D5072_Rev3")>
    <InlineData("modbus1", 6, 0, 2, "Pnl_5231")>
    <InlineData("modbus1", 9, 0, 4, "Pnl_5263_Rev1")>
    <InlineData("modbus1", 10, 0, 5, "Pnl_5264_Rev6")>
    <InlineData("modbus1", 16, 0, 0, "Pnl_5233Q_Rev0")>
    <InlineData("modbus1", 20, 0, 1, "Pnl_D5274S_Rev3")>
    <InlineData("modbus1", 21, 0, 0, "Pnl_D5060S_Rev0")>
    <InlineData("modbus2", 13, 0, 0, "Pnl_D5700_Rev2")>
    <InlineData("ascii", 1, 0, 0, "Pnl_D5293S_94S_95S_rev2")>
    <InlineData("ascii", 4, 0, 1, "Pnl_D5072_Rev3")>
    <InlineData("ascii", 6, 0, 0, "Pnl_5231")>
    <InlineData("ascii", 7, 0, 0, "Pnl_5240T")>
    <InlineData("ascii", 9, 0, 2, "Pnl_5263_Rev0")>
    <InlineData("ascii", 10, 0, 0, "Pnl_5264_Rev1_2")>
    <InlineData("ascii", 11, 0, 0, "Pnl_D5254S_Rev4")>
    <InlineData("ascii", 12, 0, 1, "Pnl_D5212Q_Rev1")>
    Public Sub ChoosersCreateThePanelOfTheCodes(ByVal protocol As String, ByVal inst As Integer, ByVal opt As Integer, ByVal sw As Integer, ByVal panel As String)
        ' Mform must hold a main form before a chooser runs, since the panels join the main form.
        SWC5090.General.Mform = NewMain()
        Choose(protocol, inst, opt, sw)
        Assert.Equal(panel, SWC5090.General.CurrentPanel.GetType().Name)
        ' The chooser also copies the instrument code into D5000ModelIndex, checked here beside
        ' the panel type.
        Assert.Equal(inst, D5000ModelIndex)
    End Sub

    ''' <summary>
    ''' The chooser of the protocol creates the panel of the module's codes.
    ''' </summary>
    Friend Shared Sub Choose(ByVal protocol As String, ByVal inst As Integer, ByVal opt As Integer, ByVal sw As Integer)
        ' A configuration path that does not exist, so the created panel finds nothing to read and
        ' keeps its defaults.
        FileName = IO.Path.Combine(IO.Path.GetTempPath(), "no such configuration.cfg")
        Using d As New Dialogs()
            Select Case protocol
                Case "ascii"
                    SWC5090.General.CommunicationType = SWC5090.General.CommunicationEnum.ASCII
                    ' The codes go where each chooser reads them: ASCII in ModuleInfo, group 1 in
                    ' ModbusInfo2, group 2 in ModbusInfo3, which takes no option code.
                    ModuleInfo.instcode.value = inst : ModuleInfo.optcode.value = opt : ModuleInfo.softcode.value = sw
                    Assert.True(SWC5090.General.ASCII_Panel.Pnl_Revision("File"))
                Case "modbus1"
                    SWC5090.General.CommunicationType = SWC5090.General.CommunicationEnum.ModBus_Group1
                    ModbusInfo2.instCode.value = inst : ModbusInfo2.optCode.value = opt : ModbusInfo2.swCode.value = sw
                    SWC5090.General.MODBUS_Panel.Pnl_Revision_Group1("File")
                Case "modbus2"
                    SWC5090.General.CommunicationType = SWC5090.General.CommunicationEnum.ModBus_Group2
                    ModbusInfo3.instCode.value = inst : ModbusInfo3.swCode.value = sw
                    SWC5090.General.MODBUS_Panel.Pnl_Revision_Group2("File")
            End Select
        End Using
    End Sub

    <Fact>
    Public Sub RevisionCheckAcceptsKnownRevisionsAndRefusesNewer()
        ' For a D5072S, RevisionCheck accepts 5 and Read_RevisionCheck accepts 3, and both refuse
        ' 6; the two refusals leave exactly two message texts, so the accepted revisions show
        ' none.
        D5000ModelIndex = ModelTypes.D5072S
        Using d As New Dialogs()
            Assert.True(SWC5090.General.RevisionCheck(5))
            Assert.True(SWC5090.General.Read_RevisionCheck(3))
            Assert.False(SWC5090.General.RevisionCheck(6))
            Assert.False(SWC5090.General.Read_RevisionCheck(6))
            Assert.Equal(2, d.Texts.Count)
            ' A model MostRecentVersions has no entry for is accepted.
            D5000ModelIndex = ModelTypes.D5060S
            ' A D5060S with revision 9 still passes, because a model with no entry in
            ' MostRecentVersions is accepted.
            Assert.True(SWC5090.General.RevisionCheck(9))
        End Using
    End Sub

    <Fact>
    Public Sub LoginAcceptsThePasswordAndCountsWrongOnes()
        SWC5090.General.Mform = NewMain()
        ' The hash input is the decimal text of each encrypted byte joined with no separator
        ' (bytes 12 and 5 give "125"), so AdminPwd holds the same hash the login computes from
        ' "secret".
        Dim hashInput As String = ""
        For Each b As Byte In CommonDll.Cyber.Encrypt("secret")
            hashInput &= b
        Next
        SWC5090.General.AdminPwd = SWC5090.General.GetHash(hashInput)
        ' retry starts at 1; the wrong password raises it to 2 and the right one sets it back to
        ' 1.
        SWC5090.General.retry = 1
        Using d As New Dialogs(), login As New DB_LogIn()
            login.Show()
            ' The Administrator enum value serves directly as the combo index.
            Find(Of ComboBox)(login, "CB_USER").SelectedIndex = SessionRoleEnum.Administrator
            Find(Of TextBox)(login, "TXT_PWD").Text = "wrong"
            ' A wrong password shows one INVALID PASSWORD message and leaves the dialog's result
            ' short of OK, so the second try runs on the same open form.
            Find(Of Button)(login, "OK_Button").PerformClick()
            Assert.Equal(2, SWC5090.General.retry)
            Assert.Contains("INVALID PASSWORD", d.Texts.Single())
            Assert.NotEqual(DialogResult.OK, login.DialogResult)

            Find(Of TextBox)(login, "TXT_PWD").Text = "secret"
            Find(Of Button)(login, "OK_Button").PerformClick()
            Assert.Equal(DialogResult.OK, login.DialogResult)
            Assert.Equal(1, SWC5090.General.retry)
            Assert.True(SWC5090.General.pwdEnabled)
        End Using
    End Sub

    <Fact>
    Public Sub IniFileRoundTripAndCorruptFile()
        Dim ini As String = IO.Path.GetTempFileName()
        Dim main As FormMain = NewMain(ini)
        MainComName = "/dev/ttyUSB51"
        SWC5090.General.retry = 2
        D5000ModelIndex = ModelTypes.D5072S
        TemperatureScaleSelected = TempScale.Fahrenheit
        main.IniFileWrite()
        ' The written values are changed in memory before the read, so the asserts prove they came
        ' back from the file and not from the fields.
        MainComName = "COM1"
        SWC5090.General.retry = 1
        TemperatureScaleSelected = TempScale.Celsius
        Assert.True(main.IniFileRead())
        Assert.Equal("/dev/ttyUSB51", MainComName)
        Assert.Equal(2, SWC5090.General.retry)
        Assert.Equal(TempScale.Fahrenheit, CType(TemperatureScaleSelected, TempScale))

        ' Overwrites the ini with nothing but IniRevision, as BinaryWriter encodes it; with no
        ' settings after it, IniFileRead returns False and shows a message that mentions
        ' corrupted.
        Using w As New IO.BinaryWriter(IO.File.Open(ini, IO.FileMode.Create))
            w.Write(IniRevision)
        End Using
        Using d As New Dialogs()
            Assert.False(main.IniFileRead())
            Assert.Contains(d.Texts, Function(t) t.Contains("corrupted"))
        End Using
        IO.File.Delete(ini)
    End Sub

End Class
