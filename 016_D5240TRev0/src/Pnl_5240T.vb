Imports CommonDll

''' <summary>
''' The D5240T panel. No file of the first commit gives a module code of the D5240T's own
''' configuration, so the panel holds none: it shows, reads and writes the module's Modbus settings
''' (ASCII codes 300 to 302, which SWC5090 keeps in the configuration file ahead of the panel's
''' part, left empty here). Its Advanced options, and debug mode, show the acceptance test, whose
''' readings the operator enters through Calibration and DBox_collaudo.
''' </summary>
Public Class Pnl_5240T

    Private Stp As Integer
    Private Measured As Boolean

    Private ReadOnly Steps() As String = {
        "1. Tensione a vuoto:" & vbCrLf & " - Collegare il multimetro all'uscita del modulo, senza carico." & vbCrLf & " - Premere Next e inserire il valore letto.",
        "2. Corrente di cortocircuito:" & vbCrLf & " - Collegare il multimetro in corrente sui morsetti d'uscita." & vbCrLf & " - Premere Next e inserire il valore letto.",
        "3. Uscita con carico A:" & vbCrLf & " - Impostare la decade resistiva sul carico A." & vbCrLf & " - Premere Next e inserire i valori letti.",
        "4. Uscita con carico B:" & vbCrLf & " - Impostare la decade resistiva sul carico B." & vbCrLf & " - Premere Next e inserire i valori letti.",
        "5. Uscita con carico C:" & vbCrLf & " - Impostare la decade resistiva sul carico C." & vbCrLf & " - Premere Next e inserire i valori letti.",
        "6. Consumo a 24 V:" & vbCrLf & " - Alimentare il modulo a 24 V e misurare la corrente assorbita." & vbCrLf & " - Premere Next e inserire il valore letto.",
        "Collaudo terminato."}

    Public Sub New(ByVal frm As Form)
        InitializeComponent()
        MainForm = frm
        D5240T_Rev0.MainForm.B_instructions = B_instructions
        D5240T_Rev0.MainForm.B_instructions_back = B_instructions_back
        D5240T_Rev0.MainForm.T_instructions = T_instructions
        HideTab(Tab_Test)
        ShowStep()
    End Sub

    Public Sub Load_ModuleD5240T()
        Load_Module()
    End Sub

    ''' <summary>
    ''' The Modbus settings, the panel's only variables, back to the module's defaults.
    ''' </summary>
    Public Sub VariablesInitialization()
        General.ModbusInfo = New ModbusVars
    End Sub

    Public Overrides Sub VarsToScreen()
        LB_Modbus.Text = "Modbus: " & ModbusText()
    End Sub

    Public Sub Advanced_options(ByVal Show As Boolean)
        If Show Then
            UnHideTab(0)
        Else
            TabControl1.TabPages.Remove(Tab_Test)
        End If
    End Sub

    Public Sub UnHideTabPageD5240T(ByVal ShowTab As Integer)
        UnHideTab(ShowTab)
    End Sub

#Region "Acceptance test"

    Private Sub ShowStep()
        Measured = False
        T_instructions.Text = Steps(Stp)
        B_instructions.Enabled = Stp < Steps.Length - 1
        B_instructions_back.Enabled = False
    End Sub

    ''' <summary>
    ''' Next asks for the step's readings, then, once they are in, goes on to the next step.
    ''' </summary>
    Private Sub B_instructions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_instructions.Click
        If Measured Then
            Stp += 1
            ShowStep()
        Else
            Measure()
        End If
    End Sub

    Private Sub B_instructions_back_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_instructions_back.Click
        ShowStep()
    End Sub

    Private Sub B_Stop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_Stop.Click
        Stp = 0
        ShowStep()
    End Sub

    ''' <summary>
    ''' Calibration checks the no-load voltage and the short current, DBox_collaudo the outputs
    ''' under the loads and the consumption, each against its own limits. A pass enables Next, a
    ''' failure leaves Prev to repeat the step.
    ''' </summary>
    Private Sub Measure()
        If Stp < 2 Then
            Using dlg As New Calibration With {.VarType = If(Stp = 0, "Voltage", "Current")}
                dlg.ShowDialog()
                Measured = dlg._Closed
            End Using
            Exit Sub
        End If
        Using dlg As New DBox_collaudo
            dlg._ValuesEnum = If(Stp = 5, DBox_collaudo.Values.CurrentConsumption, DBox_collaudo.Values.Both)
            dlg._RefVolt = {dlg.VOutA, dlg.VOutB, dlg.VOutC, 0}(Stp - 2)
            dlg._RefCurr = {dlg.IOutA, dlg.IOutB, dlg.IOutC, dlg.I24V}(Stp - 2)
            Select Case dlg.ShowDialog()
                Case DialogResult.OK
                    T_instructions.Text = " Test superato." & vbCrLf & " Premere Next per continuare."
                    Measured = True
                Case DialogResult.Abort
                    T_instructions.Text = " Test fallito." & vbCrLf & " Premere Prev per ripetere il test oppure Stop per interrompere la procedura di collaudo."
                    B_instructions.Enabled = False
                    B_instructions_back.Enabled = True
            End Select
        End Using
    End Sub

#End Region

End Class
