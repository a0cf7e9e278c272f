''' <summary>
''' The picture of the factory test bench behind the panel's tabs.
''' </summary>
Public Class TestBench
    Inherits PictureBox
End Class
