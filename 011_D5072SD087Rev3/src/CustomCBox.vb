''' <summary>
''' User control pairing a colored status box with a description label; the status property sets the
''' box color and the text property reads and writes the label.
''' </summary>
Public Class CustomCBox
    Public Enum StatusEnum
        Inactive = 0
        Active = 1
    End Enum
    'Colors for Tru and False Value
    Dim BoxColors() As Color = {Color.LightPink, Color.Red}
    Dim Status As StatusEnum
    Public Property _Stauts() As StatusEnum
        Get
            Return Status
        End Get
        Set(ByVal value As StatusEnum)
            Status = value
            ' The enum's numeric value indexes the colors, so Inactive (0) gives LightPink and
            ' Active (1) gives Red.
            TXT_STATUS.BackColor = BoxColors(Status)

            ' Forces an immediate repaint so the new color shows at once.
            Refresh()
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
