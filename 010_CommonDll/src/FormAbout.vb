''' <summary>
''' Shows a fixed product description followed by General.Release in the label when the form loads,
''' and closes when OK is clicked.
''' </summary>
Public Class FormAbout

    Private Sub BT_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Ok.Click
        Close()
    End Sub

    Private Sub FormAbout_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        lbl_FormAbout.Text = "SWC 5090" + vbCrLf + "D5000\D6000 Series" + vbCrLf + "Configuration & Monitoring Software" + vbCrLf + vbCrLf + General.Release

    End Sub
End Class
