''' <summary>
''' Shows a status box that turns light pink or red as the status is set, beside a description label
''' that _Text reads and writes.
''' </summary>
Public Class CustomCBox
    Private BoxColors As Color() = {Color.LightPink, Color.Red}
    Enum StatusEnum
        Inactive = 0
        Active = 1
    End Enum
    Private Status As StatusEnum

    Public Property _Stauts() As StatusEnum
        Get
            Return Me.Status
        End Get
        Set(ByVal value As StatusEnum)
            Me.Status = value
            ' The enum value indexes BoxColors directly: Inactive (0) gives light pink, Active (1)
            ' gives red, and any other value throws.
            Me.TXT_STATUS.BackColor = BoxColors(Me.Status)
            Me.Refresh()
        End Set
    End Property

    Public Property _Text() As String
        Get
            Return Me.LBL_Description.Text
        End Get
        Set(ByVal value As String)
            Me.LBL_Description.Text = value
        End Set
    End Property
End Class
