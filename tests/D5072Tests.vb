Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The D5072 family panels (012, 011, 001) as SWC5090 joins them: created with the main form,
''' added to it and shown, then driven late bound.
''' </summary>
Public Class D5072Tests

    ''' <summary>The one FormMain member these paths call late bound.</summary>
    Public Class MainForm
        Inherits Form
        Public Sub UpdateTitle()
        End Sub
    End Class

    Private Shared Function Panel(ByVal part As Integer) As Object
        Dim f As New MainForm
        Dim p As Object
        Select Case part
            Case 12 : p = New D5072_73_Rev3.Pnl_D5072_Rev3(f)
            Case 11 : p = New D5072SD_087_Rev3.Pnl_D5072SD_087_Rev3(f)
            Case Else : p = New D5072SD_096_Rev5.Pnl_D5072SD_096_Rev5(f)
        End Select
        p.Load_ModuleD5072S()
        f.Controls.Add(p)
        f.Show()
        Return p
    End Function

    <Theory, InlineData(12), InlineData(11), InlineData(1)>
    Public Sub FileRoundTripRestoresScreen(ByVal part As Integer)
        Dim p = Panel(part)
        p.Pnl_Input1._SensorType = 0
        p.Pnl_Input1._Tag = "TT-101"
        p.Pnl_Input1._BurnoutType = 1
        p.VarsFromScreen()
        Dim ms As New MemoryStream
        Using d As New Dialogs
            Assert.True(p.WriteToFile(New BinaryWriter(ms)))
        End Using
        p.Pnl_Input1._Tag = "X"
        p.Pnl_Input1._BurnoutType = 0
        p.VarsFromScreen()
        Assert.True(p.ReadFromFile(New BinaryReader(New MemoryStream(ms.ToArray()))))
        p.ReadFromFile()
        Assert.Equal("TT-101", p.Pnl_Input1._Tag)
        Assert.Equal(1, CInt(p.Pnl_Input1._BurnoutType))
    End Sub

    <Theory, InlineData(12), InlineData(11), InlineData(1)>
    Public Sub ReadFromModuleWithoutModuleFails(ByVal part As Integer)
        Dim p = Panel(part)
        Using d As New Dialogs
            Assert.False(p.ReadFromModule())
            Assert.Contains("Communication Error", String.Join("|", d.Texts))
        End Using
    End Sub

End Class
