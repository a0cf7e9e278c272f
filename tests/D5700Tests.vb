Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports D5700_Rev2

Public Class D5700Tests

    ' The two members of SWC5090's FormMain that the panel calls late bound.
    Public Class MainFormStandIn
        Inherits Form
        Public Sub UpdateTitle()
        End Sub
        Public Sub SetStatusText(ByVal text As String)
        End Sub
    End Class

    ' As SWC5090 does: the panel on the main form, shown, so that its Load fills the combos.
    Private Shared Function NewPanel() As Pnl_D5700_Rev2
        Dim form As New MainFormStandIn
        Dim panel As New Pnl_D5700_Rev2(form)
        form.Controls.Add(panel)
        form.Show()
        Return panel
    End Function

    Private Shared Function Ctl(ByVal panel As Control, ByVal name As String) As Object
        Return panel.Controls.Find(name, True)(0)
    End Function

    <Fact>
    Public Sub MappingPacksFieldsBothWays()
        Dim map As New MemoryMapping
        map.Vars.Add(New MemoryMapping.VarType("pCFG_CHG_CNT", &H0, 2, MemoryMapping.VarType.VarTypeEnum.text))
        map.Vars.Add(New MemoryMapping.VarType("pDAT", &H0, 3, MemoryMapping.VarType.VarTypeEnum.standard))
        map.Vars.Add(New MemoryMapping.VarType("pDSC", &H0, 12, MemoryMapping.VarType.VarTypeEnum.packedAscii))
        map.Vars.Add(New MemoryMapping.VarType("pLNG_TAG", &H0, 4, MemoryMapping.VarType.VarTypeEnum.Ascii))
        map.SetIndex()
        map.updateValue("pCFG_CHG_CNT", "513")
        map.updateValue("pDAT", (100 << 16) Or (3 << 8) Or 5)
        map.updateValue("pDSC", "ABCD")
        map.updateValue("pLNG_TAG", "LT")

        Dim bytes As Byte() = map.getValues
        Assert.Equal(21, bytes.Length)
        Assert.Equal(New Byte() {1, 2, 5, 3, 100, &H4, &H20, &HC4, &H82, &H8, &H20}, bytes.Take(11).ToArray)
        Assert.Equal("LT  ", Text.Encoding.ASCII.GetString(bytes, 17, 4))

        map.resetArrValues()
        map.setValue(bytes.Select(Function(b) CUShort(b)).ToArray)
        Assert.Equal(513UL, map.getValue("pCFG_CHG_CNT"))
        Assert.Equal(&H640305UL, map.getValue("pDAT"))
        Assert.Equal("ABCD", map.getValue("pDSC").ToString.Trim)
        Assert.Equal("LT", map.getValue("pLNG_TAG").ToString.Trim)
    End Sub

    <Fact>
    Public Sub FileRoundTrip()
        Dim panel = NewPanel()
        Ctl(panel, "CB_Scan_Command").SelectedIndex = 2
        Ctl(panel, "CB_Polling_Address").SelectedIndex = 12
        Ctl(panel, "CB_BaudRate").SelectedIndex = 3
        Ctl(panel, "CB_ScanMode").SelectedIndex = 1
        Ctl(panel, "CB_Search_mode").SelectedIndex = 1
        Ctl(panel, "CB_MasterType").SelectedIndex = 1
        Ctl(panel, "TXT_RtrOnBusy").Text = "3"
        Ctl(panel, "TXT_RtrOnError").Text = "4"
        Ctl(panel, "TXT_preS2M").Text = "5"
        Ctl(panel, "TXT_TAG").Text = "TT01"
        ' With no module SWC5090's save still runs VarsFromScreen: its module transfers fail quietly.
        panel.VarsFromScreen()
        Dim stream As New MemoryStream
        Using d As New Dialogs()
            Assert.True(panel.WriteToFile(New BinaryWriter(stream)))
            Assert.Contains("File created successful", d.Texts(0))
        End Using

        Dim loaded = NewPanel()
        stream.Position = 0
        Assert.True(loaded.ReadFromFile(New BinaryReader(stream)))
        loaded.ReadFromFile()
        Assert.Equal(2, Ctl(loaded, "CB_Scan_Command").SelectedIndex)
        Assert.Equal(12, Ctl(loaded, "CB_Polling_Address").SelectedIndex)
        Assert.Equal(3, Ctl(loaded, "CB_BaudRate").SelectedIndex)
        Assert.Equal(1, Ctl(loaded, "CB_MasterType").SelectedIndex)
        Assert.Equal("4", Ctl(loaded, "TXT_RtrOnError").Text)
        Assert.Equal("TT01", Ctl(loaded, "TXT_TAG").Text)
        Assert.False(loaded.ReadFromFile(New BinaryReader(New MemoryStream(New Byte() {1, 2}))))
    End Sub

    <Fact>
    Public Sub ReadWithoutModuleReportsError()
        Dim panel = NewPanel()
        Using d As New Dialogs()
            Assert.False(panel.ReadFromModule())
            Assert.Contains("Communication Error", d.Texts(0))
        End Using
    End Sub

End Class
