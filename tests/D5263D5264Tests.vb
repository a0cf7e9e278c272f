Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The D5263S panels (014 ASCII, 015 Modbus) and the D5264S panels (018 ASCII, 002 Modbus), created
''' as SWC5090 creates them: New Pnl_X(FormMain).
''' </summary>
Public Class D5263D5264Tests

    ''' <summary>
    ''' What the panels call on SWC5090's FormMain, late bound.
    ''' </summary>
    Public Class MainFormStandIn
        Inherits Form
        Public Sub UpdateTitle()
        End Sub
        Public Sub SetStatusText(ByVal text As String)
        End Sub
    End Class

    Private Shared Function Box(ByVal panel As Control, ByVal name As String) As Control
        Return panel.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' Saves the panel's screen to a file image, changes the screen, loads the image back.
    ''' </summary>
    Private Shared Sub FileRoundTrip(ByVal panel As Object, ByVal box As Control, ByVal value As String)
        box.Text = value
        panel.VarsFromScreen()
        Dim file As New MemoryStream
        Assert.True(panel.WriteToFile(New BinaryWriter(file)))
        box.Text = "1"
        panel.VarsFromScreen()
        file.Position = 0
        Assert.True(panel.ReadFromFile(New BinaryReader(file)))
        panel.ReadFromFile()
        Assert.Equal(value, box.Text)
        ' A file that ends too soon fails.
        Assert.False(panel.ReadFromFile(New BinaryReader(New MemoryStream(file.ToArray(), 0, 10))))
    End Sub

    <Fact>
    Public Sub D5263SFileRoundTrip()
        Using host As New MainFormStandIn, ascii As New D5263S_Rev0.Pnl_5263_Rev0(host), modbus As New D5263S_Rev1.Pnl_5263_Rev1(host)
            ascii.VarsToScreen()
            FileRoundTrip(ascii, Box(ascii, "TXT_In_Max_user_range"), "400000")
            modbus.VarsToScreen()
            FileRoundTrip(modbus, Box(modbus, "TXT_Out_UpScale"), "20000")
        End Using
    End Sub

    <Fact>
    Public Sub D5264SFileRoundTrip()
        Using host As New MainFormStandIn, ascii As New D5264S_Rev1_2.Pnl_5264_Rev1_2(host), modbus As New D5264S_Rev6.Pnl_5264_Rev6(host)
            ascii.VarsToScreen()
            FileRoundTrip(ascii, ascii.TXT_In_Max_user_range, "50000")
            modbus.VarsToScreen()
            FileRoundTrip(modbus, modbus.TXT_In_UpScale, "30000")
        End Using
    End Sub

    ''' <summary>
    ''' The input range menu: the output-type list follows the range, keeps the chosen entry, and
    ''' the range goes through the file as In_Min_Range.
    ''' </summary>
    <Fact>
    Public Sub D5264SInputRangeSwitchesOutputList()
        Using host As New MainFormStandIn
            For Each panel As Object In {New D5264S_Rev1_2.Pnl_5264_Rev1_2(host), New D5264S_Rev6.Pnl_5264_Rev6(host)}
                panel.TXT_In_Max_user_range.Text = "1000"
                panel.Input_Range(1)
                panel.TextBoxes_refresh()
                panel.CB_Output_Type.SelectedIndex = 1
                Assert.Equal("0-20 mA Sink", panel.CB_Output_Type.Text)
                panel.Input_Range(0)
                panel.TextBoxes_refresh()
                Assert.Equal("10-20 mA Sink", panel.CB_Output_Type.Text)
                panel.VarsFromScreen()
                Dim file As New MemoryStream
                panel.WriteToFile(New BinaryWriter(file))
                panel.Input_Range(1)
                panel.TextBoxes_refresh()
                file.Position = 0
                panel.ReadFromFile(New BinaryReader(file))
                panel.ReadFromFile()
                Assert.Equal("10-20 mA Sink", panel.CB_Output_Type.Text)
                panel.Dispose()
            Next
        End Using
    End Sub

End Class
