' Takes a meter reading that the operator types in during a D5240T test step, checks it against a
' fixed window, and reports pass or fail on MainForm. The caller sets VarType to "Voltage" or
' "Current" before the form loads, and loading picks the matching prompt. The button validates the
' text, turns a decimal comma into a period, and then runs the matching check. Each check colours
' the textbox, enables or disables MainForm's B_instructions, and writes the result into
' T_instructions.
Imports CommonDll
Imports System.Globalization.CultureInfo
Public Class Calibration

    ''' <summary>
    ''' Must be exactly "Voltage" or "Current"; any other value leaves the prompt unset, and the
    ''' button then closes the form without running a check.
    ''' </summary>
    Public VarType As String = ""
    ''' <summary>
    ''' Set to True only after a value has been accepted and the form is closing.
    ''' </summary>
    Public _Closed As Boolean = False

#Region "Form"

    Private Sub Calibration_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        _Load()

    End Sub

    Private Sub _Load()

        ' Reset on each load so that a reused instance does not report an earlier close.
        _Closed = False
        If VarType = "Voltage" Then
            lbl_Calibration.Text = "Inserire il valore di tensione" & vbNewLine & "letto sul multimetro connesso all'uscita del modulo."
        ElseIf VarType = "Current" Then
            lbl_Calibration.Text = "Inserire il valore di corrente" & vbNewLine & "letto sul multimetro connesso all'uscita del modulo."
        End If
        Button1.Enabled = True
        Button1.Visible = True

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        ' When the input is rejected the form stays open, so the operator can correct it and press
        ' again.
        If CheckInsertedValue() Then
            If VarType = "Voltage" Then
                NoLoadVoltageCheck(txt_Calibration.Text.Trim)
                Me.Text = "D5240T No load voltage"
            ElseIf VarType = "Current" Then
                ShortCurrentCheck(txt_Calibration.Text.Trim)
                Me.Text = "D5240T Short current"
            End If
            _Closed = True
            ' The back button on MainForm is re-enabled only once a reading has been accepted.
            MainForm.B_instructions_back.Enabled = True
            Me.Close()
        End If

    End Sub

#End Region

#Region "Sub"

    Private Function CheckInsertedValue() As Boolean

        If Not IsNumber(txt_Calibration.Text) Then
            MsgBox("Please verify the inserted value and retry")
            Return False
        End If
        ' The checks parse with en-US rules, where a comma is a group separator, so "22,5" would
        ' be read as 225; rewriting it to "22.5" keeps the intended value.
        If txt_Calibration.Text.Contains(",") Then
            txt_Calibration.Text = txt_Calibration.Text.Replace(",", ".")
        End If
        Return True

    End Function

    Private Sub ShortCurrentCheck(ByVal Current As String)

        Dim CurrentVal As Double = Double.Parse(Current, New System.Globalization.CultureInfo("en-US"))
        ' The pass window is 35 to 45 inclusive (40 ± 5): 45 passes and 45.1 fails. A failure
        ' disables Next, leaving Prev or stop.
        If CurrentVal > 45 Or CurrentVal < 35 Then

            txt_Calibration.BackColor = Color.Red
            MainForm.B_instructions.Enabled = False
            MainForm.T_instructions.Text = " Valore atteso   = 40 mA" & vbNewLine & _
                                           " Tolleranza      = +/- 5 mA" & vbNewLine & _
                                           " Valore misurato = " & CurrentVal & " mA" & vbNewLine & _
                                           " Test fallito." & vbNewLine & _
                                           " Premere Prev per ripetere il test oppure stop per interrompere la procedura di collaudo."
            Exit Sub

        End If

        txt_Calibration.BackColor = Color.Lime
        MainForm.B_instructions.Enabled = True
        MainForm.T_instructions.Text = " Valore atteso   = 40 mA" & vbNewLine & _
                                       " Tolleranza      = +/- 5 mA" & vbNewLine & _
                                       " Valore misurato = " & CurrentVal & " mA" & vbNewLine & _
                                       " Test superato." & vbNewLine & _
                                       " Premere Next per continuare."

    End Sub

    Private Sub NoLoadVoltageCheck(ByVal Voltage As String)

        Dim VoltageVal As Double = Double.Parse(Voltage, New System.Globalization.CultureInfo("en-US"))
        ' The pass window is 20.8 to 24.8 inclusive (22.8 ± 2): 20.8 passes and 24.9 fails.
        If VoltageVal > 24.8 Or VoltageVal < 20.8 Then

            txt_Calibration.BackColor = Color.Red
            MainForm.B_instructions.Enabled = False
            MainForm.T_instructions.Text = " Valore atteso   = 22.8 V" & vbNewLine & _
                                           " Tolleranza      = +/- 2 V" & vbNewLine & _
                                           " Valore misurato = " & VoltageVal & " V" & vbNewLine & _
                                           " Test fallito." & vbNewLine & _
                                           " Premere Prev per ripetere il test oppure stop per interrompere la procedura di collaudo."
            Exit Sub

        End If

        txt_Calibration.BackColor = Color.Lime
        MainForm.B_instructions.Enabled = True
        MainForm.T_instructions.Text = " Valore atteso   = 22.8 V" & vbNewLine & _
                                       " Tolleranza      = +/- 2 V" & vbNewLine & _
                                       " Valore misurato = " & VoltageVal & " V" & vbNewLine & _
                                       " Test superato." & vbNewLine & _
                                       " Premere Next per continuare."

    End Sub

#End Region

End Class
