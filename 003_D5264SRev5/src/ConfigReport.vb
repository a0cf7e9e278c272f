''' <summary>
''' The configuration report that the D5263S and D5264S panels print and preview: every value of
''' the configuration set, one row each, on CommonDll's one-page report.
''' </summary>
Public Class ConfigReport
    Inherits CommonDll.ReportPrint

    Public Sub New(ByVal configuration As Object)
        MyBase.New(configuration.GetType().GetFields().Select(Function(f) New String() {f.Name, CStr(f.GetValue(configuration).value)}).ToList())
    End Sub
End Class
