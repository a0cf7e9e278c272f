''' <summary>
''' A dialog for editing the Y-axis upper and lower limits and the minor and major grid spacing of a
''' late-bound parent object. Load copies the four parent values into text boxes. OK checks that
''' each field is numeric, then that lower ≤ upper and minor ≤ major, writes the text back and sets
''' _CustomSettings True. Default and Cancel set _CustomSettings False and close with Abort or
''' Cancel. _Parent must be assigned before the form loads, because Load reads through it.
''' </summary>
Public Class Chart_settings

    Private Sub Chart_settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TXT_Y_UPPER_LIMIT.Text = _Parent._Y_Axis_UpperLimit
        TXT_Y_LOWER_LIMIT.Text = _Parent._Y_Axis_LowerLimit
        TXT_Y_MINOR_GRID.Text = _Parent._Y_Axis_MinorGrid
        TXT_Y_MAJOR_GRID.Text = _Parent._Y_Axis_MajorGrid


    End Sub

    ''' <summary>
    ''' Held as Object, so every _Parent member is resolved at run time.
    ''' </summary>
    Dim Parent_pnl As Object = Nothing
    Public Property _Parent()
        Get
            Return Parent_pnl
        End Get
        Set(ByVal Value)
            ' Refresh only repaints the form; the text boxes are filled only in Load, so a new
            ' parent set after loading is not shown.
            Parent_pnl = Value
            Me.Refresh()
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' All four fields are checked as numbers first, so the CDbl conversions in YAxis_check and
        ' Grid_check only see text that passed strCheck. The first failing field stops the save.
        If strCheck(TXT_Y_UPPER_LIMIT) = False Then Exit Sub
        If strCheck(TXT_Y_MAJOR_GRID) = False Then Exit Sub
        If strCheck(TXT_Y_LOWER_LIMIT) = False Then Exit Sub
        If strCheck(TXT_Y_MINOR_GRID) = False Then Exit Sub

        If YAxis_check() = False Then Exit Sub
        If Grid_check() = False Then Exit Sub


        ' The parent receives the raw text, not the CDbl values used in the checks.
        _Parent._Y_Axis_LowerLimit = TXT_Y_LOWER_LIMIT.Text
        _Parent._Y_Axis_UpperLimit = TXT_Y_UPPER_LIMIT.Text
        _Parent._Y_Axis_MinorGrid = TXT_Y_MINOR_GRID.Text
        _Parent._Y_Axis_MajorGrid = TXT_Y_MAJOR_GRID.Text

        ' DialogResult is set before Close so the code that showed the dialog can tell OK from
        ' Abort and Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        _Parent._CustomSettings = True
        Me.Close()

    End Sub

    Private Sub Default_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Default_Button.Click

        ' Abort separates Default from Cancel for the caller, although both clear _CustomSettings.
        Me.DialogResult = System.Windows.Forms.DialogResult.Abort
        _Parent._CustomSettings = False
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        _Parent._CustomSettings = False
        Me.Close()
    End Sub

    Private Function YAxis_check() As Boolean
        ' Both values are compared with their fractional parts, so 10.4 above 10.2 is rejected.
        ' Equal values pass.
        If CDbl(TXT_Y_LOWER_LIMIT.Text) > CDbl(TXT_Y_UPPER_LIMIT.Text) Then
            MsgBox("Y axis upper limit must be greater than lower limit. " & vbCrLf & "Please verify inserted values and retry.", MsgBoxStyle.Critical, "Y axis settings")
            Return False
        End If
        Return True
    End Function

    Private Function Grid_check() As Boolean
        ' Minor 5 with major 2 is rejected; equal values pass.
        If CDbl(TXT_Y_MINOR_GRID.Text) > CDbl(TXT_Y_MAJOR_GRID.Text) Then
            MsgBox("Main grid must be greater than minor grid value. " & vbCrLf & "Please verify inserted values and retry.", MsgBoxStyle.Critical, "Grid value")
            Return False
        End If
        Return True
    End Function


    ''' <summary>
    ''' The result is ignored and focus is not held, so a bad value only triggers a warning until OK
    ''' checks it again.
    ''' </summary>
    Private Sub TXT_Y_UPPER_LIMIT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Y_UPPER_LIMIT.LostFocus
        strCheck(TXT_Y_UPPER_LIMIT)
    End Sub

    Private Sub TXT_Y_MAJOR_GRID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Y_MAJOR_GRID.LostFocus
        strCheck(TXT_Y_MAJOR_GRID)
    End Sub

    Private Sub TXT_Y_LOWER_LIMIT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Y_LOWER_LIMIT.LostFocus
        strCheck(TXT_Y_LOWER_LIMIT)
    End Sub

    Private Sub TXT_Y_MINOR_GRID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Y_MINOR_GRID.LostFocus
        strCheck(TXT_Y_MINOR_GRID)
    End Sub

    Private Function strCheck(ByVal TXT As TextBox) As Boolean
        If Not CommonDll.General.IsNumber(TXT.Text) Then
            MsgBox("Only numeric values are permitted", MsgBoxStyle.Information, "Wrong value")
            Return False
        End If
        Return True
    End Function
End Class
