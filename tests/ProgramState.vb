Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit.Sdk

<Assembly: ProgramState>

''' <summary>
''' Each test starts from the program's state at start and leaves nothing behind: before it, the
''' fields of the program's modules (CommonDll.General, SWC5090.General) take back the values they
''' had before the first test; after it, the panel on the main window and every other window a test
''' opened are closed, with their timers.
''' </summary>
<AttributeUsage(AttributeTargets.Assembly)>
Public Class ProgramStateAttribute
    Inherits BeforeAfterTestAttribute

    Private Shared Start As Dictionary(Of FieldInfo, Object)

    Public Overrides Sub Before(ByVal methodUnderTest As MethodInfo)
        If Start Is Nothing Then
            Start = {GetType(CommonDll.General), GetType(SWC5090.General)}.SelectMany(
                Function(m) m.GetFields(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)).Where(
                Function(f) Not f.IsLiteral AndAlso Not f.IsInitOnly).ToDictionary(Function(f) f, Function(f) f.GetValue(Nothing))
        End If
        For Each f In Start
            f.Key.SetValue(Nothing, f.Value)
        Next
    End Sub

    Public Overrides Sub After(ByVal methodUnderTest As MethodInfo)
        If SWC5090.General.CurrentPanel IsNot Nothing Then SWC5090.General.CurrentPanel.Dispose()
        ' Windows Forms' own (a file dialog's form, kept for its next use) stay.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(w) w IsNot FileJobsTests.Started AndAlso w.GetType().Assembly IsNot GetType(Form).Assembly).ToArray()
            f.Dispose()
        Next
        ' What the test left for the finalizer (fonts, files, ports) is finalized now, while no test
        ' draws or reads: under Mono, the finalizer thread running beside a test corrupted the heap.
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Class
