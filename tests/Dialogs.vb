Imports System.Windows.Forms

''' <summary>
''' Answers the modal dialogs (message boxes) that the code under test shows on this thread, and
''' keeps their texts, so a test runs through them as a user clicking the given answer would.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly Answer As DialogResult
    Private WithEvents Tick As New Timer With {.Interval = 50}

    Public Sub New(Optional ByVal answer As DialogResult = DialogResult.OK)
        Me.Answer = answer
        Tick.Start()
    End Sub

    Private Sub OnTick(ByVal sender As Object, ByVal e As EventArgs) Handles Tick.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If f.Modal Then
                ' Mono's message box draws its text itself and keeps it in a private field.
                Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Texts.Add(f.Text & ": " & If(field Is Nothing, "", CStr(field.GetValue(f))))
                f.DialogResult = Answer
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Tick.Dispose()
    End Sub
End Class
