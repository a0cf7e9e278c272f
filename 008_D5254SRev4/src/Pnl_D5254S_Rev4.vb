' Hosts the configuration panel for a D5254S module. It moves configuration, calibration and debug
' values between the child panels, the D5254S variable tables, binary files and the serial link,
' and it renders a one-page configuration report. Screen values reach the module through
' VarsFromScreen and then WriteToSerial. They come back through ReadFromSerial or ReadFromFile and
' then VarsToScreen, and each transfer stops at the first variable that fails. The shared Star
' flag gates OnAnyChange, so loaders clear it before filling panels, and ReadFromFile sets it
' again afterwards. A timer drives cyclic monitoring that feeds the monitor, maintenance, chart,
' debug and logger panels, while TimerStart and TimerStop switch panels and menus between scanning
' and editing.
Imports System.Drawing.Printing
Imports System.IO
Imports CommonDll

Public Class Pnl_D5254S_Rev4

    'Parameter for report printing'
    Dim PrintFonts(10) As Font
    ''' <summary>
    ''' Declared WithEvents, so each new PrintDocument that DocPrint or DocPreview assigns here is
    ''' wired automatically to DocBeginPrint, DocPagePrint and DocEndPrint through their Handles
    ''' clauses. Those handlers share the PrintFonts array, which has eleven slots; BeginPrint fills
    ''' slots 0 to 4.
    ''' </summary>
    Dim WithEvents Document As PrintDocument
    ''' <summary>
    ''' Emptied by DocEndPrint at the end of every print job.
    ''' </summary>
    Dim Page As New Collection

    ''' <summary>
    ''' Held as Object, so every call on it, such as UpdateTitle, ModuleCheck or ShowWaitingPanel,
    ''' is late bound and resolved at run time. A form lacking one of these members fails only when
    ''' that call runs. It is set once by the constructor.
    ''' </summary>
    Public MainForm As Object

    ''' <summary>
    ''' The values are indexes into ArrTabs, not tab positions. They line up only because the Load
    ''' handler hides Tab_Debug first (index 0) and Tab_Calibration second (index 1).
    ''' </summary>
    Private Enum TabEnum
        Calibration = 1 'Tab for FRC1 command and parameter calibration'
        Debug = 0 'Tab with all parameter enable to change in debug mode'
    End Enum

#Region "Report_printing"
    ''' <summary>
    ''' Draws one report row 4 units high. It draws a divider at x 100, an underline from x 10 to
    ''' 190 at top + 4, the label at x 20 and the value left-aligned at x 130, then advances the
    ''' caller's top through ByRef. For example, a row started at top 47 draws its underline at 51
    ''' and leaves top at 51 for the next row.
    ''' </summary>
    Private Sub TextLinePrint(ByVal gr As Graphics, ByVal font As Font, _
                               ByVal label As String, ByVal text As String, _
                               ByRef top As Single)

        Dim line As Pen
        Dim format As New StringFormat
        line = New Pen(Color.Black, 0.1)
        'Background+Foreground color

        format.Alignment = StringAlignment.Near
        ' The divider spans only this row's height, so stacked rows join into one continuous
        ' column line at x 100.
        gr.DrawLine(line, 100, top, 100, top + 4)
        gr.DrawLine(line, 10, top + 4, 190, top + 4)
        ' Label and value are drawn at top, so the text sits in the 4-unit band above the
        ' underline.
        gr.DrawString(label, font, Brushes.Black, 20, top)
        gr.DrawString(text, font, Brushes.Black, 130, top, format)
        format.Dispose()
        line.Dispose()
        top = top + 4

    End Sub

    ''' <summary>
    ''' Uses the same row geometry as TextLinePrint, but the value column shows the word Active or
    ''' Inactive from a Boolean, centred on x 150 instead of left-aligned at x 130.
    ''' </summary>
    Private Sub FlagLinePrint(ByVal gr As Graphics,
                               ByVal font As Font,
                               ByVal label As String, _
                               ByVal flag As Boolean,
                               ByRef top As Single)

        ' Graphics params
        Dim line As Pen
        Dim format As New StringFormat
        line = New Pen(Color.Black, 0.1)
        'Background+Foreground color

        format.Alignment = StringAlignment.Center
        gr.DrawLine(line, 100, top, 100, top + 4)
        gr.DrawLine(line, 10, top + 4, 190, top + 4)
        gr.DrawString(label, font, Brushes.Black, 20, top)
        If flag Then
            ' Center alignment places the word around x 150 inside the value column that starts at
            ' the x 100 divider.
            gr.DrawString("Active", font, Brushes.Black, 150, top, format)
        Else
            gr.DrawString("Inactive", font, Brushes.Black, 150, top, format)
        End If
        format.Dispose()
        line.Dispose()
        top = top + 4

    End Sub

    ''' <summary>
    ''' Prints the whole configuration table: the input rows, a blank spacer row, the output block
    ''' and both alarm blocks, flowing down from top. top is ByVal here, so the caller's value is
    ''' not changed. It is passed ByRef to every helper, so each block starts under the previous
    ''' one. A Select Case whose value matches no case prints no row, and the rows below move up by
    ''' 4.
    ''' </summary>
    Friend Sub PrintInputsConfig(ByVal gr As Graphics,
                                ByVal font As Font,
                                ByVal top As Single)

        ' INPUT CONFIGURATION '

        font = New Font("Arial", 0.9652, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Input", "", top)
        ' Only the bold header font created just above is disposed. The caller's PrintFonts(3)
        ' object is untouched because the parameter variable was reassigned, not the caller's
        ' reference.
        font.Dispose()
        font = New Font("Arial", 0.889, FontStyle.Regular, GraphicsUnit.Millimeter)
        ' _InputRange 0 prints as Current and 1 as Voltage. Any other value prints no Type row.
        Select Case Pnl_Input._InputRange
            Case 0
                TextLinePrint(gr, font, "Type", "Current", top)
            Case 1
                TextLinePrint(gr, font, "Type", "Voltage", top)
        End Select

        ' The Range row depends on _InputType, with one text for each of CURRENT, VOLT and
        ' MILLIVOLT. An unmatched value leaves the row out.
        Select Case Pnl_Input._InputType
            Case Pnl_Input.InType.CURRENT
                TextLinePrint(gr, font, "Range", "0/4 ÷ 20 mA", top)
            Case Pnl_Input.InType.VOLT
                TextLinePrint(gr, font, "Range", "± 12V", top)
            Case Pnl_Input.InType.MILLIVOLT
                TextLinePrint(gr, font, "Range", "± 1V", top)
        End Select

        ' The input scale limits are read from the output panel's _InputDownScale and
        ' _InputUpScale. The input panel's unit text is appended to each label.
        TextLinePrint(gr, font, "Downscale " & Pnl_Input._UnitOfMeasure, Pnl_Output._InputDownScale, top)
        TextLinePrint(gr, font, "Upscale " & Pnl_Input._UnitOfMeasure, Pnl_Output._InputUpScale, top)

        Select Case Pnl_Input._InputConversion
            Case Pnl_Input.InConversion.Linear
                TextLinePrint(gr, font, "Conversion", "Linear", top)
            Case Pnl_Input.InConversion.Sqrt
                TextLinePrint(gr, font, "Conversion", "Square root", top)
        End Select
        ' OUT OF RANGE '
        Select Case Pnl_Input._OutOfRange
            ' When out-of-range detection is active, two threshold rows follow, so this block is
            ' either one or three rows tall.
            Case 0
                TextLinePrint(gr, font, "Out of range", "Inactive", top)
            Case 1
                TextLinePrint(gr, font, "Out of range", "Active", top)
                TextLinePrint(gr, font, "Low threshold", Pnl_Input._LowThr, top)
                TextLinePrint(gr, font, "High threshold", Pnl_Input._HighThr, top)
        End Select
        ' The tag comes from the D5254S.ConfigInfo table, not from a panel. It shows whatever
        ' TAG.value currently holds from VarsFromScreen, a file read or a serial read.
        TextLinePrint(gr, font, "Tag ", D5254S.ConfigInfo.TAG.value, top)

        ' OUTPUT CONFIGURATION '
        TextLinePrint(gr, font, "", "", top)

        ' The regular font is passed in, but PrintOutputsConfig builds and disposes its own fonts
        ' through its ByVal parameter. This font therefore remains usable for the two alarm blocks
        ' after the call.
        PrintOutputsConfig(gr, font, top)


        ' ALARM A CONFIGURATION
        PrintAlarmConfig(gr, font, top, Pnl_AlarmA, "Alarm A")


        ' ALARM B CONFIGURATION
        PrintAlarmConfig(gr, font, top, Pnl_AlarmB, "Alarm B")
        ' Disposes the regular font created in this method, after both alarm blocks have used it.
        font.Dispose()

    End Sub

    ''' <summary>
    ''' Prints the output block: a header, the type, five current values in µA and the fault-output
    ''' setting. font is ByVal, so replacing and disposing it here only affects fonts created in
    ''' this method. top is ByRef and ends below the last row printed.
    ''' </summary>
    Private Sub PrintOutputsConfig(ByVal gr As Graphics,
                                    ByVal font As Font,
                                    ByRef top As Single)

        ' OUTPUT CONFIGURATION '
        font = New Font("Arial", 0.9652, FontStyle.Bold, GraphicsUnit.Millimeter)
        ' Header row in the bold font, with an empty value column.
        TextLinePrint(gr, font, "Output", "", top)
        font.Dispose()
        font = New Font("Arial", 0.889, FontStyle.Regular, GraphicsUnit.Millimeter)


        ' Six OutputType members map to six type labels. An unmatched type prints no Type row.
        Select Case Pnl_Output._OutputType
            Case Pnl_Output.OutputType.Sink_4_20
                TextLinePrint(gr, font, "Type", "4-20 mA Sink", top)
            Case Pnl_Output.OutputType.Sink_0_20
                TextLinePrint(gr, font, "Type", "0-20 mA Sink", top)
            Case Pnl_Output.OutputType.Sink_Custom
                TextLinePrint(gr, font, "Type", "Custom  Sink", top)
            Case Pnl_Output.OutputType.Source_4_20
                TextLinePrint(gr, font, "Type", "4-20 mA Source", top)
            Case Pnl_Output.OutputType.Source_0_20
                TextLinePrint(gr, font, "Type", "0-20 mA Source", top)
            Case Pnl_Output.OutputType.SourceCustom
                TextLinePrint(gr, font, "Type", "Custom  Source", top)
        End Select

        TextLinePrint(gr, font, "Downscale [µA]", Pnl_Output._OutputDownScale, top)
        TextLinePrint(gr, font, "Upscale [µA]", Pnl_Output._OutputUpScale, top)
        TextLinePrint(gr, font, "Under range [µA]", Pnl_Output._OutputUnderRange, top)
        TextLinePrint(gr, font, "Over range [µA]", Pnl_Output._OutputOverRange, top)
        TextLinePrint(gr, font, "Fault  output value [µA]", Pnl_Output._OutputFaultValue, top)
        ' A label-only row introduces the fault sub-section, and its value column is left empty.
        TextLinePrint(gr, font, "Fault: ", "", top)

        ' The output fault setting has two printed states; the member spelled Incative is the one
        ' shown as Inactive.
        Select Case Pnl_Output._OutputFault
            Case Pnl_Output.OutputFault.Incative
                TextLinePrint(gr, font, "Out of range", "Inactive", top)
            Case Pnl_Output.OutputFault.Active
                TextLinePrint(gr, font, "Out of range", "Active", top)
        End Select
        font.Dispose()


    End Sub

    ''' <summary>
    ''' Prints one alarm block from the given alarm panel, starting with a blank spacer row and a
    ''' bold header row carrying AlarmId. PrintInputsConfig calls it twice, once per alarm panel,
    ''' and carries top through ByRef so the second block starts under the first. Each Select Case
    ''' prints one row for a matching value and none otherwise.
    ''' </summary>
    Friend Sub PrintAlarmConfig(ByVal gr As Graphics,
                               ByVal font As Font,
                               ByRef top As Single,
                               ByVal Pnl As Pnl_Alarm,
                               ByVal AlarmId As String)

        font = New Font("Arial", 0.9652, FontStyle.Bold, GraphicsUnit.Millimeter)
        ' The empty row separates this alarm block from the block above it.
        TextLinePrint(gr, font, "", "", top)
        TextLinePrint(gr, font, AlarmId, "", top)
        font.Dispose()


        font = New Font("Arial", 0.889, FontStyle.Regular, GraphicsUnit.Millimeter)

        ' Five alarm types are recognised: None, Low, High, Window and FaultRepeater.
        Select Case Pnl._AlarmType
            Case Pnl_Alarm.AlarmType.None
                TextLinePrint(gr, font, "Type", "None", top)
            Case Pnl_Alarm.AlarmType.Low
                TextLinePrint(gr, font, "Type", "Low", top)
            Case Pnl_Alarm.AlarmType.High
                TextLinePrint(gr, font, "Type", "High", top)
            Case Pnl_Alarm.AlarmType.Window
                TextLinePrint(gr, font, "Type", "Window", top)
            Case Pnl_Alarm.AlarmType.FaultRepeater
                TextLinePrint(gr, font, "Type", "Fault repeater", top)
        End Select

        Select Case Pnl._AlarmLock
            Case Pnl_Alarm.AlarmLock.Active
                TextLinePrint(gr, font, "Alarm lock", "Active", top)
            Case Pnl_Alarm.AlarmLock.Inactive
                TextLinePrint(gr, font, "Alarm lock", "Inactive", top)
        End Select

        Select Case Pnl._AlarmContactPosition
            Case Pnl_Alarm.AlarmContact.Open
                TextLinePrint(gr, font, "Contact position in case of alarm", "Open", top)
            Case Pnl_Alarm.AlarmContact.Closed
                TextLinePrint(gr, font, "Contact position in case of alarm", "Closed", top)
        End Select

        ' Set points and hysteresis are in the input's unit of measure, which UpdatingFields
        ' copies onto each alarm panel's _UnitOfMeasure.
        TextLinePrint(gr, font, "Low set " & Pnl._UnitOfMeasure, Pnl._LowThr, top)
        TextLinePrint(gr, font, "Low hysteresis" & Pnl._UnitOfMeasure, Pnl._LowHyst, top)
        TextLinePrint(gr, font, "High set" & Pnl._UnitOfMeasure, Pnl._HighThr, top)
        TextLinePrint(gr, font, "High hysteresis" & Pnl._UnitOfMeasure, Pnl._HighHyst, top)
        ' Delays are printed in seconds, in the form the panel holds them.
        TextLinePrint(gr, font, "On delay [s]", Pnl._DelayOn, top)
        TextLinePrint(gr, font, "Off delay [s]", Pnl._DelayOff, top)

        TextLinePrint(gr, font, "Faults: ", "", top)

        Select Case Pnl._AlarmFaultMask
            Case Pnl_Alarm.AlarmMask.Inactive
                TextLinePrint(gr, font, "Out of range", "Inactive", top)
            Case Pnl_Alarm.AlarmMask.Active
                TextLinePrint(gr, font, "Out of range", "Active", top)
        End Select
        ' Each AlarmFault member prints as its own text: Ignore, Lock status, Go on or Go off.
        Select Case Pnl._AlarmFault
            Case Pnl_Alarm.AlarmFault.Ignore
                TextLinePrint(gr, font, "In case of fault", "Ignore", top)
            Case Pnl_Alarm.AlarmFault.LockStatus
                TextLinePrint(gr, font, "In case of fault", "Lock status", top)
            Case Pnl_Alarm.AlarmFault.GoOn
                TextLinePrint(gr, font, "In case of fault", "Go on", top)
            Case Pnl_Alarm.AlarmFault.GoOff
                TextLinePrint(gr, font, "In case of fault", "Go off", top)
        End Select
        ' The acknowledgement setting prints GoOn as Active on and GoOff as Active off.
        Select Case Pnl._Alr_Ack
            Case Pnl_Alarm.AlarmAck.Ignore
                TextLinePrint(gr, font, "Alarm acknowledgement", "Ignore", top)
            Case Pnl_Alarm.AlarmAck.GoOn
                TextLinePrint(gr, font, "Alarm acknowledgement", "Active on", top)
            Case Pnl_Alarm.AlarmAck.GoOff
                TextLinePrint(gr, font, "Alarm acknowledgement", "Active off", top)
        End Select
        font.Dispose()

    End Sub

    ''' <summary>
    ''' Runs once per print job, before the first PrintPage, and creates the report fonts in sizes
    ''' from 2.032 mm down to 0.635 mm. Slot 0 serves the title, slot 1 the model and serial line,
    ''' slot 3 the date, notes and page number, and slot 4 the footer text. DocEndPrint disposes
    ''' them, so they are valid only during a job.
    ''' </summary>
    Private Sub DocBeginPrint(ByVal sender As Object, _
                              ByVal e As PrintEventArgs) _
    Handles Document.BeginPrint

        Dim doc As PrintDocument = sender

        PrintFonts(0) = New Font("Arial", 2.032, FontStyle.Bold, GraphicsUnit.Millimeter)
        PrintFonts(1) = New Font("Arial", 1.27, FontStyle.Bold, GraphicsUnit.Millimeter)
        PrintFonts(2) = New Font("Arial", 1.016, FontStyle.Regular, GraphicsUnit.Millimeter)
        PrintFonts(3) = New Font("Arial", 0.889, FontStyle.Regular, GraphicsUnit.Millimeter)
        PrintFonts(4) = New Font("Arial", 0.635, FontStyle.Regular, GraphicsUnit.Millimeter)


    End Sub

    ''' <summary>
    ''' Renders the single report page in millimetres. It draws the header band (logo, title, model,
    ''' serial blank and date), the optional notes and footer section, the page number, and then the
    ''' configuration table from y 47. HasMorePages is set False at the end, so every print or
    ''' preview produces one page.
    ''' </summary>
    Private Sub DocPagePrint(ByVal sender As Object,
                              ByVal e As PrintPageEventArgs) _
    Handles Document.PrintPage

        'Print graphic function'
        Dim line As Pen
        'Background+Foreground color
        Dim format As New StringFormat
        Dim StrDate As String
        Dim StrModel As String
        Dim Npages As Integer

        StrModel = ""
        Npages = 0

        ' After these assignments Npages is fixed at 1. The footer test and the page label below
        ' both rely on this value.
        StrModel = "Model: " & CommonDll.General.BarrierModel
        Npages = 1


        ' Builds the date from the year, the text GetMonthName returns for the current month, and
        ' a two-digit day. For example, day 5 becomes 05.
        StrDate = CStr(Now.Year) & " " & GetMonthName(Now.Month) _
        & " " & Microsoft.VisualBasic.Strings.Format(Now.Day, "00")


        '----- 3.1_Scale transform and brush initial-----'
        e.Graphics.ScaleTransform(1 / 0.254, 1 / 0.254)
        ' The ScaleTransform just above turns the default hundredths-of-an-inch page unit into
        ' millimetres, since 1 mm is 100 / 25.4 ≈ 3.937 units, which equals 1 / 0.254. All
        ' coordinates from here on are millimetres, and this 0.1 pen draws 0.1 mm lines.
        line = New Pen(Color.Black, 0.1)
        'Background+Foreground color

        format.Alignment = StringAlignment.Center

        ' The logo bitmap is drawn into a 68 × 16 mm box at (15, 15) and disposed by the Using
        ' block right after.
        Using logo As Bitmap = My.Resources.FENDALIO_RGB_01
            e.Graphics.DrawImage(logo, 15, 15, 68, 16)
        End Using
        ' Page frame with a 10 mm margin, 180 mm wide and 265 mm tall, so it ends at y 275, where
        ' the footer rules end.
        e.Graphics.DrawRectangle(line, 10, 10, 180, 265)
        ' These two rules split the header into the logo and title band (y 10 to 35) and the
        ' model, serial and date band (y 35 to 47). The configuration table starts on the 47 rule.
        e.Graphics.DrawLine(line, 10, 35, 190, 35)
        e.Graphics.DrawLine(line, 10, 47, 190, 47)

        e.Graphics.DrawString("Configuration Report", _
                             PrintFonts(0), Brushes.Black, _
                             90, 20)

        e.Graphics.DrawString(StrModel, _
                              PrintFonts(1), Brushes.Black, 20, 38)

        ' The serial number is printed as a dotted blank to be filled in by hand.
        e.Graphics.DrawString("Serial: ................", _
                              PrintFonts(1), Brushes.Black, 80, 38)

        e.Graphics.DrawString("Date: " & StrDate, _
                            PrintFonts(3), Brushes.Black, 150, 40)
        '-----Final page print + configuration page -----'



        If General.CfgReport = Npages - 1 Then
            ' This block is drawn only when CfgReport equals Npages - 1, which with Npages 1 means
            ' CfgReport 0. It rules signature boxes between y 257 and 275, split at x 100 into
            ' Configured by and Configured for, with the Notes label above them at y 245.
            e.Graphics.DrawLine(line, 10, 257, 190, 257)
            e.Graphics.DrawLine(line, 10, 265, 190, 265)
            e.Graphics.DrawLine(line, 10, 275, 190, 275)
            e.Graphics.DrawLine(line, 100, 257, 100, 275)

            e.Graphics.DrawString("Notes:", PrintFonts(3), Brushes.Black, 13, 245)
            e.Graphics.DrawString("Configured by:", PrintFonts(3), Brushes.Black, _
                                  13, 259)
            e.Graphics.DrawString("Configured for:", PrintFonts(3), Brushes.Black, _
                                  103, 259)
            ' The three footer lines are centred inside a 90 × 15 mm rectangle by the
            ' centre-aligned format set earlier.
            e.Graphics.DrawString("Example Instruments" & vbCrLf & _
                                  "Example Street 1 | 00000 Exampletown" & vbCrLf & _
                                  "phone +00 000 0000000 - fax +00 000 0000001 - web: www.example-instruments.example", _
                                  PrintFonts(4), Brushes.Black, _
                                  New RectangleF(102.5, 265, 90, 15), format)
        End If

        'Print page number'
        e.Graphics.DrawString("Page " & CfgReport + 1 & " of " & Npages, _
            PrintFonts(3), Brushes.Black, 90, 278)




        ' The table is drawn last and starts on the header's lower rule at y 47. With CfgReport 0,
        ' the page label above reads Page 1 of 1. PrintInputsConfig replaces the PrintFonts(3)
        ' argument with its own fonts and does not dispose it.
        PrintInputsConfig(e.Graphics, PrintFonts(3), 47)

        ' Setting this to False ends the job after this page, so BeginPrint and EndPrint bracket
        ' exactly one PrintPage call.
        e.HasMorePages = False
        format.Dispose()
        line.Dispose()

    End Sub

    ''' <summary>
    ''' Runs once after the last page. It disposes the fonts created by DocBeginPrint, so the next
    ''' job starts with fresh ones.
    ''' </summary>
    Private Sub DocEndPrint(ByVal sender As Object, _
                            ByVal e As PrintEventArgs) _
    Handles Document.EndPrint

        Page.Clear()
        PrintFonts(0).Dispose()
        PrintFonts(1).Dispose()
        PrintFonts(2).Dispose()
        PrintFonts(3).Dispose()
        PrintFonts(4).Dispose()

    End Sub

    ''' <summary>
    ''' Shows the printer dialog and, on OK, prints one report with the chosen settings. The new
    ''' PrintDocument is assigned to the WithEvents field, so the Handles clauses attach the three
    ''' print handlers before Print runs.
    ''' </summary>
    Public Sub DocPrint()

        Dim dlg As New PrintDialog


        ' Page ranges may be chosen, but current page, selection and print-to-file are turned off.
        dlg.AllowSomePages = True
        dlg.AllowCurrentPage = False
        dlg.AllowPrintToFile = False
        dlg.AllowSelection = False
        dlg.ShowNetwork = True

        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Document = New PrintDocument()
            Document.PrinterSettings = dlg.PrinterSettings
            ' A ToPage of 0 means no upper page was entered, so it is raised to Integer.MaxValue
            ' (2147483647) to keep the range open-ended.
            If Document.PrinterSettings.ToPage = 0 Then Document.PrinterSettings.ToPage = 2147483647
            Document.Print()
            ' The document is disposed after Print returns. The field still refers to it until the
            ' next print or preview assigns a new one.
            Document.Dispose()
        End If

        dlg.Dispose()


    End Sub

    ''' <summary>
    ''' Shows a modal preview of the same one-page report. The preview dialog raises the print
    ''' events itself, so no Print call is needed. The dialog is 20 pixels narrower and shorter than
    ''' parent and lines up with its left edge.
    ''' </summary>
    Public Sub DocPreview(ByVal parent As Form)


        Dim PrintPreviewDlg As New PrintPreviewDialog

        Document = New PrintDocument()
        PrintPreviewDlg.Document = Document

        PrintPreviewDlg.Width = parent.Width - 20
        PrintPreviewDlg.Height = parent.Height - 20
        PrintPreviewDlg.FormBorderStyle = FormBorderStyle.FixedDialog
        PrintPreviewDlg.Left = parent.Left
        PrintPreviewDlg.ShowDialog()

        PrintPreviewDlg.Dispose()
        Document.Dispose()


    End Sub
#End Region


#Region "Module_configuration_and_verification"

    'Routine for config read and store Configuration Variable form the module'
    Public Function ConfigReadFromSerial()

        'Read module info '
        If Not ModbusInfo.ReadSerial() Then Return False
        'Read module configuration variable'
        If Not ReadFromSerial() Then Return False

        ' This point is reached only when the module info read and the full configuration read
        ' both succeeded, in that order; either failure returns False before anything else runs.
        ' With no As clause, the function returns the Boolean boxed in an Object.
        Return True
    End Function

    'Routine for config write and store Configuration Variable on the module'
    Public Function ConfigWriteToSerial()

        'Store configuration '
        If Not WriteToSerial() Then Return False

        Return True
    End Function

    'Routine for Modbus module info configuration writing on the module'
    Public Function ModBusWriteToSerial()

        ' Writes only the Modbus module info, separately from the configuration variables that
        ' ConfigWriteToSerial sends.
        If Not ModbusInfo.WriteSerial() Then Return False
        Return True
    End Function

    'Routine for calibration parameter read from the module'
    Public Function CalibReadFromSerial()


        ' Fills D5254S.CalibInfo only; Read_Calibration_parameters then copies those values to the
        ' calibration panel.
        If Not ReadFromSerialCalibration() Then Return False

        Return True
    End Function

    'Routine for calibration parameter write on the module'
    Public Function CalibWriteToSerial()

        ' Sends whatever D5254S.CalibInfo currently holds, which Write_Calibration_parameters
        ' fills from the panel first.
        If Not WriteToSerialCalibration() Then Return False

        Return True
    End Function

    'Routine for debug variable write on the module'
    Public Function DebugWriteToSerial()

        ' Sends the values staged in D5254S.DebugInfo and reports only success or failure, as an
        ' Object-typed Boolean.
        If Not WriteToSerialDebug() Then Return False

        Return True
    End Function

    'Routine for debug variable read form the module'
    Public Function DebugReadFromSerial()

        If Not ReadFromSerialDebug() Then Return False

        Return True

    End Function

    'Stores the module on file
    Public Function WriteToFile(ByVal bw As BinaryWriter) As Boolean

        ' Panel validation runs before anything is written, so invalid panel input leaves the
        ' stream unwritten.
        If Not Check() Then Return False

        ' The variables are written back to back in this fixed order, with no header or count.
        ' ReadFromFile reads them in the same sequence, so reordering one list without the other
        ' changes which value lands in which variable on load.
        Try
            'Write Configuration variable'
            D5254S.ConfigInfo.CONFIGURATOR.WriteToFile(bw)
            D5254S.ConfigInfo.IN_DOWN.WriteToFile(bw)
            D5254S.ConfigInfo.IN_UP.WriteToFile(bw)
            D5254S.ConfigInfo.INPUT_TYPE.WriteToFile(bw)
            D5254S.ConfigInfo.INPUT_CONV.WriteToFile(bw)
            D5254S.ConfigInfo.IN_FLT_SWITCH.WriteToFile(bw)
            D5254S.ConfigInfo.IN_RANGE_LOW.WriteToFile(bw)
            D5254S.ConfigInfo.IN_RANGE_HIGH.WriteToFile(bw)
            D5254S.ConfigInfo.OUT_DOWN.WriteToFile(bw)
            D5254S.ConfigInfo.OUT_UP.WriteToFile(bw)
            D5254S.ConfigInfo.OUT_UNDER.WriteToFile(bw)
            D5254S.ConfigInfo.OUT_OVER.WriteToFile(bw)
            D5254S.ConfigInfo.OUT_FLT.WriteToFile(bw)
            D5254S.ConfigInfo.OUT_FLT_MSK.WriteToFile(bw)
            D5254S.ConfigInfo.OUT_SOURCE.WriteToFile(bw)
            D5254S.ConfigInfo.ALR1_CFG.WriteToFile(bw)
            D5254S.ConfigInfo.ALR1_ACK_CFG.WriteToFile(bw)
            D5254S.ConfigInfo.ALR1_LOCK.WriteToFile(bw)
            D5254S.ConfigInfo.ALR1_FLT_CFG.WriteToFile(bw)
            D5254S.ConfigInfo.ALR1_FLT_MSK.WriteToFile(bw)
            D5254S.ConfigInfo.ALR1_CONTACT.WriteToFile(bw)
            D5254S.ConfigInfo.ALR1_DELAY_ON.WriteToFile(bw)
            D5254S.ConfigInfo.ALR1_DELAY_OFF.WriteToFile(bw)
            D5254S.ConfigInfo.ALR1_THR_LOW.WriteToFile(bw)
            D5254S.ConfigInfo.ALR1_THR_LOW_HYST.WriteToFile(bw)
            D5254S.ConfigInfo.ALR1_THR_HIGH.WriteToFile(bw)
            D5254S.ConfigInfo.ALR1_THR_HIGH_HYST.WriteToFile(bw)
            D5254S.ConfigInfo.ALR2_CFG.WriteToFile(bw)
            D5254S.ConfigInfo.ALR2_ACK_CFG.WriteToFile(bw)
            D5254S.ConfigInfo.ALR2_LOCK.WriteToFile(bw)
            D5254S.ConfigInfo.ALR2_FLT_CFG.WriteToFile(bw)
            D5254S.ConfigInfo.ALR2_FLT_MSK.WriteToFile(bw)
            D5254S.ConfigInfo.ALR2_CONTACT.WriteToFile(bw)
            D5254S.ConfigInfo.ALR2_DELAY_ON.WriteToFile(bw)
            D5254S.ConfigInfo.ALR2_DELAY_OFF.WriteToFile(bw)
            D5254S.ConfigInfo.ALR2_THR_LOW.WriteToFile(bw)
            D5254S.ConfigInfo.ALR2_THR_LOW_HYST.WriteToFile(bw)
            D5254S.ConfigInfo.ALR2_THR_HIGH.WriteToFile(bw)
            D5254S.ConfigInfo.ALR2_THR_HIGH_HYST.WriteToFile(bw)
            D5254S.ConfigInfo.TAG.WriteToFile(bw)



        Catch ex As Exception

            ' Any exception from a variable write ends the save with a generic message. Variables
            ' already written stay in the stream.
            MsgBox("Error. Please check all inserted value and retry")
            Return False

        End Try

        MsgBox("File created successful", MsgBoxStyle.Information, "Example Instruments " & CommonDll.General.BarrierModel)

        ' The writer is closed here only after a successful save; on the failure path control
        ' returns before this line.
        bw.Close()
        Return True
    End Function

    'Stores all Configuration variables in module's RAM
    Public Function WriteToSerial() As Boolean

        ' Each variable is sent in turn, and the first failure returns False at once. The module
        ' can then hold new values for the variables already sent and old values for the rest.
        If Not D5254S.ConfigInfo.CONFIGURATOR.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.IN_DOWN.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.IN_UP.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.INPUT_TYPE.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.INPUT_CONV.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.IN_FLT_SWITCH.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.IN_RANGE_LOW.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.IN_RANGE_HIGH.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.OUT_DOWN.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.OUT_UP.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.OUT_UNDER.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.OUT_OVER.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.OUT_FLT.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.OUT_FLT_MSK.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.OUT_SOURCE.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_CFG.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_ACK_CFG.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_LOCK.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_FLT_CFG.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_FLT_MSK.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_CONTACT.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_DELAY_ON.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_DELAY_OFF.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_THR_LOW.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_THR_LOW_HYST.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_THR_HIGH.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_THR_HIGH_HYST.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_CFG.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_ACK_CFG.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_LOCK.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_FLT_CFG.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_FLT_MSK.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_CONTACT.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_DELAY_ON.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_DELAY_OFF.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_THR_LOW.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_THR_LOW_HYST.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_THR_HIGH.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_THR_HIGH_HYST.WriteToSerial() Then Return False
        If Not D5254S.ConfigInfo.TAG.WriteToSerial() Then Return False


        Return True

    End Function

    ' Get module configuration from file '
    Public Function ReadFromFile(ByVal br As BinaryReader) As Boolean

        ' Reads the variables in the order WriteToFile wrote them. A short or malformed file
        ' raises an exception that becomes False, and the variables read before it keep the values
        ' taken from the file.
        Try

            D5254S.ConfigInfo.CONFIGURATOR.ReadFromFile(br)
            D5254S.ConfigInfo.IN_DOWN.ReadFromFile(br)
            D5254S.ConfigInfo.IN_UP.ReadFromFile(br)
            D5254S.ConfigInfo.INPUT_TYPE.ReadFromFile(br)
            D5254S.ConfigInfo.INPUT_CONV.ReadFromFile(br)
            D5254S.ConfigInfo.IN_FLT_SWITCH.ReadFromFile(br)
            D5254S.ConfigInfo.IN_RANGE_LOW.ReadFromFile(br)
            D5254S.ConfigInfo.IN_RANGE_HIGH.ReadFromFile(br)
            D5254S.ConfigInfo.OUT_DOWN.ReadFromFile(br)
            D5254S.ConfigInfo.OUT_UP.ReadFromFile(br)
            D5254S.ConfigInfo.OUT_UNDER.ReadFromFile(br)
            D5254S.ConfigInfo.OUT_OVER.ReadFromFile(br)
            D5254S.ConfigInfo.OUT_FLT.ReadFromFile(br)
            D5254S.ConfigInfo.OUT_FLT_MSK.ReadFromFile(br)
            D5254S.ConfigInfo.OUT_SOURCE.ReadFromFile(br)
            D5254S.ConfigInfo.ALR1_CFG.ReadFromFile(br)
            D5254S.ConfigInfo.ALR1_ACK_CFG.ReadFromFile(br)
            D5254S.ConfigInfo.ALR1_LOCK.ReadFromFile(br)
            D5254S.ConfigInfo.ALR1_FLT_CFG.ReadFromFile(br)
            D5254S.ConfigInfo.ALR1_FLT_MSK.ReadFromFile(br)
            D5254S.ConfigInfo.ALR1_CONTACT.ReadFromFile(br)
            D5254S.ConfigInfo.ALR1_DELAY_ON.ReadFromFile(br)
            D5254S.ConfigInfo.ALR1_DELAY_OFF.ReadFromFile(br)
            D5254S.ConfigInfo.ALR1_THR_LOW.ReadFromFile(br)
            D5254S.ConfigInfo.ALR1_THR_LOW_HYST.ReadFromFile(br)
            D5254S.ConfigInfo.ALR1_THR_HIGH.ReadFromFile(br)
            D5254S.ConfigInfo.ALR1_THR_HIGH_HYST.ReadFromFile(br)
            D5254S.ConfigInfo.ALR2_CFG.ReadFromFile(br)
            D5254S.ConfigInfo.ALR2_ACK_CFG.ReadFromFile(br)
            D5254S.ConfigInfo.ALR2_LOCK.ReadFromFile(br)
            D5254S.ConfigInfo.ALR2_FLT_CFG.ReadFromFile(br)
            D5254S.ConfigInfo.ALR2_FLT_MSK.ReadFromFile(br)
            D5254S.ConfigInfo.ALR2_CONTACT.ReadFromFile(br)
            D5254S.ConfigInfo.ALR2_DELAY_ON.ReadFromFile(br)
            D5254S.ConfigInfo.ALR2_DELAY_OFF.ReadFromFile(br)
            D5254S.ConfigInfo.ALR2_THR_LOW.ReadFromFile(br)
            D5254S.ConfigInfo.ALR2_THR_LOW_HYST.ReadFromFile(br)
            D5254S.ConfigInfo.ALR2_THR_HIGH.ReadFromFile(br)
            D5254S.ConfigInfo.ALR2_THR_HIGH_HYST.ReadFromFile(br)
            D5254S.ConfigInfo.TAG.ReadFromFile(br)



        Catch ex As Exception

            Return False

        End Try

        Return True
    End Function

    Public Function ReadFromSerial() As Boolean

        ' Fills D5254S.ConfigInfo from the module one variable at a time and stops at the first
        ' failed read. VarsToScreen then copies the table into the panels.
        If Not D5254S.ConfigInfo.CONFIGURATOR.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.IN_DOWN.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.IN_UP.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.INPUT_TYPE.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.INPUT_CONV.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.IN_FLT_SWITCH.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.IN_RANGE_LOW.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.IN_RANGE_HIGH.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.OUT_DOWN.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.OUT_UP.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.OUT_UNDER.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.OUT_OVER.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.OUT_FLT.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.OUT_FLT_MSK.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.OUT_SOURCE.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_CFG.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_ACK_CFG.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_LOCK.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_FLT_CFG.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_FLT_MSK.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_CONTACT.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_DELAY_ON.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_DELAY_OFF.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_THR_LOW.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_THR_LOW_HYST.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_THR_HIGH.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR1_THR_HIGH_HYST.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_CFG.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_CFG.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_LOCK.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_FLT_CFG.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_ACK_CFG.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_FLT_MSK.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_CONTACT.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_DELAY_ON.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_DELAY_OFF.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_THR_LOW.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_THR_LOW_HYST.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_THR_HIGH.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.ALR2_THR_HIGH_HYST.ReadFromSerial() Then Return False
        If Not D5254S.ConfigInfo.TAG.ReadFromSerial() Then Return False

        Return True

    End Function

    'Utility routine that read debug variable info from module'
    Public Function ReadFromSerialDebug() As Boolean

        ' Reads the debug variables in the same order WriteToSerialDebug writes them, stopping at
        ' the first failure.
        If Not D5254S.DebugInfo.DBG_SWITCH.ReadFromSerial() Then Return False
        If Not D5254S.DebugInfo.MOD_ERROR_COUNT.ReadFromSerial Then Return False
        If Not D5254S.DebugInfo.HEAD_ERROR_COUNT.ReadFromSerial Then Return False
        If Not D5254S.DebugInfo.IN_FORCE_SWITCH.ReadFromSerial Then Return False
        If Not D5254S.DebugInfo.IN_FORCED_VALUE.ReadFromSerial Then Return False
        If Not D5254S.DebugInfo.OUT_FORCE_SWITCH.ReadFromSerial Then Return False
        If Not D5254S.DebugInfo.OUT_FORCED_VALUE.ReadFromSerial Then Return False
        If Not D5254S.DebugInfo.OUT_VIRTUAL_VALUE.ReadFromSerial Then Return False
        If Not D5254S.DebugInfo.ALR1_FORCE_SWITCH.ReadFromSerial Then Return False
        If Not D5254S.DebugInfo.ALR1_FORCED_STATE.ReadFromSerial Then Return False
        If Not D5254S.DebugInfo.ALR1_VIRTUAL_STATE.ReadFromSerial Then Return False
        If Not D5254S.DebugInfo.ALR2_FORCE_SWITCH.ReadFromSerial Then Return False
        If Not D5254S.DebugInfo.ALR2_FORCED_STATE.ReadFromSerial Then Return False
        If Not D5254S.DebugInfo.ALR2_VIRTUAL_STATE.ReadFromSerial Then Return False

        Return True

    End Function

    'Utility routine that write debug variable on module'
    Public Function WriteToSerialDebug() As Boolean

        '---Debug variable'
        If Not D5254S.DebugInfo.DBG_SWITCH.WriteToSerial() Then Return False
        If Not D5254S.DebugInfo.MOD_ERROR_COUNT.WriteToSerial Then Return False
        If Not D5254S.DebugInfo.HEAD_ERROR_COUNT.WriteToSerial Then Return False
        If Not D5254S.DebugInfo.IN_FORCE_SWITCH.WriteToSerial Then Return False
        If Not D5254S.DebugInfo.IN_FORCED_VALUE.WriteToSerial Then Return False
        If Not D5254S.DebugInfo.OUT_FORCE_SWITCH.WriteToSerial Then Return False
        If Not D5254S.DebugInfo.OUT_FORCED_VALUE.WriteToSerial Then Return False
        If Not D5254S.DebugInfo.OUT_VIRTUAL_VALUE.WriteToSerial Then Return False
        If Not D5254S.DebugInfo.ALR1_FORCE_SWITCH.WriteToSerial Then Return False
        If Not D5254S.DebugInfo.ALR1_FORCED_STATE.WriteToSerial Then Return False
        If Not D5254S.DebugInfo.ALR1_VIRTUAL_STATE.WriteToSerial Then Return False
        If Not D5254S.DebugInfo.ALR2_FORCE_SWITCH.WriteToSerial Then Return False
        If Not D5254S.DebugInfo.ALR2_FORCED_STATE.WriteToSerial Then Return False
        If Not D5254S.DebugInfo.ALR2_VIRTUAL_STATE.WriteToSerial Then Return False


        Return True

    End Function

    'Utility routine that read calibration variable info from module'
    Public Function ReadFromSerialCalibration() As Boolean


        If Not D5254S.CalibInfo.IN_I_FIRST_MEAS.ReadFromSerial Then Return False
        If Not D5254S.CalibInfo.IN_I_FIRST_EXP.ReadFromSerial Then Return False
        If Not D5254S.CalibInfo.IN_I_SECOND_MEAS.ReadFromSerial Then Return False
        If Not D5254S.CalibInfo.IN_I_SECOND_EXP.ReadFromSerial Then Return False
        If Not D5254S.CalibInfo.IN_VH_FIRST_MEAS.ReadFromSerial Then Return False
        If Not D5254S.CalibInfo.IN_VH_FIRST_EXP.ReadFromSerial Then Return False
        If Not D5254S.CalibInfo.IN_VH_SECOND_MEAS.ReadFromSerial Then Return False
        If Not D5254S.CalibInfo.IN_VH_SECOND_EXP.ReadFromSerial Then Return False
        If Not D5254S.CalibInfo.OUT_I_FIRST_MEAS.ReadFromSerial Then Return False
        If Not D5254S.CalibInfo.OUT_I_FIRST_EXP.ReadFromSerial Then Return False
        If Not D5254S.CalibInfo.OUT_I_SECOND_MEAS.ReadFromSerial Then Return False
        If Not D5254S.CalibInfo.OUT_I_SECOND_EXP.ReadFromSerial Then Return False

        Return True

    End Function

    'Utility routine that write calibration variable on module'
    Public Function WriteToSerialCalibration() As Boolean

        ' Writes the same twelve values, in the same order as ReadFromSerialCalibration, and stops
        ' at the first failed write.
        If Not D5254S.CalibInfo.IN_I_FIRST_MEAS.WriteToSerial Then Return False
        If Not D5254S.CalibInfo.IN_I_FIRST_EXP.WriteToSerial Then Return False
        If Not D5254S.CalibInfo.IN_I_SECOND_MEAS.WriteToSerial Then Return False
        If Not D5254S.CalibInfo.IN_I_SECOND_EXP.WriteToSerial Then Return False
        If Not D5254S.CalibInfo.IN_VH_FIRST_MEAS.WriteToSerial Then Return False
        If Not D5254S.CalibInfo.IN_VH_FIRST_EXP.WriteToSerial Then Return False
        If Not D5254S.CalibInfo.IN_VH_SECOND_MEAS.WriteToSerial Then Return False
        If Not D5254S.CalibInfo.IN_VH_SECOND_EXP.WriteToSerial Then Return False
        If Not D5254S.CalibInfo.OUT_I_FIRST_MEAS.WriteToSerial Then Return False
        If Not D5254S.CalibInfo.OUT_I_FIRST_EXP.WriteToSerial Then Return False
        If Not D5254S.CalibInfo.OUT_I_SECOND_MEAS.WriteToSerial Then Return False
        If Not D5254S.CalibInfo.OUT_I_SECOND_EXP.WriteToSerial Then Return False

        Return True

    End Function

    'Performs READ configuration from module and loads results on GUI'
    Public Function ReadFromModule() As Boolean

        ' Star is cleared before the panels are filled. While it is False, OnAnyChange does
        ' nothing, so the updates made by VarsToScreen do not set AnyChange. The file name is
        ' cleared so the title no longer names a file.
        General.Star = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()

        'Read module on hardware
        If Not ConfigReadFromSerial() Then
            ASCII.MsgError("Communication Error")
            Return False
        End If

        ' The panels are filled only after the whole read succeeded. On failure they keep their
        ' previous values, while D5254S.ConfigInfo may already hold part of the new data.
        VarsToScreen()
        General.ReadModule = True

        Return True

    End Function

    'Performs WRITE Configuration on module'
    Public Function WriteToModule() As Boolean

        ' Validation happens before any state changes, so a failed check leaves the title, the
        ' file name and the module untouched.
        If Not Check() Then Return False

        'Write module on hardware
        General.Star = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()
        ' Copies the panels into D5254S.ConfigInfo before sending. In debug mode this step also
        ' sends calibration values to the module through Write_Calibration_parameters.
        VarsFromScreen()

        If Not ConfigWriteToSerial() Then
            ASCII.MsgError("Communication Error")
            Return False
        End If


        Return True

    End Function

    'Performs Eprom store operation and sends module into maintenance mode'
    Public Function ModuleEepromStore() As Boolean

        ' EpromStore stays True for the whole command sequence and is reset on each failure exit
        ' and on success, so code reading it can tell that a store is in progress.
        General.EpromStore = True

        'Set maintenance mode'
        If Not ASCII.SerialWriteInt16(&H1D0, CShort(2)) Then General.EpromStore = False : Return False
        ' Every command code goes to the same register at &H1D0, each followed by a pause. The
        ' sequence is 2, then 3 when TestPhase, then 4 when TestPhase or DebugMode, then 8, and
        ' finally 1 with a 1000 ms wait. For DebugMode alone that is 2, 4, 8, 1 with 1600 ms of
        ' pauses, during which the calling thread is blocked.
        Threading.Thread.Sleep(200)
        If General.TestPhase Then
            'Enable write unit in EEPROM'
            If Not ASCII.SerialWriteInt16(&H1D0, CShort(3)) Then General.EpromStore = False : Return False
            Threading.Thread.Sleep(200)
        End If
        If General.TestPhase Or General.DebugMode Then
            'Enable write debug parameter in EEPROM'
            If Not ASCII.SerialWriteInt16(&H1D0, CShort(4)) Then General.EpromStore = False : Return False
            Threading.Thread.Sleep(200)
        End If
        'Store configuration '
        If Not ASCII.SerialWriteInt16(&H1D0, CShort(8)) Then General.EpromStore = False : Return False
        Threading.Thread.Sleep(200)
        'Runs eprom store'
        If Not ASCII.SerialWriteInt16(&H1D0, CShort(1)) Then General.EpromStore = False : Return False
        Threading.Thread.Sleep(1000)

        General.EpromStore = False

        Return True

    End Function

    'Performs READ configuration from FILE and loads results on GUI'
    Public Sub ReadFromFile()

        ' Assumes D5254S.ConfigInfo was already filled by ReadFromFile(br); this overload only
        ' shows the values. Star is set True after VarsToScreen, so change tracking resumes only
        ' once the panels hold the file data.
        VarsToScreen()
        MainForm.UpdateTitle()
        General.Star = True

    End Sub

#End Region

#Region "Dll_loading"
    ' ### DLL class initialization '
    Public Sub _Load()


        ' Variable defaults are set here before the panels initialise, the reverse of the order
        ' used by Module_initialization.
        D5254S.Init.VarsInitialization()
        ' Initialize GUI '
        Pnl_Output.Initialization()
        Pnl_Input.Initialization()
        Pnl_AlarmA.Initialization()
        Pnl_AlarmB.Initialization()


        ' Initialize general variables'
        ModuleFileName = ""
        ReadModule = True
        Star = True

    End Sub

    Public Function SaveCsvFile(ByVal FName As String)

        ' Delegates to the logger panel and hands back its result as an Object-typed Boolean.
        If Not Pnl_Logger.SaveCsvFile(FName) Then Return False

        Return True
    End Function

#End Region

#Region "Event_check_function"

    ''' <summary>
    ''' Validates the input, output, alarm A and alarm B panels in that order and stops at the first
    ''' one that fails.
    ''' </summary>
    Private Function Check() As Boolean

        If Not Pnl_Input.Check() Then Return False
        If Not Pnl_Output.Check() Then Return False
        If Not Pnl_AlarmA.Check() Then Return False
        If Not Pnl_AlarmB.Check() Then Return False

        Return True

    End Function

#End Region

    Private Sub Pnl_D5254S_Rev4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is a shared setting, so it turns off cross-thread access checks for every control
        ' in the process, not only this panel.
        Control.CheckForIllegalCrossThreadCalls = False


        Module_initialization()
        Parent_initialization()                 'Parent link Setup Between Pannel
        CustomEvents()                          'Custom event setup
        UpdatingFields()
        ' Tab_Debug must be hidden before Tab_Calibration. HideTab appends to ArrTabs, and TabEnum
        ' expects Debug at index 0 and Calibration at index 1 when UnHideTab is called.
        HideTab(Tab_Debug)                      'Hide Debug Tab
        HideTab(Tab_Calibration)                'Hide Calibration Tab

        AddStru()
        Pnl_Logger.delme()
        Pnl_Output.delme()
        Pnl_Calibration.delme()

    End Sub

    ''' <summary>
    ''' Gives each child panel a reference back to this panel and sets the id text of the two alarm
    ''' panels. The printed report uses its own Alarm A and Alarm B headings instead.
    ''' </summary>
    Private Sub Parent_initialization()

        Pnl_Monitor._Parent = Me            'Initialize Pannel parent for Monitor module
        Pnl_Logger._Parent = Me             'Initialize Pannel parent for Logger module
        Pnl_Input._Parent = Me              'Initialize Pannel parent for Input module
        Pnl_Output._Parent = Me             'Initialize Pannel parent for Output module
        Pnl_Calibration._Parent = Me        'Initialize Pannel parent for Calibration module
        Pnl_Debug._Parent = Me              'Initialize Pannel parent for Debug module
        Pnl_AlarmA._Parent = Me             'Initialize Pannel parent for first Alarm module
        Pnl_AlarmB._Parent = Me             'Initialize Pannel parent for second Alarm module
        Pnl_Chart._Parent = Me              'Initialize Pannel parent for chart management
        Pnl_AlarmA._AlarmId = "Alarm 1"     'Initialize alarm Id for first alarm module
        Pnl_AlarmB._AlarmId = "Alarm 2"     'Initialize alarm Id for second alarm module
        Pnl_Maintenance._Parent = Me        'Initialize Pannel parent for Maintenance
    End Sub

    ''' <summary>
    ''' Stores the hosting form. Every later late-bound MainForm call relies on this form exposing
    ''' the members used in this class.
    ''' </summary>
    Public Sub New(ByVal frm As Form)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MainForm = frm

    End Sub

    'Disable Manual Operation according to current user authority
    Public Sub UserRole(ByVal role As CommonDll.General.SessionRoleEnum)

        ' Manufacturer disables the four configuration panels and Technician enables them. Any
        ' other role keeps the default False, so the panels end up disabled.
        Dim flag As Boolean = False

        Select Case role

            Case CommonDll.General.SessionRoleEnum.Manufacturer

                flag = False
            Case CommonDll.General.SessionRoleEnum.Technician

                flag = True

        End Select

        Pnl_Input.Enabled = flag
        Pnl_Output.Enabled = flag
        Pnl_AlarmA.Enabled = flag
        Pnl_AlarmB.Enabled = flag
        Me.Refresh()


    End Sub

    Private Sub CustomEvents()
        ' Activate all Custom Event used in this module'
        ' Input section Custom events'
        AddHandler Me.Pnl_Input.OnAnyChange, AddressOf Pnl_Input.Pnl_OnAnyChange
        RemoveHandler Pnl_Input.OnAnyChange, AddressOf Pnl_Input.Pnl_OnAnyChange
        ' Output section Custom Events'
        AddHandler Me.Pnl_Output.OnAnyChange, AddressOf Pnl_Output.Pnl_OnAnyChange
        RemoveHandler Pnl_Output.OnAnyChange, AddressOf Pnl_Output.Pnl_OnAnyChange
        ' First Alarm section Custom Events'
        AddHandler Pnl_AlarmA.OnAnyChange, AddressOf Pnl_AlarmA.Pnl_OnAnyChange
        RemoveHandler Pnl_AlarmA.OnAnyChange, AddressOf Pnl_AlarmA.Pnl_OnAnyChange
        ' Second Alarm section Custom Events'
        AddHandler Pnl_AlarmB.OnAnyChange, AddressOf Pnl_AlarmB.Pnl_OnAnyChange
        RemoveHandler Pnl_AlarmB.OnAnyChange, AddressOf Pnl_AlarmB.Pnl_OnAnyChange
        'Input type Custom Event'
        AddHandler Pnl_Input.Input_Type, AddressOf Pnl_Input.Pnl_InTypeChange
        RemoveHandler Pnl_Input.Input_Type, AddressOf Pnl_Input.Pnl_InTypeChange
        ' Chart management Custom event'
        AddHandler Pnl_Chart.MonitoringChange, AddressOf Pnl_Chart.Pnl_OnAnyChange
        RemoveHandler Pnl_Chart.MonitoringChange, AddressOf Pnl_Chart.Pnl_OnAnyChange

    End Sub

    ''' <summary>
    ''' Initialises the four panels first and the variable defaults last, the opposite order to
    ''' _Load.
    ''' </summary>
    Public Sub Module_initialization()
        ' Initialize GUI '
        Pnl_Input.Initialization()
        Pnl_Output.Initialization()
        Pnl_AlarmA.Initialization()
        Pnl_AlarmB.Initialization()
        D5254S.Init.VarsInitialization()

    End Sub


    'Hide_Tab method'
    Dim Tab As TabPage
    ''' <summary>
    ''' Holds hidden pages in the order HideTab removed them. UnHideTab addresses this list by
    ''' index, so existing entries must keep their positions.
    ''' </summary>
    Dim ArrTabs As New ArrayList
    ''' <summary>
    ''' Appends the page to ArrTabs before removing it from Main_Tab, so the page object survives
    ''' and can be re-added later. Hiding the same page twice adds a second entry.
    ''' </summary>
    Private Sub HideTab(ByVal tabPage As TabPage)
        ' Tab keeps only the page hidden most recently.
        Tab = tabPage
        ArrTabs.Add(Tab)
        Main_Tab.TabPages.Remove(tabPage)
    End Sub

    ''' <summary>
    ''' Re-adds the page stored at that ArrTabs index at the end of Main_Tab. With the Load order, 0
    ''' gives Tab_Debug and 1 gives Tab_Calibration. The list entry is kept, so the same index can
    ''' be shown again after another hide.
    ''' </summary>
    Private Sub UnHideTab(ByVal ShowTab As Integer)
        'UnHide_Tab method'
        Main_Tab.TabPages.Add(ArrTabs(ShowTab))
    End Sub

    ''' <summary>
    ''' The last output value and formatted input value from a tick. MonitoredValueChange uses them
    ''' to seed the chart series when the monitored signal changes.
    ''' </summary>
    Dim OutputValue As Integer
    Dim InputValue As String
    ''' <summary>
    ''' Runs on every timer tick after the tick handler's own input read succeeded. FormattingValues
    ''' comes first, so the decimal counts match the current input type before IN_DATA is formatted.
    ''' It then reads the input block, both alarm virtual states and the virtual output, and passes
    ''' the values on to the chart, monitor, maintenance, debug and logger panels.
    ''' </summary>
    Friend Sub On_Tick_Events()
        'Routine evaluate parameters to display on Monitor Tab'

        'Fields formatting'
        FormattingValues()

        'Read current input value'
        'Read current value and format it according to Input type'
        D5254S.InputInfo.ReadFromSerial()
        'Read input defined value'
        D5254S.DebugInfo.ALR1_VIRTUAL_STATE.ReadFromSerial()
        D5254S.DebugInfo.ALR2_VIRTUAL_STATE.ReadFromSerial()
        D5254S.DebugInfo.OUT_VIRTUAL_VALUE.ReadFromSerial()

        ' The virtual output is formatted with (1, 0), the same arguments VarsToScreen uses for
        ' the µA output values. It is converted to Integer when stored in OutputValue below.
        Pnl_Monitor._VirtualOut = D5254S.DebugInfo.OUT_VIRTUAL_VALUE.ToStringFormat(1, 0)
        ' CalibInputValue keeps the raw IN_DATA value for DebugParameters, while InputValue holds
        ' the text formatted with the current decimal counts.
        CalibInputValue = D5254S.InputInfo.IN_DATA.value
        InputValue = D5254S.InputInfo.IN_DATA.ToStringFormat(Ndec2Remove, Ndec2Display)
        OutputValue = Pnl_Monitor._VirtualOut

        ' Only the signal currently selected on the chart receives a sample. The two tests compare
        ' against different members, so at most one of them runs per tick.
        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Input Then

            'Realtime managemnt of the values acquired in the array'
            Pnl_Chart.Acquiring_data(InputValue)

        End If

        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Output Then

            'Realtime managemnt of the values acquired in the array'
            Pnl_Chart.Acquiring_data(OutputValue)

        End If

        'Update MONITOR panel values '
        Pnl_Monitor._MeasuredValue = InputValue
        'Fault status
        Pnl_Monitor._Flt_status = D5254S.InputInfo.IN_FAULT.value
        'Alarm A status and contact
        Pnl_Monitor._Alr_A_Status = D5254S.DebugInfo.ALR1_VIRTUAL_STATE.value
        'Alarm B status and contact
        Pnl_Monitor._Alr_B_Status = D5254S.DebugInfo.ALR2_VIRTUAL_STATE.value
        'Upadting Maintenance mode parameter'
        'Input measured data'
        Pnl_Maintenance.LB_IN_MEAS_DATA.Text = Pnl_Monitor.LB_IN_MEAS_DATA.Text
        'Output value'
        Pnl_Maintenance.TXT_VIRTUAL_OUTPUT.Text = CStr(Pnl_Monitor._VirtualOut)
        'Input value'
        Pnl_Maintenance.TXT_IN_MEAS_DATA.Text = InputValue
        'Alarm A status'
        Pnl_Maintenance.CC_ALR_A._BoxColorIndex = D5254S.DebugInfo.ALR1_VIRTUAL_STATE.value
        'Alarm B status'
        Pnl_Maintenance.CC_ALR_B._BoxColorIndex = D5254S.DebugInfo.ALR2_VIRTUAL_STATE.value

        'Debug Parameter'
        If DebugMode Then DebugParameters()


        'CICLIC READ AND REGISTRATION OF LOGGER SAMPLE'
        If Not General.DataRegCompleted Then
            'Routine that close the data registration if maximum sample number'
            'was reached'
            Flt_evaluation()
            ' Flt_evaluation runs first, so Flt_Array holds this tick's fault and alarm states. A
            ' sample is logged only while DataRegCompleted is still False.
            If Not General.DataRegCompleted Then Pnl_Logger.Data_Registration(Flt_Array, Pnl_Monitor._MeasuredValue)
        End If


    End Sub

    ''' <summary>
    ''' Scratch list rebuilt on each tick: index 0 holds the input fault, 1 the alarm 1 virtual
    ''' state and 2 the alarm 2 virtual state. The logger receives the entries in that order.
    ''' </summary>
    Dim Flt_Array As New ArrayList

    Private Sub Flt_evaluation()

        ' Clearing first keeps the list at exactly three entries, however many ticks have run.
        Flt_Array.Clear()
        Flt_Array.Add(D5254S.InputInfo.IN_FAULT.value)
        Flt_Array.Add(D5254S.DebugInfo.ALR1_VIRTUAL_STATE.value)
        Flt_Array.Add(D5254S.DebugInfo.ALR2_VIRTUAL_STATE.value)

    End Sub

    ''' <summary>
    ''' Relies on On_Tick_Events having just set CalibInputValue and read the virtual states and
    ''' output. Only the two error counters are read from the module here.
    ''' </summary>
    Private Sub DebugParameters()
        'Update Chart Remote control Panel only in Debug mode '

        D5254S.DebugInfo.MOD_ERROR_COUNT.ReadFromSerial()
        D5254S.DebugInfo.HEAD_ERROR_COUNT.ReadFromSerial()

        Pnl_Debug._In_Value = CStr(CalibInputValue)
        Pnl_Debug._Converted_In_Value = CStr(D5254S.InputInfo.IN_CONV.value)
        Pnl_Debug._Alr_A_Virtual_Value = D5254S.DebugInfo.ALR1_VIRTUAL_STATE.value
        Pnl_Debug._Alr_B_Virtual_Value = D5254S.DebugInfo.ALR2_VIRTUAL_STATE.value
        Pnl_Debug._Out_Virtual_Value = D5254S.DebugInfo.OUT_VIRTUAL_VALUE.value
        Pnl_Debug._CommErrors = D5254S.DebugInfo.HEAD_ERROR_COUNT.value
        Pnl_Debug._ModBusErrors = D5254S.DebugInfo.MOD_ERROR_COUNT.value

    End Sub

#Region "Transfer_function_gui-var"
    ''' <summary>
    ''' Copies the panel settings into D5254S.ConfigInfo. Input-scaled text (scale limits, range
    ''' limits, alarm set points and hysteresis) is converted with Ndec2Insert and Ndec2Display, µA
    ''' values with (1, 0) and delays with the single argument 1. Enum settings are stored as their
    ''' numeric values. In debug mode it ends by sending calibration values to the module.
    ''' </summary>
    Sub VarsFromScreen()
        'Input '

        ' IN_CFG new logic management
        D5254S.ConfigInfo.INPUT_TYPE.value = Pnl_Input._InputType


        D5254S.ConfigInfo.IN_DOWN.FromStringFormat(Pnl_Output._InputDownScale, Global_module.Ndec2Insert, Global_module.Ndec2Display)
        D5254S.ConfigInfo.IN_UP.FromStringFormat(Pnl_Output._InputUpScale, Global_module.Ndec2Insert, Global_module.Ndec2Display)
        D5254S.ConfigInfo.IN_FLT_SWITCH.value = Pnl_Input._OutOfRange
        D5254S.ConfigInfo.IN_RANGE_LOW.FromStringFormat(Pnl_Input._LowThr, Global_module.Ndec2Insert, Global_module.Ndec2Display)
        D5254S.ConfigInfo.IN_RANGE_HIGH.FromStringFormat(Pnl_Input._HighThr, Global_module.Ndec2Insert, Global_module.Ndec2Display)
        D5254S.ConfigInfo.TAG.value = Pnl_Input._ModuleTag

        'Attention here: this variable has to be inserted in a different way on the module
        D5254S.ConfigInfo.INPUT_CONV.value = Pnl_Input._InputConversion
        '------------------------------ 

        'Output '
        D5254S.ConfigInfo.OUT_DOWN.FromStringFormat(Pnl_Output._OutputDownScale, 1, 0)
        D5254S.ConfigInfo.OUT_UP.FromStringFormat(Pnl_Output._OutputUpScale, 1, 0)
        D5254S.ConfigInfo.OUT_UNDER.FromStringFormat(Pnl_Output._OutputUnderRange, 1, 0)
        D5254S.ConfigInfo.OUT_OVER.FromStringFormat(Pnl_Output._OutputOverRange, 1, 0)
        D5254S.ConfigInfo.OUT_FLT.FromStringFormat(Pnl_Output._OutputFaultValue, 1, 0)
        D5254S.ConfigInfo.OUT_FLT_MSK.value = Pnl_Output._OutputFault

        'This variable write type information on the module
        If Pnl_Output._OutputType < 2 Then
            ' Output type values 0 and 1 store OUT_SOURCE 0, and any value of 2 or more stores 1;
            ' for example, type 3 gives 1.
            D5254S.ConfigInfo.OUT_SOURCE.value = 0
        Else
            D5254S.ConfigInfo.OUT_SOURCE.value = 1
        End If

        'Alarm '
        'Alarm First '
        D5254S.ConfigInfo.ALR1_CFG.value = Pnl_AlarmA._AlarmType
        D5254S.ConfigInfo.ALR1_ACK_CFG.value = Pnl_AlarmA._Alr_Ack
        D5254S.ConfigInfo.ALR1_CONTACT.value = Pnl_AlarmA._AlarmContactPosition

        ' The alarm lock is mapped explicitly: Active becomes 1 and Inactive becomes 0. Any other
        ' value leaves ALR1_LOCK as it was.
        Select Case Pnl_AlarmA._AlarmLock
            Case Pnl_Alarm.AlarmLock.Active
                D5254S.ConfigInfo.ALR1_LOCK.value = 1
            Case Pnl_Alarm.AlarmLock.Inactive
                D5254S.ConfigInfo.ALR1_LOCK.value = 0
        End Select
        D5254S.ConfigInfo.ALR1_FLT_CFG.value = Pnl_AlarmA._AlarmFault
        D5254S.ConfigInfo.ALR1_FLT_MSK.value = Pnl_AlarmA._AlarmFaultMask
        ' Delays are converted with one format argument, unlike the set points, which use the
        ' input's decimal counts.
        D5254S.ConfigInfo.ALR1_DELAY_ON.FromStringFormat(Pnl_AlarmA._DelayOn, 1)
        D5254S.ConfigInfo.ALR1_DELAY_OFF.FromStringFormat(Pnl_AlarmA._DelayOff, 1)


        D5254S.ConfigInfo.ALR1_THR_LOW.FromStringFormat(Pnl_AlarmA._LowThr, Ndec2Insert, Ndec2Display)
        D5254S.ConfigInfo.ALR1_THR_HIGH.FromStringFormat(Pnl_AlarmA._HighThr, Ndec2Insert, Ndec2Display)
        D5254S.ConfigInfo.ALR1_THR_LOW_HYST.FromStringFormat(Pnl_AlarmA._LowHyst, Ndec2Insert, Ndec2Display)
        D5254S.ConfigInfo.ALR1_THR_HIGH_HYST.FromStringFormat(Pnl_AlarmA._HighHyst, Ndec2Insert, Ndec2Display)

        'Alarm Second '
        D5254S.ConfigInfo.ALR2_CFG.value = Pnl_AlarmB._AlarmType
        D5254S.ConfigInfo.ALR2_ACK_CFG.value = Pnl_AlarmB._Alr_Ack
        D5254S.ConfigInfo.ALR2_CONTACT.value = Pnl_AlarmB._AlarmContactPosition
        Select Case Pnl_AlarmB._AlarmLock
            Case Pnl_Alarm.AlarmLock.Active
                D5254S.ConfigInfo.ALR2_LOCK.value = 1
            Case Pnl_Alarm.AlarmLock.Inactive
                D5254S.ConfigInfo.ALR2_LOCK.value = 0
        End Select
        D5254S.ConfigInfo.ALR2_FLT_CFG.value = Pnl_AlarmB._AlarmFault
        D5254S.ConfigInfo.ALR2_FLT_MSK.value = Pnl_AlarmB._AlarmFaultMask
        D5254S.ConfigInfo.ALR2_DELAY_ON.FromStringFormat(Pnl_AlarmB._DelayOn, 1)
        D5254S.ConfigInfo.ALR2_DELAY_OFF.FromStringFormat(Pnl_AlarmB._DelayOff, 1)


        D5254S.ConfigInfo.ALR2_THR_LOW.FromStringFormat(Pnl_AlarmB._LowThr, Ndec2Insert, Ndec2Display)
        D5254S.ConfigInfo.ALR2_THR_HIGH.FromStringFormat(Pnl_AlarmB._HighThr, Ndec2Insert, Ndec2Display)
        D5254S.ConfigInfo.ALR2_THR_LOW_HYST.FromStringFormat(Pnl_AlarmB._LowHyst, Ndec2Insert, Ndec2Display)
        D5254S.ConfigInfo.ALR2_THR_HIGH_HYST.FromStringFormat(Pnl_AlarmB._HighHyst, Ndec2Insert, Ndec2Display)

        'Write Calibration parameters when parameters are charged for the writing '
        If DebugMode Then Write_Calibration_parameters()

    End Sub
    ''' <summary>
    ''' Mirror of VarsFromScreen: fills the panels from D5254S.ConfigInfo, using ToStringFormat with
    ''' Ndec2Remove and Ndec2Display for input-scaled values. The decimal counts are those set by
    ''' the last FormattingValues call; they are not recomputed from the INPUT_TYPE loaded here. In
    ''' debug mode it ends by reading calibration from the module.
    ''' </summary>
    Sub VarsToScreen()
        'Module mapping'
        'Input'
        ' Insert new logic management for input type setting'
        Pnl_Input._InputType = D5254S.ConfigInfo.INPUT_TYPE.value

        Pnl_Output._InputDownScale = D5254S.ConfigInfo.IN_DOWN.ToStringFormat(Global_module.Ndec2Remove, Global_module.Ndec2Display)
        Pnl_Output._InputUpScale = D5254S.ConfigInfo.IN_UP.ToStringFormat(Global_module.Ndec2Remove, Global_module.Ndec2Display)
        Pnl_Input._OutOfRange = D5254S.ConfigInfo.IN_FLT_SWITCH.value
        Pnl_Input._LowThr = D5254S.ConfigInfo.IN_RANGE_LOW.ToStringFormat(Global_module.Ndec2Remove, Global_module.Ndec2Display)
        Pnl_Input._HighThr = D5254S.ConfigInfo.IN_RANGE_HIGH.ToStringFormat(Global_module.Ndec2Remove, Global_module.Ndec2Display)
        Pnl_Input._ModuleTag = D5254S.ConfigInfo.TAG.value

        'Attention here: this variable has to be loaded in a different from the module
        Pnl_Input._InputConversion = D5254S.ConfigInfo.INPUT_CONV.value
        ' Once the conversion is set, the input panel runs its conversion update and the chart
        ' captions are rebuilt from the new settings.
        Pnl_Input.Input_conversion()
        ChartUpdating()
        '-----------------------------
        'Output
        Pnl_Output._OutputDownScale = D5254S.ConfigInfo.OUT_DOWN.ToStringFormat(1, 0)
        Pnl_Output._OutputUpScale = D5254S.ConfigInfo.OUT_UP.ToStringFormat(1, 0)
        Pnl_Output._OutputUnderRange = D5254S.ConfigInfo.OUT_UNDER.ToStringFormat(1, 0)
        Pnl_Output._OutputOverRange = D5254S.ConfigInfo.OUT_OVER.ToStringFormat(1, 0)
        Pnl_Output._OutputFaultValue = D5254S.ConfigInfo.OUT_FLT.ToStringFormat(1, 0)
        'In case of fault
        Pnl_Output._OutputFault = D5254S.ConfigInfo.OUT_FLT_MSK.value
        Pnl_Output._OutputType = D5254S.ConfigInfo.OUT_SOURCE.value
        'Alarm '
        'Alarm First '
        Pnl_AlarmA._AlarmType = D5254S.ConfigInfo.ALR1_CFG.value
        Pnl_AlarmA._Alr_Ack = D5254S.ConfigInfo.ALR1_ACK_CFG.value
        'Alarm contact position in case of alarm'
        Pnl_AlarmA._AlarmContactPosition = D5254S.ConfigInfo.ALR1_CONTACT.value
        Pnl_AlarmA._AlarmFault = D5254S.ConfigInfo.ALR1_FLT_CFG.value
        Pnl_AlarmA._AlarmFaultMask = D5254S.ConfigInfo.ALR1_FLT_MSK.value
        Pnl_AlarmA._DelayOn = D5254S.ConfigInfo.ALR1_DELAY_ON.ToStringFormat(1)
        Pnl_AlarmA._DelayOff = D5254S.ConfigInfo.ALR1_DELAY_OFF.ToStringFormat(1)
        Pnl_AlarmA._LowThr = D5254S.ConfigInfo.ALR1_THR_LOW.ToStringFormat(Ndec2Remove, Ndec2Display)
        Pnl_AlarmA._HighThr = D5254S.ConfigInfo.ALR1_THR_HIGH.ToStringFormat(Ndec2Remove, Ndec2Display)
        Pnl_AlarmA._LowHyst = D5254S.ConfigInfo.ALR1_THR_LOW_HYST.ToStringFormat(Ndec2Remove, Ndec2Display)
        Pnl_AlarmA._HighHyst = D5254S.ConfigInfo.ALR1_THR_HIGH_HYST.ToStringFormat(Ndec2Remove, Ndec2Display)
        ' The lock is assigned last for each alarm, straight from the stored value.
        Pnl_AlarmA._AlarmLock = D5254S.ConfigInfo.ALR1_LOCK.value
        'Alarm Second '
        Pnl_AlarmB._AlarmType = D5254S.ConfigInfo.ALR2_CFG.value
        Pnl_AlarmB._Alr_Ack = D5254S.ConfigInfo.ALR2_ACK_CFG.value
        'Alarm contact position in case of alarm'
        Pnl_AlarmB._AlarmContactPosition = D5254S.ConfigInfo.ALR2_CONTACT.value
        Pnl_AlarmB._AlarmFault = D5254S.ConfigInfo.ALR2_FLT_CFG.value
        Pnl_AlarmB._AlarmFaultMask = D5254S.ConfigInfo.ALR2_FLT_MSK.value
        Pnl_AlarmB._DelayOn = D5254S.ConfigInfo.ALR2_DELAY_ON.ToStringFormat(1)
        Pnl_AlarmB._DelayOff = D5254S.ConfigInfo.ALR2_DELAY_OFF.ToStringFormat(1)
        Pnl_AlarmB._LowThr = D5254S.ConfigInfo.ALR2_THR_LOW.ToStringFormat(Ndec2Remove, Ndec2Display)
        Pnl_AlarmB._HighThr = D5254S.ConfigInfo.ALR2_THR_HIGH.ToStringFormat(Ndec2Remove, Ndec2Display)
        Pnl_AlarmB._LowHyst = D5254S.ConfigInfo.ALR2_THR_LOW_HYST.ToStringFormat(Ndec2Remove, Ndec2Display)
        Pnl_AlarmB._HighHyst = D5254S.ConfigInfo.ALR2_THR_HIGH_HYST.ToStringFormat(Ndec2Remove, Ndec2Display)
        Pnl_AlarmB._AlarmLock = D5254S.ConfigInfo.ALR2_LOCK.value

        ' Propagates the input unit to the other panels once all values are in place.
        UpdatingFields()

        ' Read calibration parameters when parameters are charged for the reading '
        If DebugMode Then Read_Calibration_parameters()


    End Sub
#End Region

#Region "Calibration_parameter_transfer_function"
    ''' <summary>
    ''' Loads calibration from the module into D5254S.CalibInfo. It then copies each of the twelve
    ''' values to the calibration panel as text formatted with (0, 0).
    ''' </summary>
    Public Sub Read_Calibration_parameters()


        CalibReadFromSerial()


        'Upadting Calibration module panel'
        Pnl_Calibration._IN_I_Meas_Low = D5254S.CalibInfo.IN_I_FIRST_MEAS.ToStringFormat(0, 0)
        Pnl_Calibration._IN_I_Frc_Low = D5254S.CalibInfo.IN_I_FIRST_EXP.ToStringFormat(0, 0)
        Pnl_Calibration._IN_I_Meas_High = D5254S.CalibInfo.IN_I_SECOND_MEAS.ToStringFormat(0, 0)
        Pnl_Calibration._IN_I_Frc_High = D5254S.CalibInfo.IN_I_SECOND_EXP.ToStringFormat(0, 0)
        Pnl_Calibration._IN_VH_Meas_Low = D5254S.CalibInfo.IN_VH_FIRST_MEAS.ToStringFormat(0, 0)
        Pnl_Calibration._IN_VH_Frc_Low = D5254S.CalibInfo.IN_VH_FIRST_EXP.ToStringFormat(0, 0)
        Pnl_Calibration._IN_VH_Meas_High = D5254S.CalibInfo.IN_VH_SECOND_MEAS.ToStringFormat(0, 0)
        Pnl_Calibration._IN_VH_Frc_High = D5254S.CalibInfo.IN_VH_SECOND_EXP.ToStringFormat(0, 0)
        Pnl_Calibration._OUT_Meas_Low = D5254S.CalibInfo.OUT_I_FIRST_MEAS.ToStringFormat(0, 0)
        Pnl_Calibration._OUT_Frc_Low = D5254S.CalibInfo.OUT_I_FIRST_EXP.ToStringFormat(0, 0)
        Pnl_Calibration._OUT_Meas_High = D5254S.CalibInfo.OUT_I_SECOND_MEAS.ToStringFormat(0, 0)
        Pnl_Calibration._OUT_Frc_High = D5254S.CalibInfo.OUT_I_SECOND_EXP.ToStringFormat(0, 0)
    End Sub

    ''' <summary>
    ''' After Pnl_Calibration.Refresh_value, copies the twelve calibration properties into
    ''' D5254S.CalibInfo and sends them at once. Every caller, including VarsFromScreen in debug
    ''' mode, therefore writes calibration to the module.
    ''' </summary>
    Sub Write_Calibration_parameters()

        'Upadting calibration variable'
        'Refresh calibration value on screen on Calibration Panel'
        Pnl_Calibration.Refresh_value()
        D5254S.CalibInfo.IN_I_FIRST_MEAS.value = Pnl_Calibration._IN_I_Meas_Low
        D5254S.CalibInfo.IN_I_FIRST_EXP.value = Pnl_Calibration._IN_I_Frc_Low
        D5254S.CalibInfo.IN_I_SECOND_MEAS.value = Pnl_Calibration._IN_I_Meas_High
        D5254S.CalibInfo.IN_I_SECOND_EXP.value = Pnl_Calibration._IN_I_Frc_High
        D5254S.CalibInfo.IN_VH_FIRST_MEAS.value = Pnl_Calibration._IN_VH_Meas_Low
        D5254S.CalibInfo.IN_VH_FIRST_EXP.value = Pnl_Calibration._IN_VH_Frc_Low
        D5254S.CalibInfo.IN_VH_SECOND_MEAS.value = Pnl_Calibration._IN_VH_Meas_High
        D5254S.CalibInfo.IN_VH_SECOND_EXP.value = Pnl_Calibration._IN_VH_Frc_High
        D5254S.CalibInfo.OUT_I_FIRST_MEAS.value = Pnl_Calibration._OUT_Meas_Low
        D5254S.CalibInfo.OUT_I_FIRST_EXP.value = Pnl_Calibration._OUT_Frc_Low
        D5254S.CalibInfo.OUT_I_SECOND_MEAS.value = Pnl_Calibration._OUT_Meas_High
        D5254S.CalibInfo.OUT_I_SECOND_EXP.value = Pnl_Calibration._OUT_Frc_High

        'Store parameters on the module only when proprer command is used'
        CalibWriteToSerial()

    End Sub
#End Region

#Region "Format_parameter_accord_input_type"
    'Sub responsible to manage value format according to input type'
    Sub FormattingValues()
        ' Sets the shared decimal counts used by VarsFromScreen, VarsToScreen and On_Tick_Events.
        ' CURRENT gives insert 1, display 0, remove 1, and VOLT gives 1, 3, 1. Other types, such
        ' as MILLIVOLT, match no case and keep the counts from the previous call.
        Select Case Pnl_Input._InputType
            Case Pnl_Input.InType.CURRENT
                Ndec2Insert = 1
                Ndec2Display = 0
                Ndec2Remove = 1
            Case Pnl_Input.InType.VOLT
                Ndec2Insert = 1
                Ndec2Display = 3
                Ndec2Remove = 1
        End Select
    End Sub

    ''' <summary>
    ''' With no As clause, the input type is returned boxed as Object.
    ''' </summary>
    Public Function Input_type()
        Return Pnl_Input._InputType
    End Function

#End Region


    ''' <summary>
    ''' Copies the input panel's unit of measure to the alarm, output, logger and monitor panels,
    ''' and has the debug panel refresh its unit text. Call it whenever the input unit may have
    ''' changed.
    ''' </summary>
    Public Sub UpdatingFields()

        'Load new unit of measure through all the db'
        Pnl_Input._UnitOfMeasure = Pnl_Input._UnitOfMeasure
        Pnl_AlarmA._UnitOfMeasure = Pnl_Input._UnitOfMeasure
        Pnl_AlarmB._UnitOfMeasure = Pnl_Input._UnitOfMeasure
        Pnl_Output._UnitOfMeasure = Pnl_Input._UnitOfMeasure
        Pnl_Logger._UnitOfMeasure = Pnl_Input._UnitOfMeasure
        Pnl_Monitor._UnitOfMeasure = Pnl_Input._UnitOfMeasure
        Pnl_Debug.Update_UnitOfMeasurement()


    End Sub

#Region "TmStartStop"

    ''' <summary>
    ''' Toggles monitoring based on the timer state: a running timer is stopped; otherwise
    ''' TimerStart runs.
    ''' </summary>
    Public Sub TmStartStop()

        'The routine start or stop basing on timer status
        'Start Timer 
        If Me.D5254S_Timer.Enabled Then
            TimerStop()
            Return
        End If
        TimerStart()
    End Sub

    ''' <summary>
    ''' Returns early, with the timer still off, when MainForm.ModuleCheck reports False. For the
    ''' Manufacturer role it reloads the configuration from the module behind the waiting panel
    ''' before scanning starts.
    ''' </summary>
    Public Sub TimerStart()

        'Start cyclic data reading

        If Not MainForm.ModuleCheck() Then Return

        MainForm.ShowWaitingPanel(True)

        'Start cyclic data reading'
        General.Star = False
        MainForm.UpdateTitle()

        'Load data from Monitor mode'
        If SelectedPwd = SessionRoleEnum.Manufacturer Then ReadFromModule()

        MainForm.ShowWaitingPanel(False)

        ' After the optional reload, the data counts as unchanged and not tied to a file.
        General.AnyChange = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()

        'Change button and start cyclic data reading'
        Pnl_Monitor.BT_START.Text = "Stop"
        D5254S_Timer.Enabled = True
        ' Data monitoring allow to save data but signal lost in graph'
        'Set application status'
        MainForm.SetStatusText("Data Scanning")
        MainForm.OdometerRunning(True)
        ' Menus are disabled, and Pnl_Status(False) disables the four configuration panels while
        ' scanning. In debug mode the calibration and debug panels stay enabled.
        MainForm.DisableMenu()

        'Disable Input and Output Field '
        Pnl_Status(False)

        'Reset chart sample number'
        Pnl_Chart._NSamples = 0
        'Enable ChartCfg button'
        Pnl_Chart.BT_ChartCfg.Enabled = True


    End Sub

    ''' <summary>
    ''' Reverses TimerStart. Pnl_Status(True) enables all four configuration panels, and UserRole
    ''' then applies the current role. UserRole has to run after Pnl_Status, or the role's
    ''' restriction would be overwritten.
    ''' </summary>
    Public Sub TimerStop()
        'Stop cyclic data reading'

        'Change button and start cyclic data reading'
        Pnl_Monitor.BT_START.Text = "Start"
        D5254S_Timer.Enabled = False

        'Reset application status'
        MainForm.SetStatusText("Data Editing")
        MainForm.OdometerRunning(False)
        MainForm.EnableMenu()

        'Enable Input and Output Field '
        Pnl_Status(True)

        'Enable ChartCfg button'
        Pnl_Chart.BT_ChartCfg.Enabled = True

        'Enable manual control during Monitor OFF '
        UserRole(CommonDll.General.SessionRole)


    End Sub

    ''' <summary>
    ''' The input read doubles as a link check. If it fails, the timer is stopped before the error
    ''' is reported, so no further ticks run meanwhile, and the main panel is set up again. On
    ''' success, On_Tick_Events does the full update.
    ''' </summary>
    Private Sub D5254S_Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles D5254S_Timer.Tick

        'Read current input value'
        'Read current value and format it according to Input type'
        If Not D5254S.InputInfo.ReadFromSerial() Then
            TimerStop()
            ASCII.MsgError(" Communication Error")
            MainForm.MainPanelSetup()
            Return
        End If

        'Fields update'
        On_Tick_Events()

    End Sub

#End Region

#Region "GUI Function"
    ''' <summary>
    ''' Rebuilds the chart captions for the monitored signal. The input passes _InputRange and the
    ''' input unit; the output passes a fixed Output label and a µA axis. Any other monitored value
    ''' leaves the chart unchanged.
    ''' </summary>
    Public Sub ChartUpdating()

        Dim Max As PointF = New PointF
        Dim Min As PointF = New PointF
        Dim Center As PointF = New PointF

        'Set limit values in Chart property'
        Select Case Pnl_Chart._MonitoredValue

            Case Pnl_Chart.Monitored_Value.Input

                ' New Input formatting for marker over Charting Properties"
                Pnl_Chart.Init("D5254S", _
                               Pnl_Input._InputRange, _
                              " Time [s]", _
                              " Input " & Pnl_Input._UnitOfMeasure, _
                              Pnl_Chart.Monitored_Value.Input _
                              )

            Case Pnl_Chart.Monitored_Value.Output

                Pnl_Chart.Init("D5254S", _
                               "Output", _
                               " Time [s]", _
                               " Output [µA] ", _
                               Pnl_Chart.Monitored_Value.Output _
                               )
        End Select

    End Sub


    ''' <summary>
    ''' Handles change events from the input, output and both alarm panels. Nothing happens while
    ''' Star is False or while this panel has no parent control. Otherwise it sets AnyChange,
    ''' refreshes the title, re-propagates units, recomputes the decimal counts and rebuilds the
    ''' chart captions.
    ''' </summary>
    Private Sub OnAnyChange(ByVal sender As Object, ByVal e As EventArgs) _
    Handles Pnl_AlarmA.OnAnyChange, _
    Pnl_AlarmB.OnAnyChange, _
            Pnl_Output.OnAnyChange, _
            Pnl_Input.OnAnyChange

        If Star Then
            If Not IsNothing(Parent) Then
                'Manage status bar
                AnyChange = True
                MainForm.UpdateTitle()
                UpdatingFields()
                'Proper format for values on GUI'
                FormattingValues()
                'Signal name update over chart'
                ChartUpdating()
            End If
        End If

    End Sub


    ''' <summary>
    ''' On an input type change, the chart and the decimal counts are updated before
    ''' Parameters_check, so the panels re-check their limits after the new type is in place.
    ''' </summary>
    Private Sub OnTypeChange(ByVal sender As Object, ByVal e As EventArgs) _
    Handles Pnl_Input.Input_Type

        'Signal name update over chart'
        'Proper format for values on GUI'
        ChartUpdating()
        FormattingValues()
        Parameters_check()

    End Sub

    ''' <summary>
    ''' Runs the same three steps as OnTypeChange, triggered by the input range event instead.
    ''' </summary>
    Private Sub OnRangeChange(ByVal sender As Object, ByVal e As EventArgs) _
   Handles Pnl_Input.InputRange

        'Signal name update over chart'
        'Proper format for values on GUI'
        ChartUpdating()
        FormattingValues()
        Parameters_check()

    End Sub

    ''' <summary>
    ''' Switching the monitored signal restarts the series with the last value of the new signal.
    ''' Before the first tick, InputValue is Nothing and OutputValue is 0.
    ''' </summary>
    Private Sub MonitoredValueChange(ByVal sender As Object, ByVal e As EventArgs) _
    Handles Pnl_Chart.MonitoringChange

        'Update the new series and charting property according to the new value monitored'

        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Input Then

            Pnl_Chart.Series_initialization(InputValue)

        End If

        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Output Then

            Pnl_Chart.Series_initialization(OutputValue)

        End If

        ' Captions are rebuilt after the series restart, so the axis labels match the newly
        ' selected signal.
        ChartUpdating()

    End Sub

    ''' <summary>
    ''' Asks the input, output and both alarm panels, in that order, to re-check their limits.
    ''' </summary>
    Private Sub Parameters_check()

        ' Update parameter limits in case of input type change
        Pnl_Input.Parameters_check()
        Pnl_Output.Parameters_check()
        Pnl_AlarmA.Parameters_check()
        Pnl_AlarmB.Parameters_check()

    End Sub

    ''' <summary>
    ''' Enables or disables the four configuration panels together. In debug mode the calibration
    ''' and debug panels are enabled whatever the argument; outside debug mode their state is left
    ''' as it was.
    ''' </summary>
    Private Sub Pnl_Status(ByVal _Enabled As Boolean)

        Pnl_Input.Enabled = _Enabled
        Pnl_Output.Enabled = _Enabled
        Pnl_AlarmA.Enabled = _Enabled
        Pnl_AlarmB.Enabled = _Enabled
        ' Enabled debug and calibration field when input and output filed are disabled '
        If DebugMode Then
            Pnl_Calibration.Enabled = True
            Pnl_Debug.Enabled = True
        End If


    End Sub

#End Region

    ''' <summary>
    ''' In debug mode, re-adds the Calibration page and then the Debug page from ArrTabs. In the
    ''' test phase it hides the configuration, monitor, logger, debug and calibration pages, which
    ''' appends them after the two entries from Load. It then re-adds the pages at ArrTabs indexes 1
    ''' and 0 and hides Secondary_Tab.
    ''' </summary>
    Sub Tab_Visibility()
        'Sub in charge of tab visilibility according to user programming'

        If DebugMode Then
            ' TabEnum.Calibration is index 1 and TabEnum.Debug is index 0, so Calibration ends up
            ' before Debug at the end of Main_Tab.
            UnHideTab(TabEnum.Calibration)
            UnHideTab(TabEnum.Debug)
        End If
        If General.TestPhase Then
            HideTab(Me.Tab_Configuration)
            HideTab(Me.Tab_Monitor)
            HideTab(Me.Tab_Data_Logger)
            HideTab(Me.Tab_Debug)
            HideTab(Me.Tab_Calibration)
            UnHideTab(TabEnum.Calibration)
            UnHideTab(TabEnum.Debug)
            Me.Secondary_Tab.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Hold each alarm's acknowledgement setting between the temporary change and the restore in
    ''' ACK_ALRM1 and ACK_ALRM2.
    ''' </summary>
    Dim user_Ack1_Cfg As UShort
    Dim user_Ack2_Cfg As UShort

    ''' <summary>
    ''' Pulses the alarm 1 acknowledgement. It reads the configured value from the module, writes 2,
    ''' holds it for 300 ms, then writes the saved value back. The calling thread is blocked during
    ''' the wait.
    ''' </summary>
    Public Sub ACK_ALRM1()
        ' Read user ALARM Acknowledgement Configuration in the modulo

        D5254S.ConfigInfo.ALR1_ACK_CFG.ReadFromSerial()
        user_Ack1_Cfg = D5254S.ConfigInfo.ALR1_ACK_CFG.value

        'Set acknowledge mode'
        D5254S.ConfigInfo.ALR1_ACK_CFG.value = 2
        D5254S.ConfigInfo.ALR1_ACK_CFG.WriteToSerial()
        Threading.Thread.Sleep(300)

        D5254S.ConfigInfo.ALR1_ACK_CFG.value = user_Ack1_Cfg
        D5254S.ConfigInfo.ALR1_ACK_CFG.WriteToSerial()

    End Sub

    ''' <summary>
    ''' Performs the same pulse for alarm 2, using ALR2_ACK_CFG and user_Ack2_Cfg.
    ''' </summary>
    Public Sub ACK_ALRM2()

        ' Read user ALARM2 Acknowledgement Configuration in the modulo

        D5254S.ConfigInfo.ALR2_ACK_CFG.ReadFromSerial()
        user_Ack2_Cfg = D5254S.ConfigInfo.ALR2_ACK_CFG.value

        'Set acknowledge mode'
        D5254S.ConfigInfo.ALR2_ACK_CFG.value = 2
        D5254S.ConfigInfo.ALR2_ACK_CFG.WriteToSerial()
        Threading.Thread.Sleep(300)

        D5254S.ConfigInfo.ALR2_ACK_CFG.value = user_Ack2_Cfg
        D5254S.ConfigInfo.ALR2_ACK_CFG.WriteToSerial()

    End Sub

End Class
