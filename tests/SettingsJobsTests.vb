Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports SWC5090
Imports CommonDll.General

''' <summary>
''' The File > Print, Settings and ? jobs of the main window, clicked on its menu as a user does.
''' Print and Print preview need a printer: the README's test command sets up a PDF printer (CUPS
''' with cups-pdf), which writes each job to ~/PDF.
''' </summary>
Public Class SettingsJobsTests

    ''' <summary>
    ''' The program's main window (My.Forms.FormMain, the form the panels join), started as the
    ''' program starts it (no module on the line yet), with an SWC5090.ini and an app.ini (no
    ''' password) of the test's own.
    ''' </summary>
    Private Shared AppIni As String

    Private Shared Function MainWindow() As FormMain
        Dim forms As Object = GetType(FormMain).Assembly.GetType("SWC5090.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim main As FormMain = CType(forms.GetType().GetProperty("FormMain").GetValue(forms), FormMain)
        AppIni = IO.Path.GetTempFileName()
        IO.File.WriteAllText(AppIni, Hash("default"))
        GetType(FormMain).GetField("IniAdminFilePath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(main, AppIni)
        GetType(FormMain).GetField("IniFilePath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(main, IO.Path.GetTempFileName())
        main.IniFileWrite()
        Using d As New Dialogs(DialogResult.Yes)
            main.Show()
        End Using
        SWC5090.General.Mform = main
        Return main
    End Function

    Private Shared Sub Click(ByVal items As ToolStripItemCollection, ByVal name As String)
        For Each item As ToolStripMenuItem In items.OfType(Of ToolStripMenuItem)
            If item.Name = name Then item.PerformClick() : Return
            Click(item.DropDownItems, name)
        Next
    End Sub

    Private Shared Function Find(Of T As Control)(ByVal f As Control, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' A user at the modal dialog of type T: act is called every 50 ms while it is open, until it
    ''' returns True. Any other modal form (a message box) is answered OK and its text kept in
    ''' Texts, as Dialogs does.
    ''' </summary>
    Private Class User(Of T As Form)
        Implements IDisposable
        Public ReadOnly Texts As New List(Of String)
        Private ReadOnly Act As Func(Of T, Boolean)
        Private WithEvents Tick As New Timer With {.Interval = 50}, Answer As New Timer With {.Interval = 50}
        Private Done As Boolean

        Public Sub New(ByVal act As Func(Of T, Boolean))
            Me.Act = act
            Tick.Start()
            Answer.Start()
        End Sub

        Private Sub OnTick(ByVal sender As Object, ByVal e As EventArgs) Handles Tick.Tick
            Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible)
            If Done Or f Is Nothing Then Return
            Tick.Stop()
            Done = Act(f)
            Tick.Start()
        End Sub

        Private Sub OnAnswer(ByVal sender As Object, ByVal e As EventArgs) Handles Answer.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                If Not f.Modal OrElse TypeOf f Is T Then Continue For
                Dim field = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Texts.Add(f.Text & ": " & If(field Is Nothing, "", CStr(field.GetValue(f))))
                f.DialogResult = DialogResult.OK
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Tick.Dispose()
            Answer.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' A panel of the module on the line, chosen and read by the program as Load from device does.
    ''' </summary>
    Private Shared Sub LoadFromDevice(ByVal main As FormMain, ByVal inst As Integer)
        SWC5090.General.CommunicationType = SWC5090.General.CommunicationEnum.None
        D5000ModelIndex = inst
        SWC5090.General.Option_Code = 0
        Using d As New Dialogs(DialogResult.Yes)
            Assert.True(main.ModuleCheck())
            main.BtnVirtualClick()
        End Using
    End Sub

    Private Shared Function PdfFiles() As String()
        Dim folder As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Return If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder, "*.pdf"), New String() {})
    End Function

    <Fact>
    Public Sub PrintPreviewShowsAndPrintPrintsTheReport()
        Dim main As FormMain = MainWindow()
        Dim pages As Integer = 0
        Using m As New StandIn("modbus1", 20, 0, 1, 1)
            LoadFromDevice(main, 20)
            Using u As New User(Of PrintPreviewDialog)(
                Function(f)
                    f.Document.PrintController = New Printing.PreviewPrintController
                    f.Document.Print()
                    pages = CType(f.Document.PrintController, Printing.PreviewPrintController).GetPreviewPageInfo().Length
                    f.Close()
                    Return True
                End Function)
                Click(main.MN_Main.Items, "MN_FilePreview")
            End Using
            Assert.Equal(1, pages)

            Dim before As String() = PdfFiles()
            Using d As New Dialogs()
                Click(main.MN_Main.Items, "MN_FilePrint")
                Assert.Contains(d.Texts, Function(t) t.Contains("File create successfully."))
            End Using
            Dim timer As Stopwatch = Stopwatch.StartNew
            Do While PdfFiles().Length = before.Length AndAlso timer.ElapsedMilliseconds < 30000
                Threading.Thread.Sleep(200)
            Loop
            Assert.Single(PdfFiles().Except(before))
        End Using
    End Sub

    ''' <summary>
    ''' Settings > Serial lists the ports, Test Port tells whether a module answers there, OK keeps
    ''' the port, and SWC5090.ini brings it to the next start (the setup lists it first).
    ''' </summary>
    <Theory>
    <InlineData("modbus1", "Test was successful")>
    <InlineData("ascii", "Test was successful")>
    <InlineData("none", "No VALRABEX device connected to ")>
    Public Sub SerialSetupTestsThePortAndKeepsIt(ByVal protocol As String, ByVal answer As String)
        Dim main As FormMain = MainWindow()
        Dim listed As New List(Of String)
        Using m As New StandIn(protocol, 11, 0, 0, 1)
            MainComName = ""
            Using u As New User(Of CommonDll.FormComSetup)(
                Function(f)
                    Dim ports As ComboBox = Find(Of ComboBox)(f, "ComboComs")
                    listed.AddRange(ports.Items.Cast(Of String))
                    ports.SelectedItem = m.Port
                    Find(Of Button)(f, "BT_Test").PerformClick()
                    Find(Of Button)(f, "ButtonOk").PerformClick()
                    Return True
                End Function)
                Click(main.MN_Main.Items, "MN_Serial")
                Assert.Contains(m.Port, listed)
                Assert.Contains(u.Texts, Function(t) t.Contains(answer))
            End Using
            Assert.Equal(m.Port, MainComName)

            main.IniFileWrite()
            MainComName = ""
            Assert.True(main.IniFileRead())
            Using setup As New CommonDll.FormComSetup
                setup.ComPortLoad()
                Assert.Equal(m.Port, Find(Of ComboBox)(setup, "ComboComs").SelectedItem)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Settings > Modbus shows the module's address, baud rate and format as the read brought them,
    ''' and OK writes the ones chosen to the module (ASCII: a D5254S; Modbus group 1: a D5072S, and a D5274S, which also shows the termination and byte order).
    ''' </summary>
    <Theory>
    <InlineData("ascii", 11, 0)>
    <InlineData("modbus1", 3, 5)>
    <InlineData("modbus1", 20, 1)>
    Public Sub ModbusSettingsReadAndWriteTheModule(ByVal protocol As String, ByVal inst As Integer, ByVal sw As Integer)
        Dim main As FormMain = MainWindow()
        Dim shown As String = "", ends As Integer = 0
        Using m As New StandIn(protocol, inst, 0, sw, 1)
            LoadFromDevice(main, inst)
            Using u As New User(Of FormModbus)(
                Function(f)
                    shown = Find(Of TextBox)(f, "TX_Address").Text & " " & Find(Of ComboBox)(f, "CB_Baud").Text
                    Find(Of TextBox)(f, "TX_Address").Text = "7"
                    Find(Of ComboBox)(f, "CB_Baud").SelectedIndex = 2
                    Find(Of ComboBox)(f, "CB_Format").SelectedIndex = 2
                    If Find(Of ComboBox)(f, "CB_Termination_Resistance").Visible Then
                        Find(Of ComboBox)(f, "CB_Termination_Resistance").SelectedIndex = 1
                        Find(Of ComboBox)(f, "CB_BigLittleEndian").SelectedIndex = 1
                        ends = 12
                    End If
                    Find(Of Button)(f, "BT_Ok").PerformClick()
                    Return True
                End Function)
                Click(main.MN_Main.Items, "ModbusMenu")
                Assert.Empty(u.Texts)
            End Using
            Assert.Equal(If(protocol = "ascii", "0 4800", "1 38400"), shown)

            Dim settings = If(protocol = "ascii", CObj(ModbusInfo), CObj(ModbusCfg))
            settings.address.value = 0 : settings.baudrate.value = 0 : settings.format.value = 0
            Assert.True(settings.ReadSerial())
            Assert.Equal({7, 2, 2 + ends}, {CInt(settings.address.value), CInt(settings.baudrate.value), CInt(settings.format.value And 15)})
        End Using
    End Sub

    ''' <summary>
    ''' An address that is not an integer from 1 to 247 is refused: the field is set back to 1 and
    ''' the dialog stays open.
    ''' </summary>
    <Theory>
    <InlineData("")>
    <InlineData("abc")>
    <InlineData("1.5")>
    <InlineData("0")>
    <InlineData("248")>
    Public Sub ModbusSettingsRefuseABadAddress(ByVal address As String)
        SWC5090.General.CommunicationType = SWC5090.General.CommunicationEnum.ModBus_Group1
        ModbusCfg.address.value = 5
        Using f As New FormModbus, d As New Dialogs()
            f.Show()
            Find(Of TextBox)(f, "TX_Address").Text = address
            Find(Of Button)(f, "BT_Ok").PerformClick()
            Assert.Contains("Modbus Address must be an integer between 1 and 247", d.Texts.Single())
            Assert.Equal("1", Find(Of TextBox)(f, "TX_Address").Text)
            Assert.True(f.Visible)
            Assert.Equal(5, CInt(ModbusCfg.address.value))
        End Using
    End Sub

    ''' <summary>
    ''' ? > Updates asks the update server (My.Settings.UpdateServer, the stand-in on this machine)
    ''' for the last release and says whether it is newer than this one (2.1.1); without an answer
    ''' it says so.
    ''' </summary>
    <Theory>
    <InlineData("212", "2.1.2", "A new version is available")>
    <InlineData("211", "2.1.1", "The current version is the latest available")>
    <InlineData(Nothing, "", "Error retrieving information from GalleVel Server")>
    <InlineData("2x1", "", "Error retrieving information from GalleVel Server")>
    Public Sub UpdatesSayWhetherANewerVersionExists(ByVal latest As String, ByVal shown As String, ByVal answer As String)
        Dim main As FormMain = MainWindow()
        Dim port As Integer
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        port = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        Dim settings As Configuration.ApplicationSettingsBase = CType(GetType(FormMain).Assembly.GetType("SWC5090.My.MySettings").GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
        settings("UpdateServer") = "http://127.0.0.1:" & port
        Dim server As Process = Nothing
        If latest IsNot Nothing Then
            server = Process.Start(New ProcessStartInfo("mono", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UpdateServer.exe") & " " & port & " " & latest) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Assert.Equal("ready", server.StandardOutput.ReadLine())
        End If
        Dim texts As String = ""
        Try
            Using u As New User(Of FormUpdates)(
                Function(f)
                    If Find(Of Label)(f, "TX_Download").Text = "" Then Return False
                    texts = Find(Of Label)(f, "TX_AvaliableVersion").Text & " " & Find(Of Label)(f, "TX_Download").Text
                    Find(Of Button)(f, "BT_Exit").PerformClick()
                    Return True
                End Function)
                Click(main.MN_Main.Items, "MN_Updates")
                If shown = "" Then Assert.Contains(answer, u.Texts.Single())
            End Using
        Finally
            If server IsNot Nothing Then server.Kill() : server.WaitForExit(5000) : server.Dispose()
        End Try
        If shown <> "" Then Assert.StartsWith(shown & " " & answer, texts)
    End Sub

    <Fact>
    Public Sub AboutShowsItsForm()
        Dim main As FormMain = MainWindow()
        Using d As New Dialogs()
            Click(main.MN_Main.Items, "MN_HelpAbout")
            Assert.Equal({"VALRABEX International s.r.l.: "}, d.Texts)
        End Using
    End Sub

    Private Shared Function Hash(ByVal password As String) As String
        Return SWC5090.General.GetHash(String.Concat(CommonDll.Cyber.Encrypt(password)))
    End Function

    ''' <summary>
    ''' ? > Administrator tools > Password management enables a password, changes it and disables it,
    ''' each time rewriting app.ini with the new password's hash (no password: that of "default");
    ''' an empty field, a wrong old password or a confirmation that differs change nothing.
    ''' </summary>
    <Fact>
    Public Sub PasswordManagementEnablesChangesAndDisables()
        Dim main As FormMain = MainWindow()
        Assert.True(main.IniAdminFileRead())
        SWC5090.General.pwdEnabled = False
        Dim change = Function(enable As Boolean, old As String, newPassword As String, confirm As String) As List(Of String)
                         Using u As New User(Of DB_Change_pwd)(
                             Function(f)
                                 Find(Of TextBox)(f, "TXT_OLD_PASSWORD").Text = old
                                 Find(Of TextBox)(f, "TXT_NEW_PASSWORD").Text = newPassword
                                 Find(Of TextBox)(f, "TXT_CONF_PASSWORD").Text = confirm
                                 Find(Of CheckBox)(f, "CB_PASSWORD_ACTIVATOR").Checked = enable
                                 Find(Of Button)(f, "OK_Button").PerformClick()
                                 If f.Visible Then Find(Of Button)(f, "Cancel_Button").PerformClick()
                                 Return True
                             End Function)
                             Click(main.MN_Main.Items, "TSM_PasswordManagement")
                             Return u.Texts
                         End Using
                     End Function
        ' Enabled, the login is asked at once.
        Assert.Equal({"SWC5090 Login: "}, change(True, "default", "secret", "secret"))
        Assert.Equal(Hash("secret"), IO.File.ReadAllText(appIni))
        Assert.True(SWC5090.General.pwdEnabled)

        Assert.Contains("OLD PASSWORD FIELD IS EMPTY", change(True, "", "other", "other").Single())
        Assert.Contains("OLD PASSWORD IS INCORRECT", change(True, "default", "other", "other").Single())
        Assert.Contains("PASSWORD MISMATCHES", change(True, "secret", "other", "another").Single())
        Assert.Equal(Hash("secret"), IO.File.ReadAllText(appIni))

        change(True, "secret", "other", "other")
        Assert.Equal(Hash("other"), IO.File.ReadAllText(appIni))
        Assert.Empty(change(False, "", "", ""))
        Assert.Equal(Hash("default"), IO.File.ReadAllText(appIni))
        Assert.False(SWC5090.General.pwdEnabled)
    End Sub

    ''' <summary>
    ''' With a password on, FormTimeout minutes without a key or mouse message close the panel and ask
    ''' for the login again; a key or mouse message starts the count anew.
    ''' </summary>
    <Fact>
    Public Sub InactivityLogsOut()
        Dim main As FormMain = MainWindow()
        Dim seconds As FieldInfo = GetType(FormMain).GetField("SecondsCount", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim tick As MethodInfo = GetType(FormMain).GetMethod("TM_TimeOut_Tick", BindingFlags.NonPublic Or BindingFlags.Instance)
        Using d As New Dialogs()
            ModbusInfo2.instCode.value = 20 : ModbusInfo2.optCode.value = 0 : ModbusInfo2.swCode.value = 1
            SWC5090.General.CommunicationType = SWC5090.General.CommunicationEnum.ModBus_Group1
            FileName = IO.Path.Combine(IO.Path.GetTempPath(), "no such configuration.cfg")
            SWC5090.General.MODBUS_Panel.Pnl_Revision_Group1("File")
            d.Texts.Clear()
            SWC5090.General.pwdEnabled = True
            SWC5090.General.retryActive = False

            seconds.SetValue(main, CULng(SWC5090.General.FormTimeout * 60))
            main.PreFilterMessage(Message.Create(main.Handle, &H200, IntPtr.Zero, IntPtr.Zero))
            tick.Invoke(main, {Nothing, EventArgs.Empty})
            Assert.NotNull(SWC5090.General.CurrentPanel)
            Assert.Empty(d.Texts)

            seconds.SetValue(main, CULng(SWC5090.General.FormTimeout * 60))
            tick.Invoke(main, {Nothing, EventArgs.Empty})
            Assert.Null(SWC5090.General.CurrentPanel)
            Assert.Equal(0, D5000ModelIndex)
            Assert.Equal({"SWC5090 Login: "}, d.Texts)
        End Using
        SWC5090.General.pwdEnabled = False
    End Sub

    ''' <summary>
    ''' Debug mode (pwd=r&amp;d on the command line sets DebugMode) shows each model's debug tabs:
    ''' the panel the chooser creates holds more tab pages than without it (the D5232Q / D5233Q
    ''' panel has no tabs).
    ''' </summary>
    <Theory>
    <InlineData("modbus1", 3, 0, 5)>
    <InlineData("modbus1", 4, 1, 4)>
    <InlineData("modbus1", 3, 4, 3)>
    <InlineData("modbus1", 5, 0, 4)>
    <InlineData("modbus1", 6, 0, 2)>
    <InlineData("modbus1", 9, 0, 4)>
    <InlineData("modbus1", 10, 0, 5)>
    <InlineData("modbus1", 20, 0, 1)>
    <InlineData("modbus1", 21, 0, 0)>
    <InlineData("modbus2", 13, 0, 0)>
    <InlineData("ascii", 1, 0, 0)>
    <InlineData("ascii", 4, 0, 1)>
    <InlineData("ascii", 6, 0, 0)>
    <InlineData("ascii", 7, 0, 0)>
    <InlineData("ascii", 9, 0, 2)>
    <InlineData("ascii", 10, 0, 0)>
    <InlineData("ascii", 11, 0, 0)>
    <InlineData("ascii", 12, 0, 1)>
    Public Sub DebugModeShowsTheDebugTabs(ByVal protocol As String, ByVal inst As Integer, ByVal opt As Integer, ByVal sw As Integer)
        MainWindow()
        Dim tabs = Function(debug As Boolean) As Integer
                       DebugMode = debug
                       SWC5090Tests.Choose(protocol, inst, opt, sw)
                       Return Descendants(CType(SWC5090.General.CurrentPanel, Control)).OfType(Of TabPage).Count()
                   End Function
        Try
            Dim normal As Integer = tabs(False)
            Assert.True(tabs(True) > normal)
        Finally
            DebugMode = False
        End Try
    End Sub

    Friend Shared Iterator Function Descendants(ByVal c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each grandchild In Descendants(child)
                Yield grandchild
            Next
        Next
    End Function

End Class
