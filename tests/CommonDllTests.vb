Imports Xunit
Imports CommonDll

Public Class CommonDllTests
    <Fact>
    Public Sub IsNumberAcceptsAndRefuses()
        Assert.True(General.IsNumber("-12,5"))
        Assert.False(General.IsNumber(".5"))
    End Sub
    <Fact>
    Public Sub MsgAnswered()
        Using d As New Dialogs(System.Windows.Forms.DialogResult.No)
            Assert.False(ASCII.MsgYesNo("Proceed?"))
            ASCII.MsgError("Boom")
            Assert.Equal(2, d.Texts.Count)
            Assert.Contains("Boom", d.Texts(1))
        End Using
    End Sub
End Class
