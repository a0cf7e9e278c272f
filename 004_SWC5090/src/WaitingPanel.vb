''' <summary>
''' The overlays FormMain shows over its panel area (780x510) while a module is read or written.
''' </summary>
Public Class WaitingPanel
    Inherits UserControl

    Public Sub New()
        Me.New("Reading configuration from module...")
    End Sub

    Protected Sub New(ByVal Message As String)
        Controls.Add(New Label With {.Text = Message & vbCrLf & "Please wait", .Dock = DockStyle.Fill,
                     .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Arial", 14)})
    End Sub

End Class

Public Class WritingPanel
    Inherits WaitingPanel

    Public Sub New()
        MyBase.New("Writing configuration to module...")
    End Sub

End Class
