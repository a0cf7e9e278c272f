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
        Dim main As New FormMain()
        GetType(FormMain).GetField("IniFilePath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(main, If(iniPath, IO.Path.GetTempFileName()))
        Return main
    End Function

    Private Shared Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    <Fact>
    Public Sub RevisionCheckAcceptsKnownRevisionsAndRefusesNewer()
        D5000ModelIndex = ModelTypes.D5072S
        Using d As New Dialogs()
            Assert.True(SWC5090.General.RevisionCheck(5))
            Assert.True(SWC5090.General.Read_RevisionCheck(3))
            Assert.False(SWC5090.General.RevisionCheck(6))
            Assert.False(SWC5090.General.Read_RevisionCheck(6))
            Assert.Equal(2, d.Texts.Count)
            ' A model MostRecentVersions has no entry for is accepted.
            D5000ModelIndex = ModelTypes.D5060S
            Assert.True(SWC5090.General.RevisionCheck(9))
        End Using
    End Sub

    <Fact>
    Public Sub LoginAcceptsThePasswordAndCountsWrongOnes()
        SWC5090.General.Mform = NewMain()
        Dim hashInput As String = ""
        For Each b As Byte In CommonDll.Cyber.Encrypt("secret")
            hashInput &= b
        Next
        SWC5090.General.AdminPwd = SWC5090.General.GetHash(hashInput)
        SWC5090.General.retry = 1
        Using d As New Dialogs(), login As New DB_LogIn()
            login.Show()
            Find(Of ComboBox)(login, "CB_USER").SelectedIndex = SessionRoleEnum.Administrator
            Find(Of TextBox)(login, "TXT_PWD").Text = "wrong"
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
        MainComName = "COM1"
        SWC5090.General.retry = 1
        TemperatureScaleSelected = TempScale.Celsius
        Assert.True(main.IniFileRead())
        Assert.Equal("/dev/ttyUSB51", MainComName)
        Assert.Equal(2, SWC5090.General.retry)
        Assert.Equal(TempScale.Fahrenheit, CType(TemperatureScaleSelected, TempScale))

        Using w As New IO.BinaryWriter(IO.File.Open(ini, IO.FileMode.Create))
            w.Write(IniRevision)
        End Using
        Using d As New Dialogs()
            Assert.False(main.IniFileRead())
            Assert.Contains(d.Texts, Function(t) t.Contains("corrupted"))
        End Using
    End Sub

End Class
