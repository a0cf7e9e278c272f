''' <summary>
''' Declares a public class with no fields, methods or state of its own.
''' </summary>
Public Class Pnl_Monitor_Debug


End Class
