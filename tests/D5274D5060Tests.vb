Imports System.IO
Imports System.Windows.Forms
Imports CommonDll
Imports Xunit

''' <summary>
''' The D5274S (013) and D5060S (009) panels as SWC5090 joins them: created with the main form,
''' added to it and shown, then driven late bound.
''' </summary>
Public Class D5274D5060Tests

    ''' <summary>The one FormMain member these paths call late bound.</summary>
    Public Class MainForm
        Inherits Form
        Public Sub UpdateTitle()
        End Sub
    End Class

    ''' <summary>The panel SWC5090 creates for instrument code inst (20 D5274S, 21 D5060S).</summary>
    Private Shared Function Panel(ByVal inst As Integer) As Object
        Dim f As New MainForm
        Dim p As Object
        If inst = 20 Then p = New D5274S_Rev3.Pnl_D5274S_Rev3(f) Else p = New D5060S_Rev0.Pnl_D5060S_Rev0(f)
        f.Controls.Add(p)
        f.Show()
        Return p
    End Function

    ''' <summary>Puts distinct values on the screen (a = True) or others, and takes them in.</summary>
    Private Shared Sub SetScreen(ByVal p As Object, ByVal inst As Integer, ByVal a As Boolean)
        If inst = 20 Then
            p.Pnl_Input1._Tag = If(a, "TT-274", "X")
            p.Pnl_Output1._OutputDownScale = If(a, "3800.0", "4000.0")
        Else
            p.PnL_Output1._DFactor = If(a, "7", "0")
            p.PnL_Output1._OutDivider = If(a, 2, 0)
        End If
        p.VarsFromScreen()
    End Sub

    Private Shared Sub AssertScreen(ByVal p As Object, ByVal inst As Integer)
        If inst = 20 Then
            Assert.Equal("TT-274", p.Pnl_Input1._Tag)
            Assert.Equal("3800.0", p.Pnl_Output1._OutputDownScale)
        Else
            Assert.Equal("7", CStr(p.PnL_Output1._DFactor))
            Assert.Equal(2, CInt(p.PnL_Output1._OutDivider))
        End If
    End Sub

    <Theory, InlineData(20), InlineData(21)>
    Public Sub FileRoundTripRestoresScreen(ByVal inst As Integer)
        Dim p = Panel(inst)
        SetScreen(p, inst, True)
        Dim ms As New MemoryStream
        Using d As New Dialogs
            Assert.True(p.WriteToFile(New BinaryWriter(ms)))
        End Using
        SetScreen(p, inst, False)
        Assert.True(p.ReadFromFile(New BinaryReader(New MemoryStream(ms.ToArray()))))
        p.ReadFromFile()
        AssertScreen(p, inst)
    End Sub

    <Theory, InlineData(20), InlineData(21)>
    Public Sub ReadFromModuleWithoutModuleFails(ByVal inst As Integer)
        Dim p = Panel(inst)
        Using d As New Dialogs
            Assert.False(p.ReadFromModule())
            Assert.Contains("Communication Error", String.Join("|", d.Texts))
        End Using
    End Sub

    <Fact>
    Public Sub D5274ShowsFahrenheitWhenSelected()
        Dim p = Panel(20)
        Try
            General.TemperatureScaleSelected = General.TempScale.Fahrenheit
            p.FahrenheitScale()
            p.ReadFromFile()
            Assert.Equal("[°F]", p.Pnl_Monitor.LBL_Head1_Value.Text)
        Finally
            General.TemperatureScaleSelected = General.TempScale.Celsius
            p.CelsiusScale()
        End Try
    End Sub

End Class
