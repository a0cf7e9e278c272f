''' <summary>
''' The overlays FormMain shows over its panel area (780x510) while a module is read or written.
''' </summary>
Public Class WaitingPanel
    Inherits UserControl

    Public Sub New()
        Controls.Add(New Label With {.Text = "Reading configuration from module..." & vbCrLf & "Please wait",
                     .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Arial", 14)})
    End Sub

End Class

Public Class WritingPanel
    Inherits UserControl

    Public Sub New()
        Controls.Add(New Label With {.Text = "Writing configuration to module..." & vbCrLf & "Please wait",
                     .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Arial", 14)})
    End Sub

End Class
