Imports System.IO

''' <summary>
''' The Data Logger tab of the panels: while started, each Data_Registration call adds a row of the
''' time and the values given (the items of a list one by one), shown in the list and written by
''' SaveCsvFile as CSV. Save hands the rows to the main form's Save As, which asks for the .csv
''' file and calls the panel's SaveCsvFile. Each panel part names it in its own namespace.
''' </summary>
Public Class Pnl_Logger
    Inherits UserControl

    Public WithEvents Btn_StartLogger As New Button With {.Text = "Start", .Location = New Point(0, 0), .Size = New Size(80, 24)}
    Public WithEvents Btn_Save As New Button With {.Text = "Save", .Location = New Point(86, 0), .Size = New Size(80, 24)}
    Public LB_Samples As New ListBox With {.Location = New Point(0, 30), .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Public ReadOnly Rows As New List(Of String)

    Public Property _Parent As Object
    Public Property _UnitOfMeasure As String

    Public Sub New()
        Size = New Size(703, 460)
        LB_Samples.Size = New Size(Width, Height - 30)
        Controls.AddRange({Btn_StartLogger, Btn_Save, LB_Samples})
    End Sub

    Public Sub delme()
    End Sub

    ''' <summary>
    ''' Starts or stops logging. The panels call Data_Registration only while DataRegCompleted is
    ''' False, and set the caption back to "Start" when their timer stops.
    ''' </summary>
    Private Sub Btn_StartLogger_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_StartLogger.Click
        StartLogger = Btn_StartLogger.Text = "Start"
        DataRegCompleted = Not StartLogger
        Btn_StartLogger.Text = If(StartLogger, "Stop", "Start")
    End Sub

    Private Sub Btn_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Save.Click
        Dim main As Object = FindForm()
        DataRegistrationSaving = True
        Try
            main.ConfigFileSaveAs()
        Finally
            DataRegistrationSaving = False
        End Try
    End Sub

    Public Sub Data_Registration(ByVal ParamArray values() As Object)
        If Not StartLogger Then Exit Sub
        Dim fields As New List(Of String) From {Now.ToString("yyyy-MM-dd HH:mm:ss")}
        For Each v As Object In values
            If TypeOf v Is ICollection Then
                For Each item As Object In CType(v, ICollection)
                    fields.Add(CsvField(item))
                Next
            Else
                fields.Add(CsvField(v))
            End If
        Next
        Rows.Add(String.Join(",", fields))
        LB_Samples.Items.Add(Rows(Rows.Count - 1))
    End Sub

    Private Function CsvField(ByVal v As Object) As String
        Dim s As String = If(CStr(v), "")
        If s.IndexOfAny({","c, """"c}) >= 0 Then s = """" & s.Replace("""", """""") & """"
        Return s
    End Function

    ''' <summary>
    ''' Writes a header line (Time, then the unit of measure when one is set) and the rows. False
    ''' when the file can't be written.
    ''' </summary>
    Public Function SaveCsvFile(ByVal FName As String) As Boolean
        Try
            File.WriteAllLines(FName, {"Time" & If(String.IsNullOrEmpty(_UnitOfMeasure), "", "," & CsvField(_UnitOfMeasure))}.Concat(Rows))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

End Class
