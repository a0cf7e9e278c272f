Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Every item of every ComboBox a user can reach on each model chosen offline, picked as the mouse
''' picks it.
''' </summary>
Public Class ComboWalkTests

    Private Shared ReadOnly Commit As Reflection.MethodInfo = GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

    ''' <summary>
    ''' Module > Select Model > model, then on each tab page each item of each ComboBox shown and
    ''' enabled: SelectedIndex, then the SelectionChangeCommitted a mouse pick raises. Under Mono an
    ''' exception there ends the program.
    ''' </summary>
    <Theory>
    <MemberData(NameOf(FileJobsTests.EveryModel), MemberType:=GetType(FileJobsTests))>
    Public Sub EveryComboItemCanBePicked(ByVal model As String)
        FileJobsTests.SelectOffline("MN_ModuleModel" & model)
        Using d As New Dialogs()
            Walk(SWC5090.General.CurrentPanel)
        End Using
    End Sub

    Private Shared Sub Walk(ByVal parent As Control)
        For Each c As Control In parent.Controls.Cast(Of Control).ToArray()
            If TypeOf parent Is TabControl Then CType(parent, TabControl).SelectedTab = c
            Dim box = TryCast(c, ComboBox)
            If box Is Nothing Then Walk(c) : Continue For
            For i = 0 To box.Items.Count - 1
                If Not (box.Visible And box.Enabled) OrElse i >= box.Items.Count Then Exit For
                box.SelectedIndex = i
                Commit.Invoke(box, {EventArgs.Empty})
            Next
        Next
    End Sub

End Class
