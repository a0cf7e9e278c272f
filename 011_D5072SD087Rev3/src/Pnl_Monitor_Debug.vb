''' <summary>
''' Declares a public class with no members, state or behavior.
''' </summary>
Public Class Pnl_Monitor_Debug

End Class
