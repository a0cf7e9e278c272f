Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports CommonDll

''' <summary>
''' The D5254S (008) and D5212Q (017) panels, created and loaded as SWC5090 creates them.
''' </summary>
Public Class D5254D5212Tests

    ''' <summary>
    ''' The members of SWC5090's FormMain that these panels call late bound on the paths tested.
    ''' ModuleCheck answers False, so no scan timer starts.
    ''' </summary>
    Public Class MainForm
        Inherits Form
        Public ReadOnly MN_Main As New MenuStrip, BT_Read As New Button, BT_Write As New Button
        Public Sub UpdateTitle()
        End Sub
        Public Function ModuleCheck() As Boolean
            Return False
        End Function
    End Class

    ''' <summary>
    ''' New, _Load, then on the shown form, as SWC5090's model menu does.
    ''' </summary>
    Private Shared Function Shown(Of T As UserControl)(ByVal make As Func(Of Form, T)) As T
        Dim frm As New MainForm
        Dim pnl As Object = make(frm)
        pnl._Load()
        frm.Controls.Add(pnl)
        frm.Show()
        Return pnl
    End Function

    ''' <summary>A D5254S panel set to current input, with output scales that pass its checks.</summary>
    Private Shared Function D5254S() As D5254S_Rev4.Pnl_D5254S_Rev4
        Dim pnl = Shown(Function(f) New D5254S_Rev4.Pnl_D5254S_Rev4(f))
        pnl.Pnl_Input._InputType = D5254S_Rev4.Pnl_Input.InType.CURRENT
        Dim out = Find(Of D5254S_Rev4.Pnl_Output)(pnl, "Pnl_Output")
        out._InputDownScale = "4000" : out._InputUpScale = "20000"
        out._OutputDownScale = "4000" : out._OutputUpScale = "20000"
        out._OutputUnderRange = "3600" : out._OutputOverRange = "20800"
        Return pnl
    End Function

    Private Shared Function Find(Of T As Control)(ByVal root As Control, ByVal name As String) As T
        Return CType(root.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function RoundTrip(ByVal pnl As Object) As Boolean
        Dim ms As New MemoryStream
        pnl.VarsFromScreen()
        Using d As New Dialogs(DialogResult.OK)
            Assert.True(pnl.WriteToFile(New BinaryWriter(ms)), String.Join("|", d.Texts))
        End Using
        Return pnl.ReadFromFile(New BinaryReader(New MemoryStream(ms.ToArray())))
    End Function

    <Fact>
    Public Sub D5254S_FileRoundTrip()
        Dim pnl = D5254S()
        pnl.Pnl_Input._ModuleTag = "TT-101"
        pnl.Pnl_Input._HighThr = "20500"
        Assert.True(RoundTrip(pnl))
        pnl.Pnl_Input._ModuleTag = "x"
        pnl.Pnl_Input._HighThr = "1"
        pnl.ReadFromFile()
        Assert.Equal({"TT-101", "20500"}, {pnl.Pnl_Input._ModuleTag, pnl.Pnl_Input._HighThr})
    End Sub

    <Fact>
    Public Sub D5212Q_FileRoundTrip()
        Dim pnl = Shown(Function(f) New D5212Q_Rev1.Pnl_D5212Q_Rev1(f))
        Dim in3 = Find(Of D5212Q_Rev1.Pnl_Input)(pnl, "Pnl_Input3")
        in3._ModuleTag = "FT-3"
        in3._LowThr = "4500"
        Assert.True(RoundTrip(pnl))
        in3._ModuleTag = "x"
        in3._LowThr = "1"
        pnl.ReadFromFile()
        Assert.Equal({"FT-3", "4500"}, {in3._ModuleTag, in3._LowThr})
    End Sub

End Class
