Imports System.Drawing.Printing

''' <summary>
''' The configuration report that the D5263S and D5264S panels print and preview: the model, the
''' date and every value of the configuration set, one line each.
''' </summary>
Public Class ConfigReport
    Private WithEvents Document As New PrintDocument
    Private ReadOnly Vars As Object

    Public Sub New(ByVal configuration As Object)
        Vars = configuration
    End Sub

    Public Sub Preview(ByVal parent As Form)
        Using dlg As New PrintPreviewDialog
            dlg.Document = Document
            dlg.Width = parent.Width - 20
            dlg.Height = parent.Height - 20
            dlg.ShowDialog()
        End Using
    End Sub

    Public Sub Print()
        Using dlg As New PrintDialog
            If dlg.ShowDialog() = DialogResult.OK Then
                Document.PrinterSettings = dlg.PrinterSettings
                Document.Print()
            End If
        End Using
    End Sub

    Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles Document.PrintPage
        Using font As New Font("Arial", 9)
            Dim y As Single = e.MarginBounds.Top
            e.Graphics.DrawString("Configuration Report    Model: " & General.BarrierModel & "    Date: " & Now.ToString("yyyy MMM dd"), font, Brushes.Black, e.MarginBounds.Left, y)
            For Each f In Vars.GetType().GetFields()
                y += 2 * font.GetHeight(e.Graphics)
                e.Graphics.DrawString(f.Name & ": " & CStr(f.GetValue(Vars).value), font, Brushes.Black, e.MarginBounds.Left, y)
            Next
        End Using
        e.HasMorePages = False
    End Sub
End Class
