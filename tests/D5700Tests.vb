Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports CommonDll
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

    ' Holding registers of the module, as the program transfers them (slave 1).
    Private Shared Function Words(ByVal address As UShort, ByVal values As UShort()) As Modbus_Vars.VarUshortArr
        Return New Modbus_Vars.VarUshortArr(address, values, ModbusServices.Cmd_enum.ReadHoldingRegisters, values.Length)
    End Function

    <Fact>
    Public Sub ModuleReadFillsScreenAndWriteStores()
        Using m As New StandIn("modbus2", inst:=13, sw:=2, hw:=1)
            m.OpenModbus()
            ' Scan command 2, polling address 12, baud code 2 (19200), ... tag "TT01" packed.
            Assert.True(Words(210, {2, 12, 2, 1, 1, 3, 4, 1, 5, &H4C51, &H8231, &H2008}).Write(1))
            ' The 1000 block: date bytes 17..19 (5, 3, 2024 - 1900), assembly number 20..22 (1000, 2).
            Assert.True(Words(1008, {&H500, &H7C03, &H3E8, 2}).Write(1))
            Dim panel = NewPanel()
            Assert.True(panel.ReadFromModule())
            Assert.Equal(2, Ctl(panel, "CB_Scan_Command").SelectedIndex)
            Assert.Equal(12, Ctl(panel, "CB_Polling_Address").SelectedIndex)
            Assert.Equal(3, Ctl(panel, "CB_BaudRate").SelectedIndex)
            Assert.Equal("4", Ctl(panel, "TXT_RtrOnError").Text)
            Assert.Equal("TT01", Ctl(panel, "TXT_TAG").Text.Trim)
            Assert.Equal("2024", Ctl(panel, "TXT_CFG_YEAR").Text)
            Assert.Equal("1000-2", Ctl(panel, "TXT_ASY_NUMBER").Text)

            Ctl(panel, "CB_BaudRate").SelectedIndex = 6
            Ctl(panel, "TXT_TAG").Text = "ab"
            Ctl(panel, "TXT_DSC").Text = "DESC"
            Ctl(panel, "TXT_MSG").Text = "HELLO"
            Assert.True(panel.WriteToModule())
            ' The store command (10) at 200, baud code 5 (115200), tag "AB" packed; in the block the
            ' descriptor "DESC" packed from byte 5, the date and assembly number read before.
            Dim stored = Words(200, New UShort(21) {})
            Assert.True(stored.Read(1))
            Assert.Equal(10, stored.value(0))
            Assert.Equal(5, stored.value(12))
            Assert.Equal(New UShort() {&H2804, &H8220, &H2008}, stored.value.Skip(19).ToArray)
            Dim block = Words(1000, New UShort(53) {})
            Assert.True(block.Read(1))
            Assert.Equal(New UShort() {&H1000, &HC354, &H882, &H8220, &H2008, &H882, &H520, &H7C03, &H3E8}, block.value.Skip(2).Take(9).ToArray)

            Dim again = NewPanel()
            Assert.True(again.ReadFromModule())
            Assert.Equal("HELLO", Ctl(again, "TXT_MSG").Text)
            Assert.Equal("DESC", Ctl(again, "TXT_DSC").Text)
        End Using
    End Sub

    ''' <summary>
    ''' In debug mode (SelectedPwd 1) Store to device writes a debug field as typed: the primary
    ''' variable code set to 7 reads back as 7 (the boxes were refilled from the module first).
    ''' </summary>
    <Fact>
    Public Sub DebugModeWriteStoresDebugFields()
        Using m As New StandIn("modbus2", inst:=13, sw:=2, hw:=1)
            m.OpenModbus()
            General.SelectedPwd = 1
            Dim panel = NewPanel()
            Assert.True(panel.ReadFromModule())
            Ctl(panel, "TXT_IN_PRI_VAR").Text = "7"
            Assert.True(panel.WriteToModule())
            Dim again = NewPanel()
            Assert.True(again.ReadFromModule())
            Assert.Equal("7", Ctl(again, "TXT_IN_PRI_VAR").Text)
        End Using
    End Sub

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

    ''' <summary>
    ''' Store to device after the module read has gone reports the error (the write's result was
    ''' dropped), with Retry on busy left empty too (its conversion threw).
    ''' </summary>
    <Fact>
    Public Sub WriteWithoutModuleReportsError()
        Dim panel = NewPanel()
        Using m As New StandIn("modbus2", inst:=13, sw:=2, hw:=1)
            m.OpenModbus()
            Assert.True(panel.ReadFromModule())
        End Using
        Ctl(panel, "TXT_RtrOnBusy").Text = ""
        Using d As New Dialogs()
            Assert.False(panel.WriteToModule())
            Assert.Contains("Communication Error", d.Texts(0))
        End Using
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
