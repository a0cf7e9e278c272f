''' <summary>
''' Reuses D5072SD_087_Rev3's CustomCBox as it stands, adding or overriding no members.
''' </summary>
Public Class CustomCBox
    Inherits D5072SD_087_Rev3.CustomCBox
End Class
