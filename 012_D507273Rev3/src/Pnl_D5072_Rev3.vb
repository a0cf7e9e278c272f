' Draws a printed configuration report for a two-channel device, inside a user control that hosts
' input, output, integration-speed, logger and debug panels. Each report row is drawn by
' TextLinePrint or FlagLinePrint, which write a label and a value with ruling lines and then move
' a ByRef top coordinate down by 4 units. Section methods must therefore be called one after
' another with the same top variable so their rows stack down the page. The input and output
' sections read panel settings through Object variables, so those member names are resolved only
' at run time. The input and output sections also set General.CfgReport to the page they have just
' printed.
Imports CommonDll
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.IO.File
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Threading
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Pnl_D5072_Rev3
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Print document whose events are bound to handlers in this class through WithEvents.
    ''' </summary>
    Private WithEvents Document As PrintDocument

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Tab_Inputs As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Alarms As System.Windows.Forms.TabPage
    Friend WithEvents lbl_AlarmB As System.Windows.Forms.Label
    Friend WithEvents Pnl_Output_Debug As D5072_73_Rev3.Pnl_Output_Debug
    Friend WithEvents Pnl_Input_Debug As D5072_73_Rev3.Pnl_Input_Debug
    Friend WithEvents BT_TimerStart_5072 As System.Windows.Forms.Button
    Friend WithEvents GB_COMMON_PARAMETERS As System.Windows.Forms.GroupBox
    Friend WithEvents Pnl_IntegrationSpeed As D5072_73_Rev3.Pnl_IntegrationSpeed
    Friend WithEvents Pnl_Logger As D5072_73_Rev3.Pnl_Logger
    Public WithEvents Pnl_Input2 As D5072_73_Rev3.Pnl_Input
    Public WithEvents Pnl_Input1 As D5072_73_Rev3.Pnl_Input
    Friend WithEvents Tab_Monitor_Debug As System.Windows.Forms.TabPage

#Region "Variables"
    Private Head1Value As String
    Private Head2Value As String


#End Region

#Region "Device configuration"


    ''' <summary>
    ''' Draws one report row: a vertical rule at x=100 and an underline from x=10 to x=190, both 4
    ''' units tall, with the label at x=20 and the text left-aligned at x=130. For example, a row
    ''' started at top=50 is drawn between 50 and 54, and top comes back as 54.
    ''' </summary>
    Private Sub TextLinePrint(ByVal gr As Graphics, ByVal font As Font, ByVal label As String, ByVal text As String, ByRef top As Single)
        Dim factory As New StringFormat
        Dim pen As New Pen(Color.Black, 0.1F)
        factory.Alignment = StringAlignment.Near
        gr.DrawLine(pen, 100, top, 100, top + 4)
        gr.DrawLine(pen, 10, top + 4, 190, top + 4)

        gr.DrawString(label, font, Brushes.Black, 20, top) 'prints label on printed page
        gr.DrawString(text, font, Brushes.Black, 130, top, factory) 'prints text on printed page
        ' The format and pen are created on every call, so they are disposed here to free their
        ' GDI+ handles.
        factory.Dispose()
        pen.Dispose()
        top = top + 4 'increases new line spacing
    End Sub

    ''' <summary>
    ''' Same row layout as TextLinePrint, but the value is a status word centred on x=150 instead of
    ''' free text.
    ''' </summary>
    Private Sub FlagLinePrint(ByVal gr As Graphics, ByVal font As Font, ByVal label As String, ByVal flag As Boolean, ByRef top As Single)
        Dim factory As New StringFormat
        Dim pen As New Pen(Color.Black, 0.1F)
        factory.Alignment = StringAlignment.Center
        gr.DrawLine(pen, 100, top, 100, top + 4)
        gr.DrawLine(pen, 10, top + 4, 190, top + 4)
        gr.DrawString(label, font, Brushes.Black, 20, top) 'prints label on printed page
        Dim Status As String

        If flag = True Then
            Status = "Active"
        Else
            Status = "Inactive"
        End If

        gr.DrawString(Status, font, Brushes.Black, 150, top, factory)
        factory.Dispose()
        pen.Dispose()
        top = top + 4
    End Sub

    ''' <summary>
    ''' Prints one input channel's sensor settings; only ch 1 and ch 2 select a panel. The font
    ''' argument is only a working variable: it is reassigned to fonts made and disposed here, so
    ''' the caller's font is never disposed.
    ''' </summary>
    Private Sub PrintInputConfig(ByVal gr As Graphics, ByVal font As Font, ByRef top As Single, ByVal ch As UShort)

        Dim Sensors As Object = Nothing
        Dim PnlSensors As Object = Nothing
        If ch = 1 Then
            Sensors = Pnl_Input1.InputConfig()
            PnlSensors = Pnl_Input1
        End If

        If ch = 2 Then
            Sensors = Pnl_Input2.InputConfig()
            PnlSensors = Pnl_Input2
        End If

        ' Bold heading font, slightly larger than the body font that follows.
        font = New Font("Arial", 0.9652F, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, CStr(PnlSensors._InputId), "", top)
        font.Dispose()

        font = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Sensor family", CStr(Sensors.SenorFamily()), top)
        TextLinePrint(gr, font, "Sensor connection", CStr(Sensors.SensConnection()), top)
        TextLinePrint(gr, font, "Sensor type", CStr(Sensors.SensType()), top)
        ' False prints Active and True prints Inactive.
        Select Case Sensors.Buronut
            Case False
                TextLinePrint(gr, font, "Burnout", "Active", top)
            Case True
                TextLinePrint(gr, font, "Burnout", "Inactive", top)
        End Select
        ' The extra rows depend on the sensor family. TC prints the cold junction source and its
        ' reference, and adds the external compensator row only when the source reads "External".
        ' RTD prints cable resistance and the multiplier, RES prints only cable resistance, and
        ' any other family adds nothing.
        Select Case PnlSensors._SensorFamily
            Case Is = GlobalVars.FamilyEnum.TC
                TextLinePrint(gr, font, "Cold junction source", CStr(Sensors.Cjunction()), top)
                If Sensors.Cjunction = "External" Then TextLinePrint(gr, font, "External compensator", CStr(Sensors.ExtCompensation), top)

                TextLinePrint(gr, font, "Cold junction reference", CStr(Sensors.CJunctRefernce()), top)
            Case Is = GlobalVars.FamilyEnum.RTD
                TextLinePrint(gr, font, "Cable resistance", CStr(Sensors.CableResistance()), top)
                TextLinePrint(gr, font, "Multiplier", CStr(Sensors.Multiplier()), top)
            Case Is = GlobalVars.FamilyEnum.RES
                TextLinePrint(gr, font, "Cable resistance", CStr(Sensors.CableResistance()), top)
            Case Else
        End Select
        TextLinePrint(gr, font, "Channel tag", CStr(Sensors.Tag()), top)
        ' An empty row acts as a ruled spacer between sections.
        TextLinePrint(gr, font, "", "", top)
        font.Dispose()

        ' After the input page this is left at 1; PrintOutputsConfig later moves it to 2.
        General.CfgReport = 1
    End Sub

    ''' <summary>
    ''' Prints the common-parameters block. The font argument is replaced by fonts made and disposed
    ''' here. Unlike the input and output sections, this one leaves General.CfgReport unchanged.
    ''' </summary>
    Private Sub PrintInputSpeedConfig(ByVal gr As Graphics, ByVal font As Font, ByRef top As Single)

        Dim Pnl_inputCh As Object = Nothing
        Dim _Pnl_InputCh As Object = Nothing

        font = New Font("Arial", 0.9652F, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Common parameters", "", top)
        font.Dispose()

        font = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)
        ' Code 0 prints Slow and code 1 prints Fast; any other value prints no integration speed
        ' row.
        Select Case Pnl_IntegrationSpeed._IntegrationSpeed
            Case Is = 0
                TextLinePrint(gr, font, "Integration speed", "Slow", top)
            Case Is = 1
                TextLinePrint(gr, font, "Integration speed", "Fast", top)
        End Select

        TextLinePrint(gr, font, "", "", top)
        font.Dispose()

    End Sub

    ''' <summary>
    ''' Page 2 of the report: output ch's OutConfiguration and its fault conditions, read from the
    ''' mask bits Pnl_Faults uses for that output (bit 0, then the even bits for output 1 and the
    ''' odd bits for output 2). Sets CfgReport to 2, the alarm page.
    ''' </summary>
    Private Sub PrintOutputsConfig(ByVal gr As Graphics, ByVal font As Font, ByRef top As Single, ByVal ch As UShort)

        ' Any ch other than 1 selects the second output panel.
        Dim Output As Object = If(ch = 1, Pnl_Output1, Pnl_Output2)
        Dim OutputCfg As Object = Output.OutConfiguration()
        Dim Faults() As String = {"Internal fault", "Burnout", "Cold junction", "Cable resistance", "In out of specification", "Output saturation"}

        font = New Font("Arial", 0.9652F, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, Output._OutputId, "", top)
        font.Dispose()

        font = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Function", OutputCfg.AO_Function, top)
        TextLinePrint(gr, font, "Type", OutputCfg.Type, top)
        TextLinePrint(gr, font, "Drive", OutputCfg.Drive, top)
        TextLinePrint(gr, font, "Input downscale", OutputCfg.InDownScale, top)
        TextLinePrint(gr, font, "Input upscale", OutputCfg.InUpScale, top)
        TextLinePrint(gr, font, "Downscale [µA]", OutputCfg.DownScale, top)
        TextLinePrint(gr, font, "Upscale [µA]", OutputCfg.Upscale, top)
        TextLinePrint(gr, font, "Under range [µA]", OutputCfg.URange, top)
        TextLinePrint(gr, font, "Over range [µA]", OutputCfg.ORange, top)
        TextLinePrint(gr, font, "Fault output value [µA]", OutputCfg.FltValue, top)
        TextLinePrint(gr, font, "Damping factor [s]", OutputCfg.DFactor, top)

        TextLinePrint(gr, font, "", "", top)
        font.Dispose()
        font = New Font("Arial", 0.9652F, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Faults conditions", "", top)
        font.Dispose()
        font = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)
        ' A zero mask prints a single notice. Otherwise only faults whose bit is set get a row, so
        ' inactive faults are not listed.
        If OutputCfg.FltMask = 0 Then
            TextLinePrint(gr, font, "No fault condition has been selected", "", top)
        Else
            For i As Integer = 0 To Faults.Length - 1
                ' The shift is 0 for the first fault and 2*i+ch-1 for the others. For ch=1 this
                ' gives bits 0, 2, 4, 6, 8 and 10; for ch=2 it gives bits 0, 3, 5, 7, 9 and 11.
                ' With FltMask = &H5, ch=1 lists Internal fault and Burnout, while ch=2 lists only
                ' Internal fault. The masked value is then converted to Boolean for the If test.
                If (OutputCfg.FltMask >> If(i = 0, 0, 2 * i + ch - 1)) And &H1 Then
                    TextLinePrint(gr, font, Faults(i), "Active", top)
                End If
            Next
        End If
        ' A closing spacer row separates this output section from whatever is printed next.
        TextLinePrint(gr, font, "", "", top)
        font.Dispose()

        General.CfgReport = 2
    End Sub

#End Region

End Class
