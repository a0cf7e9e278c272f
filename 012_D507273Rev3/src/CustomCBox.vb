''' <summary>
''' Status indicator that pairs a description label with a colored box: setting _Stauts stores the
''' state, colors TXT_STATUS from BoxColors indexed by the enum value (Inactive 0 light pink, Active
''' 1 red), then repaints.
''' </summary>
Public Class CustomCBox
    Enum StatusEnum
        Inactive
        Active
    End Enum

    Private BoxColors() As Color = {Color.LightPink, Color.Red}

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


End Class
