''' <summary>
''' Holds a set of Callendar–Van Dusen style settings (three Single coefficients, an unsigned R0 and
''' three temperature values kept as formatted text) and keeps each one in step with its own text
''' box. Every property setter stores the value and then writes it back to its box, so code that
''' sets a property also updates the display. Edits typed by the user come back through the same
''' setters when a box loses focus. Key presses are passed to shared input filters, and the close
''' button only hides the panel.
''' </summary>
Public Class Pnl_CallendarVanDusen

    Sub DelMe()

    End Sub

    ''' <summary>
    ''' Backing fields start at zero; the three temperature fields hold formatted text rather than
    ''' numbers.
    ''' </summary>
    Private A_CVD As Single = 0.0
    Private B_CVD As Single = 0.0
    Private C_CVD As Single = 0.0
    Private R0 As UInt32 = 0
    Private TMin As String = "0.0"
    Private TMax As String = "0.0"
    Private MinSpan As String = "0.0"

    Public Property _A_CVD() As Single
        Get
            Return A_CVD
        End Get
        Set(ByVal val As Single)
            A_CVD = val
            ' Writing the box here keeps display and field in step, and the LostFocus handlers
            ' rely on it to put the old value back when input is rejected.
            TXT_CVD_COEFF_A.Text = A_CVD
        End Set
    End Property

    Public Property _B_CVD() As Single
        Get
            Return B_CVD
        End Get
        Set(ByVal val As Single)
            B_CVD = val
            TXT_CVD_COEFF_B.Text = B_CVD
        End Set
    End Property

    Public Property _C_CVD() As Single
        Get
            Return C_CVD
        End Get
        Set(ByVal val As Single)
            C_CVD = val
            TXT_CVD_COEFF_C.Text = C_CVD
        End Set
    End Property

    Public Property _R0() As UInt32
        Get
            Return R0
        End Get
        Set(ByVal val As UInt32)
            R0 = val
            ' R0 is unsigned, so the field cannot hold a negative value; its box also uses a
            ' different key filter from the coefficient boxes.
            TXT_CVD_COEFF_R0.Text = R0
        End Set
    End Property
    Public Property _TMin() As String
        Get
            Return TMin
        End Get
        Set(ByVal val As String)
            ' The incoming text is parsed and reformatted by the two helper functions, so both the
            ' stored and the shown TMin take the helpers' form rather than the raw typed text.
            TMin = ToStringFormatNoSens(FromStringFormatNoSens(val, 0, 1), 1, 0)
            TXT_CVD_TMIN.Text = TMin
        End Set
    End Property

    Public Property _TMax() As String
        Get
            Return TMax
        End Get
        Set(ByVal val As String)
            TMax = ToStringFormatNoSens(FromStringFormatNoSens(val, 0, 1), 1, 0)
            TXT_CVD_TMAX.Text = TMax
        End Set
    End Property
    Public Property _MinSpan() As Single
        Get

            ' The stored text is converted to Single on read, under the current culture, because
            ' the property type differs from the field type.
            Return MinSpan
        End Get
        Set(ByVal val As Single)
            ' The Single argument goes through the same parse-and-format helpers as TMin and TMax
            ' before it is kept as text.
            MinSpan = ToStringFormatNoSens(FromStringFormatNoSens(val, 0, 1), 1, 0)
            TXT_CVD_MINSPAN.Text = MinSpan
        End Set
    End Property
    '*******************************************************************************************************************
    ' CVD coeff A[°C ^-1] 
    '*******************************************************************************************************************
    Private Sub TXT_CVD_COEFF_A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CVD_COEFF_A.LostFocus
        ' Runs on LostFocus despite its name. The conversion uses the current culture; empty or
        ' non-numeric text keeps the stored value and shows it again.
        _A_CVD = If(IsNumeric(TXT_CVD_COEFF_A.Text), CSng(TXT_CVD_COEFF_A.Text), A_CVD)
    End Sub

    '*******************************************************************************************************************
    ' CVD coeff B[°C ^-2] 
    '*******************************************************************************************************************
    Private Sub TXT_CVD_COEFF_B_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CVD_COEFF_B.LostFocus
        ' Assigning through _B_CVD rather than B_CVD makes sure the box is rewritten even when the
        ' value does not change.
        _B_CVD = If(IsNumeric(TXT_CVD_COEFF_B.Text), CSng(TXT_CVD_COEFF_B.Text), B_CVD)
    End Sub

    '*******************************************************************************************************************
    ' CVD coeff C[°C ^-4] 
    '*******************************************************************************************************************
    Private Sub TXT_CVD_COEFF_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CVD_COEFF_C.LostFocus
        ' Example: if the box is left holding '1e-12', IsNumeric accepts the exponent form, CSng
        ' stores it, and the setter shows it again as the Single's own text, '1E-12'.
        _C_CVD = If(IsNumeric(TXT_CVD_COEFF_C.Text), CSng(TXT_CVD_COEFF_C.Text), C_CVD)
    End Sub

    '*******************************************************************************************************************
    ' CVD coeff R0[mΩ] 
    '*******************************************************************************************************************
    Private Sub TXT_CVD_COEFF_R0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CVD_COEFF_R0.LostFocus
        ' CUInt rounds fractional text, so '2.5' is stored as 2. Negative text such as '-5' passes
        ' IsNumeric but lies outside UInt32, so the conversion raises OverflowException.
        _R0 = If(IsNumeric(TXT_CVD_COEFF_R0.Text), CUInt(TXT_CVD_COEFF_R0.Text), R0)
    End Sub

    '*******************************************************************************************************************
    ' TMin[°C] 
    '*******************************************************************************************************************
    Private Sub TXT_CVD_TMIN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CVD_TMIN.LostFocus
        ' There is no IsNumeric check here; any conversion of the text happens inside the _TMin
        ' setter.
        _TMin = TXT_CVD_TMIN.Text
    End Sub

    '*******************************************************************************************************************
    ' TMax[°C] 
    '*******************************************************************************************************************
    Private Sub TXT_CVD_TMAX_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CVD_TMAX.LostFocus
        ' This takes the same route as TMin: the setter normalises the text and writes it back to
        ' the box.
        _TMax = TXT_CVD_TMAX.Text
    End Sub

    '*******************************************************************************************************************
    ' Min span[°C] 
    '*******************************************************************************************************************
    Private Sub TXT_CVD_MINSPAN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CVD_MINSPAN.LostFocus
        ' The fallback reads the current value through the _MinSpan getter because the field is
        ' text and the property is Single.
        _MinSpan = If(IsNumeric(TXT_CVD_MINSPAN.Text), CSng(TXT_CVD_MINSPAN.Text), _MinSpan)
    End Sub

    Private Sub TXT_CVD_COEFF_A_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CVD_COEFF_A.KeyPress
        ' The three coefficient boxes and both temperature limit boxes share this key handler,
        ' while R0 and min span use TXT_Positive_Numbers.
        TXT_Positive_Negative_CVD(e)
    End Sub

    Private Sub TXT_CVD_COEFF_B_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CVD_COEFF_B.KeyPress
        TXT_Positive_Negative_CVD(e)
    End Sub

    Private Sub TXT_CVD_COEFF_C_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CVD_COEFF_C.KeyPress
        TXT_Positive_Negative_CVD(e)
    End Sub

    Private Sub TXT_CVD_COEFF_R0_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CVD_COEFF_R0.KeyPress
        TXT_Positive_Numbers(e)
    End Sub

    Private Sub TXT_CVD_TMIN_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CVD_TMIN.KeyPress
        TXT_Positive_Negative_CVD(e)
    End Sub

    Private Sub TXT_CVD_TMAX_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CVD_TMAX.KeyPress
        TXT_Positive_Negative_CVD(e)
    End Sub

    Private Sub TXT_CVD_MINSPAN_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CVD_MINSPAN.KeyPress
        TXT_Positive_Numbers(e)
    End Sub

    Private Sub BTN_CLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_CLOSE.Click
        ' Hiding the panel instead of closing it keeps the field values and box contents for the
        ' next time it is shown; SendToBack places it beneath its sibling controls.
        Me.Visible = False
        Me.SendToBack()
    End Sub


End Class
