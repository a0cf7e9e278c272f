''' <summary>
''' The waiting box of the factory test: it shows _Msg until the step it waits for sets
''' Global_variables._Exit.
''' </summary>
Public Class DBOX_Waiting
    Inherits Form

    Private ReadOnly Lbl_Msg As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Private WithEvents Poll As New Timer With {.Interval = 100}

    Public Property _Msg As String
        Get
            Return Lbl_Msg.Text
        End Get
        Set(ByVal value As String)
            Lbl_Msg.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Lays the box out in the middle of the waiting panel and starts watching _Exit.
    ''' </summary>
    Public Sub _Load(ByVal parent As Control)
        Text = "D5263S"
        ClientSize = New Size(300, 100)
        FormBorderStyle = FormBorderStyle.FixedDialog
        ControlBox = False
        StartPosition = FormStartPosition.Manual
        Location = parent.PointToScreen(New Point((parent.Width - Width) \ 2, (parent.Height - Height) \ 2))
        Controls.Add(Lbl_Msg)
        Poll.Start()
    End Sub

    Private Sub Poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Poll.Tick
        If Global_variables._Exit Then Close()
    End Sub
End Class
