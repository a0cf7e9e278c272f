''' <summary>
''' Declares the public class Pnl_Monitor; this declaration adds no fields or methods.
''' </summary>
Public Class Pnl_Monitor


End Class
