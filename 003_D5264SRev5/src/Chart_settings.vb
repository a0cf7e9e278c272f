Public Class Chart_settings

    Private Sub Chart_settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Carica le impostazioni del grafico
        TXT_Y_UPPER_LIMIT.Text = _Parent._Y_Axis_UpperLimit
        TXT_Y_LOWER_LIMIT.Text = _Parent._Y_Axis_LowerLimit
        TXT_Y_MINOR_GRID.Text = _Parent._Y_Axis_MinorGrid
        TXT_Y_MAJOR_GRID.Text = _Parent._Y_Axis_MajorGrid
    End Sub

    Dim Parent_pnl = Nothing
    ''' <summary>
    ''' This property is late-bound and must be set before the form loads, since Load reads the axis
    ''' values from it.
    ''' </summary>
    Public Property _Parent()
        Get
            Return Me.Parent_pnl
        End Get
        Set(value)
            Me.Parent_pnl = value
            Me.Refresh()
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        ' The OK button has no DialogResult of its own, so leaving early keeps the dialog open for
        ' correction. These format checks must run before the CLng comparisons below.
        If Not strCheck(TXT_Y_UPPER_LIMIT) Then Exit Sub
        If Not strCheck(TXT_Y_MAJOR_GRID) Then Exit Sub
        If Not strCheck(TXT_Y_LOWER_LIMIT) Then Exit Sub
        If Not strCheck(TXT_Y_MINOR_GRID) Then Exit Sub

        If Not YAxis_check() Then Exit Sub
        If Not Grid_check() Then Exit Sub

        ' The values go back as the entered text.
        _Parent._Y_Axis_LowerLimit = TXT_Y_LOWER_LIMIT.Text
        _Parent._Y_Axis_UpperLimit = TXT_Y_UPPER_LIMIT.Text
        _Parent._Y_Axis_MinorGrid = TXT_Y_MINOR_GRID.Text
        _Parent._Y_Axis_MajorGrid = TXT_Y_MAJOR_GRID.Text
        'Setta i valori ottenuti
        DialogResult = Windows.Forms.DialogResult.OK
        _Parent._CustomSettings = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form's CancelButton is this button, so pressing Esc also lands here and drops the custom
    ''' settings.
    ''' </summary>
    Private Sub Default_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Default_Button.Click
        'Ripristina impostazioni di default
        DialogResult = Windows.Forms.DialogResult.Abort
        _Parent._CustomSettings = False
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        _Parent._CustomSettings = False
        Me.Close()

    End Sub
    ''' <summary>
    ''' Compares after CLng rounding and rejects only a strictly greater lower limit: 1.2 and 1.4
    ''' both become 1 and pass, as do equal limits.
    ''' </summary>
    Private Function YAxis_check() As Boolean
        'verifica che lower limit sia minore di upper limit
        If CLng(TXT_Y_LOWER_LIMIT.Text) > CLng(TXT_Y_UPPER_LIMIT.Text) Then
            MsgBox("Y axis upper limit must be greater than lower limit. " & vbCrLf & "Please verify inserted values and retry.", MsgBoxStyle.Critical, "Y axis settings")
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' The same rounding applies here, and a minor grid equal to the major grid is accepted.
    ''' </summary>
    Private Function Grid_check() As Boolean
        'verifica che minor grid sia minore di major grid
        If CLng(TXT_Y_MINOR_GRID.Text) > CLng(TXT_Y_MAJOR_GRID.Text) Then
            MsgBox("Main grid must be greater than minor grid value. " & vbCrLf & "Please verify inserted values and retry.", MsgBoxStyle.Critical, "Grid value")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' This only warns: the result is ignored and focus is not held, so OK repeats the check.
    ''' </summary>
    Private Sub TXT_Y_UPPER_LIMIT_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_Y_UPPER_LIMIT.LostFocus
        'Zona di verifica che i dati inseriti siano numerici
        strCheck(TXT_Y_UPPER_LIMIT)
    End Sub
    Private Sub TXT_Y_MAJOR_GRID_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_Y_MAJOR_GRID.LostFocus
        'Zona di verifica che i dati inseriti siano numerici
        strCheck(TXT_Y_MAJOR_GRID)
    End Sub
    Private Sub TXT_Y_LOWER_LIMIT_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_Y_LOWER_LIMIT.LostFocus
        'Zona di verifica che i dati inseriti siano numerici
        strCheck(TXT_Y_LOWER_LIMIT)
    End Sub
    Private Sub TXT_Y_MINOR_GRID_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_Y_MINOR_GRID.LostFocus
        'Zona di verifica che i dati inseriti siano numerici
        strCheck(TXT_Y_MINOR_GRID)
    End Sub
    Private Function strCheck(ByVal TXT As TextBox) As Boolean
        'Verifica che il formato scelto per il campo sia valido. 
        If CommonDll.General.IsNumber(TXT.Text) = False Then
            MsgBox("Only numeric values are permitted", MsgBoxStyle.Information, "Wrong value")
            Return False
        Else : Return True
        End If
    End Function

End Class
