''' <summary>
''' A user control that pairs a description label with a status box. Setting _Stauts stores the
''' value and uses its number to index BoxColors, so Inactive (0) paints the box light pink and
''' Active (1) paints it red, then the control redraws.
''' </summary>
Public Class CustomCBox
    Private BoxColors() As Color = {Color.LightPink, Color.Red} 'Prepare for different color status.
    Private Status As StatusEnum

    Public Property _Stauts() As StatusEnum
        Get
            Return Status
        End Get
        Set(ByVal value As StatusEnum)
            Status = value
            TXT_STATUS.BackColor = BoxColors(Status)
            Me.Refresh()
        End Set
    End Property

    Public Property _Text() As String
        Get
            Return LBL_Description.Text
        End Get
        Set(ByVal value As String)
            LBL_Description.Text = value
        End Set
    End Property

    Public Enum StatusEnum
        Inactive = 0
        Active = 1
    End Enum

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
