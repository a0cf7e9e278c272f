''' <summary>
''' Declares the Pnl_Monitor class, whose body defines no fields, properties or methods.
''' </summary>
Public Class Pnl_Monitor

End Class
