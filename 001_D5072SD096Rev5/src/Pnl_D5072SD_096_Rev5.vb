' Edits, stores and monitors the configuration of a one- or two-channel module, chosen by
' D5000ModelIndex (3 is one channel, 4 is two). VarsFromScreen copies the input, output and
' custom-sensor panels into the D5072.ConfigInfo registers, and VarsToScreen copies them back.
' Those registers are the meeting point for the serial link (ConfigReadFromSerial,
' ConfigWriteToSerial) and for binary files (ReadFromFile, WriteToFile). A PrintDocument draws a
' one-page report, with fonts created in BeginPrint and disposed in EndPrint. Main_Timer polls the
' module every 500 ms while scanning and refreshes the monitor, debug and logger panels.
Imports System.IO
Imports CommonDll.General
Imports CommonDll.ASCII

''' <summary>
''' The panel's public methods are called by the host form, whose state is shared through
''' CommonDll.General globals such as D5000ModelIndex, Star, AnyChange, ModuleFileName and
''' ReadModule.
''' </summary>
Public Class Pnl_D5072SD_096_Rev5
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Has eleven slots, but only indexes 0 to 4 are filled, in DocBeginPrint. DocEndPrint disposes
    ''' those same five, so a font read from the array is valid only while a print job is running.
    ''' </summary>
    Private PrintFonts(10) As Drawing.Font

    ''' <summary>
    ''' WithEvents lets the Handles clauses below follow whatever document is assigned here.
    ''' DocPrint and DocPreview assign a new PrintDocument on each call, so the handlers attach to
    ''' it automatically.
    ''' </summary>
    Private WithEvents Document As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Cleared at the end of each print job.
    ''' </summary>
    Private Page As New Microsoft.VisualBasic.Collection

    ''' <summary>
    ''' Rebuilt on every timer tick by Faults and passed to the logger. Each list holds two status
    ''' values: the internal fault and that channel's open-input fault.
    ''' </summary>
    Private Head1Faults As New System.Collections.ArrayList
    Private Head2Faults As New System.Collections.ArrayList

    ''' <summary>
    ''' Draws one report row, 4 units high. A vertical divider sits at x=100, an underline runs from
    ''' x=10 to x=190, the label starts at x=20 and the value starts at x=130. The row then advances
    ''' the caller's cursor, so consecutive calls stack rows downward.
    ''' </summary>
    Private Sub TextLinePrint(ByVal gr As Graphics, ByVal font As Font, _
   ByVal label As String, ByVal text As String, ByRef top As Single)

        Dim f As New Drawing.StringFormat
        Dim pen As New Drawing.Pen(Drawing.Color.Black, 0.1)

        f.Alignment = Drawing.StringAlignment.Near
        'draw solid rectangle
        gr.DrawLine(pen, 100, top, 100, top + 4)
        gr.DrawLine(pen, 10, top + 4, 190, top + 4)

        'draw text at center of rectangle
        gr.DrawString(label, font, Drawing.Brushes.Black, 20, top)


        gr.DrawString(text, font, Drawing.Brushes.Black, 130, top, f)
        f.Dispose()
        pen.Dispose()
        ' ByRef write-back is how callers move down the page. Starting at top=47, three calls
        ' leave top at 59.
        top = top + 4
    End Sub

    ''' <summary>
    ''' Same row layout as TextLinePrint, but it shows a Boolean as "Active" or "Inactive", centred
    ''' on x=150.
    ''' </summary>
    Private Sub FlagLinePrint(ByVal gr As Graphics, ByVal font As Font, _
   ByVal label As String, ByVal flag As Boolean, ByRef top As Single)


        Dim f As New Drawing.StringFormat
        Dim pen As New Drawing.Pen(Drawing.Color.Black, 0.1)
        f.Alignment = Drawing.StringAlignment.Center

        'draw solid rectangle
        gr.DrawLine(pen, 100, top, 100, top + 4)
        gr.DrawLine(pen, 10, top + 4, 190, top + 4)

        'draw text at center of rectangle
        gr.DrawString(label, font, Drawing.Brushes.Black, 20, top)
        Dim status As String
        If flag Then
            status = "Active"
        Else
            status = "Inactive"
        End If
        gr.DrawString(status, font, Drawing.Brushes.Black, 150, top, f)
        f.Dispose()
        pen.Dispose()
        top = top + 4
    End Sub

    ''' <summary>
    ''' Prints the configuration rows of input channel 1 or 2. The bold title row comes first, then
    ''' the function, burnout, thermocouple cold-junction rows (when they apply) and the tag,
    ''' followed by a blank spacer row. The font argument is replaced by locally created fonts that
    ''' this method disposes.
    ''' </summary>
    Private Sub PrintInputConfig(ByVal gr As Graphics, ByVal font As Font, ByRef top As Single, ByVal ch As UShort)
        ' Declared without a type, so the member accesses below are late-bound and work for either
        ' input panel.
        Dim InputConfiguration = Nothing
        Dim Input = Nothing
        Dim input_x As Boolean = True

        If ch = 1 Then
            InputConfiguration = Pnl_Input1.InputConfig()
            Input = Pnl_Input1
        End If
        If ch = 2 Then
            InputConfiguration = Pnl_Input2.InputConfig()
            Input = Pnl_Input2
        End If
        ' Bold title font for the channel heading, disposed right after its single row.
        font = New Font("Arial", 0.9652F, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, Input._InputId, "", top)
        font.Dispose()
        font = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "In\Out function", InputConfiguration.InOutFunction, top)
        ' Buronut False prints Active and True prints Inactive.
        Select Case InputConfiguration.Buronut
            Case False
                TextLinePrint(gr, font, "Burnout", "Active", top)
            Case True
                TextLinePrint(gr, font, "Burnout", "Inactive", top)
        End Select
        ' Compares the substring test with input_x, which is True, so the cold-junction rows print
        ' only for thermocouple functions. For example, a function text containing "Thermocouple"
        ' adds two rows; any other function adds none.
        Select Case InputConfiguration.InOutFunction.ToString.Contains("Thermocouple")
            Case input_x

                TextLinePrint(gr, font, "Cold junction source", InputConfiguration.Cjunction, top)
                TextLinePrint(gr, font, "Cold junction reference [°C]", InputConfiguration.CJunctRefernce, top)
        End Select

        TextLinePrint(gr, font, "Channel tag", InputConfiguration.Tag, top)
        TextLinePrint(gr, font, "", "", top)
        font.Dispose()

        ' Records the report progress in the shared counter that DocPagePrint reset to 0.
        CfgReport = 1
    End Sub

    ''' <summary>
    ''' Prints the rows for output channel 1 or 2. For channel 2 with the duplicator checked, it
    ''' prints only a duplication "Active" row. Otherwise it prints a "Faults conditions" heading
    ''' and one row per set fault bit, and for channel 2 a duplication "Inactive" row. The passed
    ''' font is not used for drawing, because it is replaced at once.
    ''' </summary>
    Private Sub PrintOutputsConfig(ByVal gr As Graphics, ByVal font As Font, ByRef top As Single, ByVal ch As UShort)

        Dim OutputsConfiguration = Nothing
        Dim Output = Nothing
        If ch = 1 Then
            OutputsConfiguration = Pnl_Output1.OutConfiguration
            Output = Pnl_Output1
        End If
        If ch = 2 Then
            OutputsConfiguration = Pnl_Output2.OutConfiguration
            Output = Pnl_Output2
        End If

        font = New Font("Arial", 0.9652F, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, Output._OutputId, "", top)
        font.Dispose()
        font = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)


        ' Uses non-short-circuit And, so both operands are evaluated. The duplicator only matters
        ' for channel 2.
        If ch = 2 And CBox_OutDuplicator.Checked Then
            TextLinePrint(gr, font, "Outpt duplication", "Active", top)
        Else


            ' Swaps to a bold font for the heading row, then back to the regular size for the
            ' fault rows.
            font.Dispose()
            font = New Font("Arial", 0.9652F, FontStyle.Bold, GraphicsUnit.Millimeter)
            TextLinePrint(gr, font, "Faults conditions", "", top)
            font.Dispose()
            font = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)


            ' Bit layout of FltMask, as Pnl_Faults sets it: internal fault is bit 0 for either
            ' channel, and burnout is bit 2 for channel 1 and bit 3 for channel 2.
            Select Case OutputsConfiguration.FltMask

                ' A mask of 0 prints a single explanatory row instead of per-fault rows.
                Case 0
                    TextLinePrint(gr, font, "No fault condition has been selected", "", top)

                Case Else

                    ' Example: a channel 1 mask of 5 (binary 101) prints both "Internal fault" and
                    ' "Burnout". A channel 2 mask of 9 (binary 1001) does the same through bits 0
                    ' and 3.
                    If ch = 1 Then

                        If OutputsConfiguration.FltMask >> 0 And 1 Then
                            TextLinePrint(gr, font, "Internal fault", "Active", top)
                        End If

                        If OutputsConfiguration.FltMask >> 2 And 1 Then
                            TextLinePrint(gr, font, "Burnout", "Active", top)
                        End If

                    ElseIf ch = 2 Then

                        If OutputsConfiguration.FltMask >> 0 And 1 Then
                            TextLinePrint(gr, font, "Internal fault", "Active", top)
                        End If

                        If OutputsConfiguration.FltMask >> 3 And 1 Then
                            TextLinePrint(gr, font, "Burnout", "Active", top)
                        End If

                    End If

            End Select

            If ch = 2 And Not CBox_OutDuplicator.Checked Then
                TextLinePrint(gr, font, "Outpt duplication", "Inactive", top)
            End If
        End If
        TextLinePrint(gr, font, "", "", top)
        font.Dispose()
        ' Advances the shared report counter past the output section.
        CfgReport = 2

    End Sub

    ''' <summary>
    ''' Creates the five fonts the page handler reads from PrintFonts. The event fires once per
    ''' print or preview job, before any PrintPage.
    ''' </summary>
    Private Sub DocBeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Document.BeginPrint

        'do initialization of fonts here(maybe load from a file)
        Dim doc As Drawing.Printing.PrintDocument = sender

        PrintFonts(0) = New Font("Arial", 2.032F, FontStyle.Bold, GraphicsUnit.Millimeter)
        PrintFonts(1) = New Font("Arial", 1.27F, FontStyle.Bold, GraphicsUnit.Millimeter)
        PrintFonts(2) = New Font("Arial", 1.016F, FontStyle.Regular, GraphicsUnit.Millimeter)
        PrintFonts(3) = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)
        PrintFonts(4) = New Font("Arial", 0.635F, FontStyle.Regular, GraphicsUnit.Millimeter)

    End Sub

    ''' <summary>
    ''' Draws the single report page. It scales the coordinates to millimetres, draws the logo,
    ''' frame and header, and draws the footer boxes when the counter check says this is the last
    ''' page. It then lists input and output sections starting at y=47, and finally sets
    ''' HasMorePages to False.
    ''' </summary>
    Private Sub DocPagePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Document.PrintPage

        Dim gr As Drawing.Graphics = e.Graphics
        Dim f As New Drawing.StringFormat
        Dim pen As New Drawing.Pen(Drawing.Color.Black, 0.1)
        Dim date_label As String
        Dim device_name As String = ""
        Dim pages As Integer = 0


        device_name = "Model: " & BarrierModel

        ' The report is fixed at one page, so the page-count text reads "1 of 1".
        pages = 1
        ' Reset at the start of each page, so the last-page check below compares 0 with pages-1 =
        ' 0 and always draws the footer.
        CommonDll.General.CfgReport = 0 'Used to make sure all pages are printed


        ' Builds the date as year, month text and a two-digit day. For example, the 5th becomes
        ' "05".
        date_label = Now.Year & " " & GetMonthName(Now.Month) & " " & Format(Now.Day, "00")

        ' The printer Graphics works in hundredths of an inch, and 100/25.4 ≈ 3.937008, so after
        ' this call one unit is one millimetre. All the coordinates below, such as the 180 × 265
        ' frame at (10,10), are in millimetres.
        gr.ScaleTransform(3.937008, 3.937008)

        ' Centred format, used only for the footer text block.
        f.Alignment = Drawing.StringAlignment.Center

        'draw logo on page
        Using logo As Bitmap = My.Resources.FENDALIO_RGB_01
            gr.DrawImage(logo, 15, 15, 68, 16)
        End Using

        'draw frame
        gr.DrawRectangle(pen, 10, 10, 180, 265)
        ' The two horizontal rules split the frame into the logo band (to y=35) and the device
        ' header band (to y=47). Row printing starts at 47.
        gr.DrawLine(pen, 10, 35, 190, 35)
        gr.DrawLine(pen, 10, 47, 190, 47)

        'print all objects
        gr.DrawString("Configuration Report", PrintFonts(0), Drawing.Brushes.Black, 90, 20)

        gr.DrawString(device_name, PrintFonts(1), Drawing.Brushes.Black, 20, 38)
        gr.DrawString("Serial: ................", PrintFonts(1), Drawing.Brushes.Black, 80, 38)
        gr.DrawString("Date: " & date_label, PrintFonts(3), Drawing.Brushes.Black, 150, 40)


        'draw notes and device info box on last page
        If CommonDll.General.CfgReport = pages - 1 Then

            ' Footer rules at 257, 265 and 275 mark out the notes, "configured by/for" and footer
            ' text areas above the frame bottom at 275.
            gr.DrawLine(pen, 10, 257, 190, 257)       'notes
            gr.DrawLine(pen, 10, 265, 190, 265)       'configured by\for
            gr.DrawLine(pen, 10, 275, 190, 275)       'Company info

            gr.DrawLine(pen, 100, 257, 100, 265)

            gr.DrawString("Notes:", PrintFonts(3), Drawing.Brushes.Black, 13, 245)
            gr.DrawString("Configured by:", PrintFonts(3), Drawing.Brushes.Black, 13, 259)
            gr.DrawString("Configured for:", PrintFonts(3), Drawing.Brushes.Black, 103, 259)


            ' Wrapped inside a fixed rectangle in the bottom-right footer cell, centred by the
            ' format f.
            gr.DrawString("GalleVel" & vbCrLf & "1 Sample Street | 00000 Sampletown" & vbCrLf & "phone +00 000 0000000 - fax +00 000 0000001 - web: www.company.example", PrintFonts(4), Drawing.Brushes.Black, New RectangleF(102.5, 265, 90, 15), f)

        End If

        ' CfgReport is still 0 here, because the section printers run afterwards, so this prints
        ' "Page 1 of 1".
        gr.DrawString("Page " & (CfgReport + 1) & " of " & pages, PrintFonts(3), Drawing.Brushes.Black, 90, 278)


        ' Row cursor shared ByRef by every section printer, so each section starts where the
        ' previous one ended.
        Dim row As Single = 47

        ''''''''''''D5072D''''''

        PrintInputConfig(e.Graphics, PrintFonts(3), row, 1)


        ' The second input section is printed only for model index 4, the two-channel layout.
        If D5000ModelIndex = 4 Then PrintInputConfig(e.Graphics, PrintFonts(3), row, 2)

        ''''''''''''D5072S''''''
        PrintOutputsConfig(e.Graphics, Me.Font, row, 1)

        If D5000ModelIndex = 4 Then PrintOutputsConfig(e.Graphics, PrintFonts(3), row, 2)

        ' Ends the job after this page, whatever the section counter reached.
        e.HasMorePages = False


        f.Dispose()
        pen.Dispose()

    End Sub

    ''' <summary>
    ''' Disposes the fonts that DocBeginPrint created. A later job recreates them, so the order
    ''' BeginPrint → PrintPage → EndPrint must hold.
    ''' </summary>
    Private Sub DocEndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Document.EndPrint
        'dispose all objects here
        Page.Clear()
        PrintFonts(0).Dispose()
        PrintFonts(1).Dispose()
        PrintFonts(2).Dispose()
        PrintFonts(3).Dispose()
        PrintFonts(4).Dispose()
    End Sub

    'Stampa pagina di configurazione
    Public Sub DocPrint()

        ' Page-range options are offered, but the page handler always produces exactly one page.
        Dim pd As New PrintDialog
        pd.AllowSomePages = True
        pd.AllowCurrentPage = False
        pd.AllowPrintToFile = False
        pd.AllowSelection = False
        pd.ShowNetwork = True
        If pd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Document = New Drawing.Printing.PrintDocument
            Me.Document.PrinterSettings = pd.PrinterSettings
            ' A ToPage of 0 means no range was entered. It is widened to Integer.MaxValue so the
            ' range includes the report page.
            If Me.Document.PrinterSettings.ToPage = 0 Then
                Me.Document.PrinterSettings.ToPage = Integer.MaxValue
            End If
            ' Print raises BeginPrint, PrintPage and EndPrint synchronously on the current
            ' Document, which is disposed right afterwards.
            Me.Document.Print()
            Me.Document.Dispose()
        End If

        pd.Dispose()


    End Sub

    ''' <summary>
    ''' Previews the report in a dialog sized 20 pixels smaller than the parent and aligned to its
    ''' left edge. The dialog drives the same print events as a real print.
    ''' </summary>
    Public Sub DocPreview(ByVal parent As Form)

        Dim p As New PrintPreviewDialog
        Me.Document = New Drawing.Printing.PrintDocument
        p.Document = Me.Document
        p.Width = parent.Width - 20
        p.Height = parent.Height - 20
        p.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        p.Left = parent.Left
        p.ShowDialog()
        p.Dispose()
        Me.Document.Dispose()

    End Sub


    ''' <summary>
    ''' Refreshes the screen from the registers already read into D5072.ConfigInfo. The panel is
    ''' disabled while controls are rewritten, and it always reports success.
    ''' </summary>
    Public Function ReadFromSerial() As Boolean
        Me.Enabled = False
        VarsToScreen()
        Me.Enabled = True
        Return True
    End Function


    ''' <summary>
    ''' Sends the current ConfigInfo registers to the module with the panel disabled, and returns
    ''' the write result.
    ''' </summary>
    Public Function WriteToSerial() As Boolean

        Me.Enabled = False
        Dim ok As Boolean = D5072.ConfigInfo.Write()
        Me.Enabled = True

        Return ok
    End Function

    ''' <summary>
    ''' Reads the configuration items in the same order WriteToFile writes them, so both lists must
    ''' change together. Any exception, such as an end-of-stream, returns False.
    ''' </summary>
    Public Function ReadFromFile(ByVal br As BinaryReader) As Boolean

        Try

            D5072.ConfigInfo.Configurator.ReadFromFile(br)
            D5072.ConfigInfo.IntSpeed.ReadFromFile(br)
            D5072.ConfigInfo.Ch1Tag.ReadFromFile(br)
            D5072.ConfigInfo.Ch1_SensType.ReadFromFile(br)
            D5072.ConfigInfo.Ch1_BrnoutDisable.ReadFromFile(br)
            D5072.ConfigInfo.Out1_FltMask.ReadFromFile(br)
            D5072.ConfigInfo.Ch2Tag.ReadFromFile(br)
            D5072.ConfigInfo.Ch2_SensType.ReadFromFile(br)
            D5072.ConfigInfo.Ch2_BrnoutDisable.ReadFromFile(br)
            D5072.ConfigInfo.Out2_FltMask.ReadFromFile(br)
            D5072.ConfigInfo.Custom_Family.ReadFromFile(br)
            D5072.ConfigInfo.Custom_Tmin.ReadFromFile(br)
            D5072.ConfigInfo.Custom_Tmax.ReadFromFile(br)
            D5072.ConfigInfo.Custom_TStep.ReadFromFile(br)
            D5072.ConfigInfo.Custom_MinSpan.ReadFromFile(br)
            ' The custom table is read only if more than 4 bytes remain. This handles files
            ' written without the table, because WriteToFile skips it when its value is Nothing,
            ' and leaves the trailing bytes for InTOAO2.
            If br.BaseStream.Length - br.BaseStream.Position > 4 Then D5072.ConfigInfo.Custom_Values.ReadFromFile(br)
            D5072.ConfigInfo.InTOAO2.ReadFromFile(br)

        Catch ex As Exception

            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Writes the configuration items in the order ReadFromFile expects. On success it closes the
    ''' writer and shows a confirmation box; any exception returns False before the message.
    ''' </summary>
    Public Function WriteToFile(ByVal bw As BinaryWriter) As Boolean
        Try

            D5072.ConfigInfo.Configurator.WriteToFile(bw)
            D5072.ConfigInfo.IntSpeed.WriteToFile(bw)
            D5072.ConfigInfo.Ch1Tag.WriteToFile(bw)
            D5072.ConfigInfo.Ch1_SensType.WriteToFile(bw)
            D5072.ConfigInfo.Ch1_BrnoutDisable.WriteToFile(bw)
            D5072.ConfigInfo.Out1_FltMask.WriteToFile(bw)
            D5072.ConfigInfo.Ch2Tag.WriteToFile(bw)
            D5072.ConfigInfo.Ch2_SensType.WriteToFile(bw)
            D5072.ConfigInfo.Ch2_BrnoutDisable.WriteToFile(bw)
            D5072.ConfigInfo.Out2_FltMask.WriteToFile(bw)
            D5072.ConfigInfo.Custom_Family.WriteToFile(bw)
            D5072.ConfigInfo.Custom_Tmin.WriteToFile(bw)
            D5072.ConfigInfo.Custom_Tmax.WriteToFile(bw)
            D5072.ConfigInfo.Custom_TStep.WriteToFile(bw)
            D5072.ConfigInfo.Custom_MinSpan.WriteToFile(bw)
            If Not IsNothing(D5072.ConfigInfo.Custom_Values.value) Then D5072.ConfigInfo.Custom_Values.WriteToFile(bw)
            D5072.ConfigInfo.InTOAO2.WriteToFile(bw)

            bw.Close()
        Catch ex As Exception

            Return False
        End Try
        MsgBox("File created successful", MsgBoxStyle.Information, "GalleVel " & BarrierModel)

        Return True
    End Function

    ''' <summary>
    ''' Clears the modified marker and file name, gathers the screen into the registers, then writes
    ''' them and stores them to EEPROM through ConfigWriteToSerial. It shows an error and returns
    ''' False when that fails.
    ''' </summary>
    Public Function WriteToModule() As Boolean

        CommonDll.General.Star = False
        CommonDll.General.ModuleFileName = ""
        GlobalVars.MainForm.UpdateTitle()

        VarsFromScreen()

        If Not ConfigWriteToSerial() Then
            MsgError("Communication Error")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Reads all register groups and refreshes the screen. ReadModule is set only when every step
    ''' succeeds.
    ''' </summary>
    Public Function ReadFromModule() As Boolean


        CommonDll.General.Star = False
        CommonDll.General.ModuleFileName = ""
        GlobalVars.MainForm.UpdateTitle()

        If Not ConfigReadFromSerial() Then
            MsgError("Communication Error")
            Return False
        End If

        CommonDll.General.ReadModule = True
        Return True

    End Function

    Public Sub Load_Module()

        CommonDll.General.ModuleFileName = ""
        CommonDll.General.ReadModule = True
        CommonDll.General.Star = True

    End Sub

    Public Sub Load_ModuleD5072S()

        ' Index 3 selects the single-channel layout in the Load handler and in every model switch.
        CommonDll.General.D5000ModelIndex = 3
        CommonDll.General.ModuleFileName = ""

        CommonDll.General.ReadModule = True
        CommonDll.General.ClickCloseBtn = False
        CommonDll.General.Star = True

    End Sub

    Public Sub Load_ModuleD5072D()

        ' Index 4 selects the two-channel layout. Star is cleared and then set again, so its final
        ' value is True.
        CommonDll.General.D5000ModelIndex = 4
        CommonDll.General.ModuleFileName = ""
        CommonDll.General.Star = False
        CommonDll.General.ReadModule = True

        CommonDll.General.ClickCloseBtn = False
        CommonDll.General.Star = True

    End Sub

    ''' <summary>
    ''' Reads Modbus info, Modbus config, configuration and calibration in that order and stops at
    ''' the first failure. Only when all succeed does it push the values to the screen.
    ''' </summary>
    Public Function ConfigReadFromSerial()

        If Not ModbusInfo2.ReadSerial() Then Return False
        If Not ModbusCfg.ReadSerial() Then Return False

        If Not D5072.ConfigInfo.Read() Then Return False
        If Not D5072.CalibInfo.Read() Then Return False

        If Not ReadFromSerial() Then Return False

        Return True

    End Function

    ''' <summary>
    ''' The registers are written before the EEPROM store command, so the module stores the values
    ''' it just received.
    ''' </summary>
    Public Function ConfigWriteToSerial()

        If Not WriteToSerial() Then Return False

        If Not D5072.EepromStore.Write() Then Return False


        Return True

    End Function

    Public Function ModBusWriteToSerial()
        If Not ModbusCfg.WriteSerial() Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Returns ReadFromSerialCalibration's result as a Boolean.
    ''' </summary>
    Public Function CalibReadFromSerial()


        If Not ReadFromSerialCalibration() Then Return False
        Return True

    End Function


    Public Function CalibWriteToSerial()


        If Not WriteToSerialCalibration() Then Return False
        Return True

    End Function

    ''' <summary>
    ''' Always reports success without touching the module.
    ''' </summary>
    Public Function DebugWriteToSerial()
        Return True
    End Function

    Public Function DebugReadFromSerial()

        If Not ReadFromSerialDebug() Then Return False
        Return True

    End Function

    Public Function ReadFromSerialCalibration() As Boolean

        Return True

    End Function

    Public Function WriteToSerialCalibration() As Boolean

        Return True

    End Function

    Public Function WriteToSerialDebug() As Boolean
        Return True
    End Function

    Public Function ReadFromSerialDebug() As Boolean
        Return True
    End Function


    ''' <summary>
    ''' Refreshes the screen after the host has loaded a configuration file into the registers, and
    ''' marks the session as editable through Star.
    ''' </summary>
    Public Sub ReadFromFile()

        VarsToScreen()
        GlobalVars.MainForm.UpdateTitle()
        CommonDll.General.Star = True

    End Sub


    Public Function ModuleEepromStore() As Boolean

        Return D5072.EepromStore.Write()

    End Function

    ''' <summary>
    ''' Applies new Modbus settings, as Pnl_D5072_Rev3 does.
    ''' </summary>
    Public Function MBus_initializtion() As Boolean
        Return D5072.EepromStore.MBus_Reset()
    End Function

    ''' <summary>
    ''' Lays out the panels for the active model while SkipAllEvents is set. It also hides the two
    ''' debug tabs, which stay in TabArrD5000 for UnHideTabPageD5000. Model indexes other than 3 and
    ''' 4 get no layout change and no panel initialization.
    ''' </summary>
    Private Sub Pnl_D5072_Rev3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SkipAllEvents = True

        ' Clearing first means the hidden tabs get indexes 0 (Outputs debug) and 1 (Monitor debug)
        ' in TabArrD5000.
        TabArrD5000.Clear()
        HideTabPageD5000(Tab_Outputs_Debug)
        HideTabPageD5000(Tab_Monitor_Debug)

        Select Case D5000ModelIndex
            Case 4

                Pnl_Input1.Location = New System.Drawing.Point(43, 11)
                Pnl_Input2.Location = New System.Drawing.Point(385, 11)
                Pnl_Output1.Location = New System.Drawing.Point(43, 214)
                Pnl_Output2.Location = New System.Drawing.Point(385, 214)
                GB_COMMON_PARAMETERS.Location = New System.Drawing.Point(43, 337)

                Pnl_Monitor.GB_CH1_MONITOR.Location = New System.Drawing.Point(74, 4)
                Pnl_Monitor.GB_CH2_MONITOR.Location = New System.Drawing.Point(391, 4)
                Pnl_Monitor.GB_CUMULATIVE_FAULTS.Location = New System.Drawing.Point(74, 142)


                GB_Duplicator.Location = New System.Drawing.Point(382, 333)

                Pnl_Input2.Visible = True
                Pnl_Output2.Visible = True
                GB_Duplicator.Visible = True
                ' D5072S_init sets up the channel 1 panels; D5072D_init adds the channel 2 panels,
                ' so both run for the two-channel model.
                D5072S_init()
                D5072D_init()

            Case 3
                Pnl_Input1.Location = New System.Drawing.Point(214, 11)
                Pnl_Output1.Location = New System.Drawing.Point(214, 214)
                GB_COMMON_PARAMETERS.Location = New System.Drawing.Point(214, 337)
                ' The single-channel layout hides the channel 2 monitor and centres the remaining
                ' boxes.
                Pnl_Monitor.GB_CH2_MONITOR.Visible = False
                Pnl_Monitor.GB_CUMULATIVE_FAULTS.Location = New System.Drawing.Point(233, 142)
                Pnl_Monitor.GB_CH1_MONITOR.Location = New System.Drawing.Point(233, 4)


                Pnl_Input2.Visible = False
                Pnl_Output2.Visible = False
                GB_Duplicator.Visible = False
                D5072S_init()

        End Select

        CustomEvents()

        SkipAllEvents = False

    End Sub


    ''' <summary>
    ''' Builds the designer controls with SkipAllEvents set and keeps the host form for later calls
    ''' such as ModuleCheck and UpdateTitle.
    ''' </summary>
    Public Sub New(ByVal frm As Form)

        ' This call is required by the Windows Form Designer.
        SkipAllEvents = True
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        MainForm = frm

        SkipAllEvents = False


    End Sub

    ''' <summary>
    ''' Guest and any role not listed get read-only panels, and Admin gets editable ones. The
    ''' channel 2 panels also stay disabled while the duplicator is checked, so this call keeps the
    ''' checkbox's lock intact.
    ''' </summary>
    Public Sub UserRole(ByVal role As CommonDll.General.SessionRoleEnum)

        Dim _Status As Boolean = False

        Select Case role
            Case CommonDll.General.SessionRoleEnum.Guest
                _Status = False
            Case CommonDll.General.SessionRoleEnum.Admin
                _Status = True
        End Select


        Pnl_Input1.Enabled = _Status
        Pnl_Input2.Enabled = _Status And Not CBox_OutDuplicator.Checked
        Pnl_Output1.Enabled = _Status
        Pnl_Output2.Enabled = _Status And Not CBox_OutDuplicator.Checked
        GB_COMMON_PARAMETERS.Enabled = _Status
        Me.Refresh()
    End Sub



    ''' <summary>
    ''' Removes a tab from the control but keeps it in TabArrD5000, so it can be added back later by
    ''' its position in that list.
    ''' </summary>
    Public Sub HideTabPageD5000(ByVal tabPage As System.Windows.Forms.TabPage)
        Tab = tabPage
        TabArrD5000.Add(Tab)
        TabControl1.TabPages.Remove(tabPage)
    End Sub

    ''' <summary>
    ''' ShowTab is an index into TabArrD5000 in hiding order. After Load, 0 restores Outputs debug
    ''' and 1 restores Monitor debug.
    ''' </summary>
    Public Sub UnHideTabPageD5000(ByVal ShowTab As Integer)

        TabControl1.TabPages.Add(TabArrD5000(ShowTab))

    End Sub

    ''' <summary>
    ''' Links the channel 1 panels and the logger back to this control and sets the identifier
    ''' strings that the report and fault panel use.
    ''' </summary>
    Private Sub D5072S_init()


        Pnl_Input1._Parent = Me
        Pnl_Output1._Parent = Me
        Pnl_Output1.Pnl_Faults._Parent = Me
        Me.Pnl_Logger._Parent = Me

        Pnl_Input1._InputId = "Input 1"


        Pnl_Output1._OutputId = "Output1"
        Pnl_Output1.Pnl_Faults._OutputId = "Ch1"

    End Sub

    ''' <summary>
    ''' Same linking for channel 2, plus Pnl_Output2.Initialization, which channel 1 does not get
    ''' here.
    ''' </summary>
    Private Sub D5072D_init()

        Pnl_Input2._Parent = Me
        Pnl_Output2._Parent = Me
        Pnl_Output2.Pnl_Faults._Parent = Me
        Pnl_Output2.Initialization()
        Pnl_Input2._InputId = "Input 2"

        Pnl_Output2._OutputId = "Output2"
        Pnl_Output2.Pnl_Faults._OutputId = "Ch2"


    End Sub

    ''' <summary>
    ''' Each AddHandler is followed at once by the matching RemoveHandler, so each pair leaves the
    ''' subscriptions as they were. The change notification reaches OnAnyChange through its Handles
    ''' clause.
    ''' </summary>
    Private Sub CustomEvents()

        'pannelli INPUT
        AddHandler Pnl_Input1.OnAnyChange, AddressOf Pnl_Input1.Pnl_OnAnyChange
        RemoveHandler Pnl_Input1.OnAnyChange, AddressOf Pnl_Input1.Pnl_OnAnyChange

        AddHandler Pnl_Input2.OnAnyChange, AddressOf Pnl_Input2.Pnl_OnAnyChange
        RemoveHandler Pnl_Input2.OnAnyChange, AddressOf Pnl_Input2.Pnl_OnAnyChange

        'Output
        AddHandler Pnl_Output2.OnAnyChange, AddressOf Pnl_Output2.Pnl_OnAnyChange
        RemoveHandler Pnl_Output2.OnAnyChange, AddressOf Pnl_Output2.Pnl_OnAnyChange
        AddHandler Pnl_Output1.OnAnyChange, AddressOf Pnl_Output1.Pnl_OnAnyChange
        RemoveHandler Pnl_Output1.OnAnyChange, AddressOf Pnl_Output1.Pnl_OnAnyChange

        'Integration
        AddHandler Pnl_IntegrationSpeed.OnAnyChange, AddressOf Pnl_IntegrationSpeed.Pnl_OnAnyChange
        RemoveHandler Pnl_IntegrationSpeed.OnAnyChange, AddressOf Pnl_IntegrationSpeed.Pnl_OnAnyChange


    End Sub

    ''' <summary>
    ''' Any edit in the input, output or integration-speed panels marks the configuration as
    ''' modified and refreshes the title. This happens only while Star is set and the control is
    ''' hosted in a parent.
    ''' </summary>
    Private Sub OnAnyChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pnl_IntegrationSpeed.OnAnyChange, Pnl_Output2.OnAnyChange, Pnl_Output1.OnAnyChange, Pnl_Input2.OnAnyChange, Pnl_Input1.OnAnyChange

        If Star Then
            If Not IsNothing(Parent) Then
                AnyChange = True
                GlobalVars.MainForm.UpdateTitle()
            End If
        End If

    End Sub
#Region "Events of form fired by Timer"

    ''' <summary>
    ''' Runs once per timer tick after a successful InputInfo read. It reads the input and debug
    ''' register groups, updates the per-head displays for the active model, then the cumulative
    ''' faults, then the logger, and then the debug monitor in debug mode.
    ''' </summary>
    Friend Sub OnTickEvents()

        'Legge i valori degli input dal dispositivo
        D5072.InputInfo.Read()
        D5072.DebugInfo.Read()

        Select Case D5000ModelIndex
            Case 3
                Head1()
            Case 4
                Head1()
                Head2()
        End Select


        ' Faults must run before the logger call, because it rebuilds the two lists the logger
        ' receives.
        Faults()


        ' Logging continues on every tick until the logger sets DataRegCompleted. It records both
        ' fault lists and both measured-value texts.
        If Not DataRegCompleted Then
            If Not DataRegCompleted Then Pnl_Logger.Data_Registration(Head1Faults, Head2Faults, Pnl_Monitor.TXT_IN1_MEAS_VALUE.Text, Pnl_Monitor.TXT_IN2_MEAS_VALUE.Text)
        End If

        If DebugMode Then MonitorDebug()

    End Sub

    ''' <summary>
    ''' Copies individual bits of the debug fault word onto status indicators, for example bit 3 for
    ''' the EEPROM communication fault and bit 11 for the input 1 open/burnout fault. It also reads
    ''' and shows the communication counters.
    ''' </summary>
    Private Sub MonitorDebug()

        Pnl_Monitor_Debug.FLT_INT_ID._Stauts = (D5072.DebugInfo.Fault.value >> 0) And 1
        Pnl_Monitor_Debug.FLT_HEAD1_COMM._Stauts = (D5072.DebugInfo.Fault.value >> 1) And 1
        Pnl_Monitor_Debug.FLT_HEAD2_COMM._Stauts = (D5072.DebugInfo.Fault.value >> 2) And 1
        Pnl_Monitor_Debug.FLT_EEPROM_COMM._Stauts = (D5072.DebugInfo.Fault.value >> 3) And 1
        Pnl_Monitor_Debug.FLT_HEAD1_CFG._Stauts = (D5072.DebugInfo.Fault.value >> 4) And 1
        Pnl_Monitor_Debug.FLT_HEAD2_CFG._Stauts = (D5072.DebugInfo.Fault.value >> 5) And 1
        Pnl_Monitor_Debug.FLT_OUTPUT1_CFG._Stauts = (D5072.DebugInfo.Fault.value >> 8) And 1

        Pnl_Monitor_Debug.FLT_OUTPUT2_CFG._Stauts = (D5072.DebugInfo.Fault.value >> 9) And 1
        Pnl_Monitor_Debug.FLT_WRONG_COMMAND._Stauts = (D5072.DebugInfo.Fault.value >> 10) And 1
        Pnl_Monitor_Debug.FLT_IN1_OPEN_BURNOUT._Stauts = (D5072.DebugInfo.Fault.value >> 11) And 1
        Pnl_Monitor_Debug.FLT_IN2_OPEN_BURNOUT._Stauts = (D5072.DebugInfo.Fault.value >> 12) And 1

        Pnl_Output_Debug.TXT__VirtualOut1.Text = ToStringFormatNoSens(D5072.DebugInfo.AOut_OutVal_1.value, 3, 0)


        ' These single items are read separately with Read(1) before their values are shown below.
        D5072.DebugInfo.HeadFaults_1.Read(1)
        D5072.DebugInfo.Head1_OK.Read(1)

        D5072.DebugInfo.SerialCommOk.Read(1)
        D5072.DebugInfo.SerialFltCnt.Read(1)

        Pnl_Monitor_Debug.LBL_Mbus_flt_cnt.Text = D5072.DebugInfo.MBusFltCnt.value
        Pnl_Monitor_Debug.LBL_Modbus_OK_cnt.Text = D5072.DebugInfo.MBusCommOk.value

        Pnl_Monitor_Debug.LBL_Serial_flt_cnt.Text = D5072.DebugInfo.SerialFltCnt.value
        Pnl_Monitor_Debug.LBL_Serial_Ok_cnt.Text = D5072.DebugInfo.SerialCommOk.value


        ' Indexes 3 and 5 are single-head models, so the head 2 fields show "N.A." and head 2 is
        ' not read. Every other index reads and shows head 2.
        Select Case D5000ModelIndex
            Case 3, 5
                Pnl_Monitor_Debug.LBL_HEAD1_FAULTS.Text = D5072.DebugInfo.HeadFaults_1.value
                Pnl_Monitor_Debug.LBL_HEAD1_OK.Text = D5072.DebugInfo.Head1_OK.value
                Pnl_Monitor_Debug.LBL_HEAD2_OK.Text = "N.A."
                Pnl_Monitor_Debug.LBL_HEAD2_FAULTS.Text = "N.A."

            Case Else

                D5072.DebugInfo.HeadFaults_2.Read(1)
                D5072.DebugInfo.Head2_OK.Read(1)
                Pnl_Monitor_Debug.LBL_HEAD1_FAULTS.Text = D5072.DebugInfo.HeadFaults_1.value
                Pnl_Monitor_Debug.LBL_HEAD1_OK.Text = D5072.DebugInfo.Head1_OK.value
                Pnl_Monitor_Debug.LBL_HEAD2_OK.Text = D5072.DebugInfo.Head2_OK.value
                Pnl_Monitor_Debug.LBL_HEAD2_FAULTS.Text = D5072.DebugInfo.HeadFaults_2.value
                Pnl_Output_Debug.TXT__VirtualOut2.Text = ToStringFormatNoSens(D5072.DebugInfo.AOut_OutVal_2.value, 3, 0)
        End Select

    End Sub

    ''' <summary>
    ''' Shows channel 1's measured value and virtual output on the monitor and debug panels, with
    ''' the "[mV]" unit label.
    ''' </summary>
    Private Sub Head1()

        Pnl_Monitor.LBL_Head1_Value.Text = "[mV]"
        Pnl_Monitor.TXT_IN1_MEAS_VALUE.Text = ToStringFormatNoSens(D5072.InputInfo.Ch1_SensValue.value, 2, 1)
        Pnl_Monitor.TXT__VIRTUAL_OUT1.Text = ToStringFormatNoSens(D5072.DebugInfo.AOut_OutVal_1.value, 2, 1)
        Pnl_Output_Debug.TXT_IN1_VIRTUAL_VALUE.Text = ToStringFormatNoSens(D5072.InputInfo.Ch1_SensValue.value, 3, 0)

    End Sub

    Private Sub Head2()
        Pnl_Monitor.LBL_Head2_Value.Text = "[mV]"
        Pnl_Monitor.TXT_IN2_MEAS_VALUE.Text = ToStringFormatNoSens(D5072.InputInfo.Ch2_SensValue.value, 2, 1)
        Pnl_Monitor.TXT__VIRTUAL_OUT2.Text = ToStringFormatNoSens(D5072.DebugInfo.AOut_OutVal_2.value, 2, 1)
        Pnl_Output_Debug.TXT_IN2_VIRTUAL_VALUE.Text = ToStringFormatNoSens(D5072.InputInfo.Ch2_SensValue.value, 3, 0)

    End Sub


    ''' <summary>
    ''' Splits the cumulative fault word into four indicators: bit 0 internal, bit 1 configuration,
    ''' bit 2 input 1 open, bit 3 input 2 open. For example, a value of 5 sets the internal and
    ''' input 1 indicators. It then rebuilds the per-head lists from those indicators.
    ''' </summary>
    Private Sub Faults()

        Pnl_Monitor.CUM_FLT_INT._Stauts = (D5072.DebugInfo.CumulativeFault.value >> 0) And 1
        Pnl_Monitor.CUM_FLT_CFG._Stauts = (D5072.DebugInfo.CumulativeFault.value >> 1) And 1
        Pnl_Monitor.CUM_FLT_IN_OPN_1._Stauts = (D5072.DebugInfo.CumulativeFault.value >> 2) And 1
        Pnl_Monitor.CUM_FLT_IN_OPN_2._Stauts = (D5072.DebugInfo.CumulativeFault.value >> 3) And 1

        Head1Faults.Clear()
        Head2Faults.Clear()
        Head1Faults.Add(Pnl_Monitor.CUM_FLT_INT._Stauts)
        Head1Faults.Add(Pnl_Monitor.CUM_FLT_IN_OPN_1._Stauts)
        Head2Faults.Add(Pnl_Monitor.CUM_FLT_INT._Stauts)
        Head2Faults.Add(Pnl_Monitor.CUM_FLT_IN_OPN_2._Stauts)

    End Sub
#End Region

#Region "Scrittura Dati"
    'Scrittura da Screen

    ''' <summary>
    ''' The temperature-scale menu's calls, as on Pnl_D5072_Rev3: the outputs follow the scale.
    ''' </summary>
    Public Sub VarsFromScreen_Input1()
        VarsFromScreen_D5072S()
    End Sub

    Public Sub VarsFromScreen_Input2()
        VarsFromScreen_D5072D()
    End Sub

    ''' <summary>
    ''' Only Pnl_Output1 receives the scale, while both outputs receive the unit text.
    ''' </summary>
    Public Sub CelsiusScale()
        Pnl_Output1._TemperatureScale = TemperatureEnum.Celsius
        Pnl_Output1._InUnit = "°C"
        Pnl_Output2._InUnit = "°C"
    End Sub

    Public Sub FahrenheitScale()
        Pnl_Output1._TemperatureScale = TemperatureEnum.Fahrenheit
        Pnl_Output1._InUnit = "°F"
        Pnl_Output2._InUnit = "°F"
    End Sub

    ''' <summary>
    ''' Gathers the screen into the registers for the active model. For the single-channel model,
    ''' channel 2 registers are zeroed. The fault-on-bus word is derived last from the fault masks
    ''' just gathered.
    ''' </summary>
    Public Sub VarsFromScreen()

        Select Case D5000ModelIndex

            Case 3
                VarsFromScreen_D5072S()
                Clean_Channel2_Registers()

            Case 4
                VarsFromScreen_D5072S()
                VarsFromScreen_D5072D()

        End Select

        faultOnBus()

    End Sub

    ''' <summary>
    ''' Builds FltOnBus as the bitwise Or of the two output fault masks. For model 3, only channel 1
    ''' counts. Example: masks 5 and 9 give 13.
    ''' </summary>
    Private Sub faultOnBus()

        Dim fltChMask1 As UShort = 0
        Dim fltChMask2 As UShort = 0

        Select Case D5000ModelIndex

            Case 3

                If Pnl_Output1.Pnl_Faults._FaultMask <> 0 Then fltChMask1 = fltChMask1 + Pnl_Output1.Pnl_Faults._FaultMask

            Case 4

                If Pnl_Output1.Pnl_Faults._FaultMask <> 0 Then
                    fltChMask1 = fltChMask1 + Pnl_Output1.Pnl_Faults._FaultMask
                End If

                If Pnl_Output2.Pnl_Faults._FaultMask <> 0 Then
                    fltChMask2 = fltChMask2 + Pnl_Output2.Pnl_Faults._FaultMask
                End If

        End Select

        D5072.ConfigInfo.FltOnBus.value = fltChMask1 Or fltChMask2

    End Sub

    ''' <summary>
    ''' Copies channel 1's input settings, integration speed, custom-sensor table and output fault
    ''' mask into the registers. Output and input scaling registers get fixed constants, and the
    ''' input-to-output routing is chosen from the sensor type.
    ''' </summary>
    Private Sub VarsFromScreen_D5072S()

        D5072.ConfigInfo.Ch1_SensFamily.value = Pnl_Input1._SensorFamily

        D5072.ConfigInfo.Ch1_SensCfg.value = 0
        ' Depends on a selected item in the function combo box. SelectedItem is Nothing when none
        ' is selected.
        D5072.ConfigInfo.Ch1_SensType.value = Pnl_Input1.GetSensorValue(Pnl_Input1.CB_InOut_FUNCTION.SelectedItem.ToString)
        D5072.ConfigInfo.Ch1_CjnComp.value = Pnl_Input1.GetCJunctSourceCbIndex(Pnl_Input1._ColdJunctionSource)
        D5072.ConfigInfo.Ch1Tag.value = Pnl_Input1._Tag
        D5072.ConfigInfo.IntSpeed.value = Pnl_IntegrationSpeed._IntegrationSpeed

        D5072.ConfigInfo.Ch1_CjnFixVal.value = CLng(Pnl_Input1._ColdJunctionReference)
        D5072.ConfigInfo.Ch1_RTD_Mult.value = 0
        D5072.ConfigInfo.Ch1_Sens2W_CORR.value = CLng(0)

        D5072.ConfigInfo.Ch1_CjExtType.value = 0
        D5072.ConfigInfo.Ch1_DampFactor.value = 0
        D5072.ConfigInfo.Ch1_BrnoutDisable.value = Pnl_Input1._BurnoutType

        D5072.ConfigInfo.Custom_Family.value = 2
        ' Screen temperatures are multiplied by 1000/10 = 100 for the register. For example, 25
        ' becomes 2500, and VarsToScreen_D5072S divides back by 100.
        D5072.ConfigInfo.Custom_Tmin.value = Pnl_Custom._Tmin * 1000 / 10
        D5072.ConfigInfo.Custom_Tmax.value = Pnl_Custom._Tmax * 1000 / 10
        D5072.ConfigInfo.Custom_TStep.value = Pnl_Custom._TStep * 1000 / 10
        D5072.ConfigInfo.Custom_Values.value = Pnl_Custom._Tbl_Values

        D5072.ConfigInfo.Out1_Speed.value = 1
        D5072.ConfigInfo.Out1_DownScale.value = 100
        D5072.ConfigInfo.Out1_UpScale.value = 80000
        D5072.ConfigInfo.Out1_URange.value = -10000
        D5072.ConfigInfo.Out1_ORange.value = 100000
        D5072.ConfigInfo.Out1_FaultValue.value = 110000
        D5072.ConfigInfo.Out1_SinkSource.value = 1
        D5072.ConfigInfo.In1_DownScale.value = 100
        D5072.ConfigInfo.In1_UpScale.value = 80000
        D5072.ConfigInfo.Out1_Damp.value = 0
        D5072.ConfigInfo.Out1_FltMask.value = Pnl_Output1.Pnl_Faults._FaultMask

        ' The routing function depends on the sensor type just stored: 38 picks "Value1", 44 picks
        ' "Temp1", and any other picks "Compensation1".
        Select Case D5072.ConfigInfo.Ch1_SensType.value

            Case 38
                D5072.ConfigInfo.InToAO1.value = Pnl_Output1.Get_AO_Function("Value1")
            Case 44
                D5072.ConfigInfo.InToAO1.value = Pnl_Output1.Get_AO_Function("Temp1")
            Case Else
                D5072.ConfigInfo.InToAO1.value = Pnl_Output1.Get_AO_Function("Compensation1")
        End Select

        ' Alarm registers are reset to zero on every gather from the screen.
        Clean_Alarm1_Registers()

    End Sub


    ''' <summary>
    ''' Channel 2 counterpart of VarsFromScreen_D5072S, without the common and custom-sensor fields.
    ''' </summary>
    Private Sub VarsFromScreen_D5072D()

        D5072.ConfigInfo.Ch2_SensFamily.value = Pnl_Input2._SensorFamily
        D5072.ConfigInfo.Ch2_SensCfg.value = 0
        D5072.ConfigInfo.Ch2_SensType.value = Pnl_Input2.GetSensorValue(Pnl_Input2.CB_InOut_FUNCTION.SelectedItem.ToString)
        D5072.ConfigInfo.Ch2_CjnComp.value = Pnl_Input2.GetCJunctSourceCbIndex(Pnl_Input2._ColdJunctionSource)
        D5072.ConfigInfo.Ch2Tag.value = Pnl_Input2._Tag
        D5072.ConfigInfo.Ch2_CjnFixVal.value = CLng(Pnl_Input2._ColdJunctionReference)
        D5072.ConfigInfo.Ch2_RTD_Mult.value = 0
        D5072.ConfigInfo.Ch2_Sens2W_CORR.value = CLng(0)
        D5072.ConfigInfo.Ch2_CjExtType.value = 0
        D5072.ConfigInfo.Ch2_DampFactor.value = 0
        D5072.ConfigInfo.Ch2_BrnoutDisable.value = Pnl_Input2._BurnoutType
        D5072.ConfigInfo.Out2_Speed.value = 1
        D5072.ConfigInfo.Out2_DownScale.value = 100
        D5072.ConfigInfo.Out2_UpScale.value = 80000
        D5072.ConfigInfo.Out2_URange.value = -10000
        D5072.ConfigInfo.Out2_ORange.value = 100000
        D5072.ConfigInfo.Out2_FaultValue.value = 110000
        D5072.ConfigInfo.Out2_SinkSource.value = 1
        D5072.ConfigInfo.In2_DownScale.value = 100
        D5072.ConfigInfo.In2_UpScale.value = 80000
        D5072.ConfigInfo.Out2_Damp.value = 0
        D5072.ConfigInfo.Out2_FltMask.value = Pnl_Output2.Pnl_Faults._FaultMask

        ' With the duplicator checked, output 2 is routed from channel 1's sensor type and "…1"
        ' functions; unchecked, from channel 2's. VarsToScreen_D5072D relies on that "1" suffix to
        ' restore the checkbox.
        Select Case CBox_OutDuplicator.CheckState

            Case CheckState.Checked

                Select Case D5072.ConfigInfo.Ch1_SensType.value
                    Case 38
                        D5072.ConfigInfo.InTOAO2.value = Pnl_Output2.Get_AO_Function("Value1")
                    Case 44
                        D5072.ConfigInfo.InTOAO2.value = Pnl_Output2.Get_AO_Function("Temp1")
                    Case Else
                        D5072.ConfigInfo.InTOAO2.value = Pnl_Output2.Get_AO_Function("Compensation1")
                End Select

            Case CheckState.Unchecked

                Select Case D5072.ConfigInfo.Ch2_SensType.value
                    Case 38
                        D5072.ConfigInfo.InTOAO2.value = Pnl_Output2.Get_AO_Function("Value2")
                    Case 44
                        D5072.ConfigInfo.InTOAO2.value = Pnl_Output2.Get_AO_Function("Temp2")
                    Case Else
                        D5072.ConfigInfo.InTOAO2.value = Pnl_Output1.Get_AO_Function("Compensation2")
                End Select
        End Select
        Clean_Alarm2_Registers()

    End Sub

    ''' <summary>
    ''' Zeroes every channel 2 register, so a single-channel configuration carries zeros there
    ''' instead of values left from an earlier screen or file.
    ''' </summary>
    Private Sub Clean_Channel2_Registers()

        D5072.ConfigInfo.Ch2_SensFamily.value = 0
        D5072.ConfigInfo.Ch2_SensCfg.value = 0
        D5072.ConfigInfo.Ch2_SensType.value = 0
        D5072.ConfigInfo.Ch2_CjnComp.value = 0
        D5072.ConfigInfo.Ch2Tag.value = 0
        D5072.ConfigInfo.Ch2_CjnFixVal.value = 0
        D5072.ConfigInfo.Ch2_RTD_Mult.value = 0
        D5072.ConfigInfo.Ch2_Sens2W_CORR.value = CLng(0)
        D5072.ConfigInfo.Ch2_CjExtType.value = 0
        D5072.ConfigInfo.Ch2_DampFactor.value = 0
        D5072.ConfigInfo.Ch2_BrnoutDisable.value = 0
        D5072.ConfigInfo.Out2_Speed.value = 0
        D5072.ConfigInfo.Out2_DownScale.value = 0
        D5072.ConfigInfo.Out2_UpScale.value = 0
        D5072.ConfigInfo.Out2_URange.value = 0
        D5072.ConfigInfo.Out2_ORange.value = 0
        D5072.ConfigInfo.Out2_FaultValue.value = 0
        D5072.ConfigInfo.Out2_SinkSource.value = 0
        D5072.ConfigInfo.In2_DownScale.value = 0
        D5072.ConfigInfo.In2_UpScale.value = 0
        D5072.ConfigInfo.Out2_Damp.value = 0
        D5072.ConfigInfo.Out2_FltMask.value = 0
        D5072.ConfigInfo.InTOAO2.value = 0

    End Sub

    Private Sub Clean_Alarm1_Registers()

        D5072.ConfigInfo.AlrmCfg_1.value = 0
        D5072.ConfigInfo.InToAlr1.value = 0
        D5072.ConfigInfo.AlrmLockCfg_1.value = 0
        D5072.ConfigInfo.AlrmContact_1.value = 0
        D5072.ConfigInfo.AlrmFltCfg_1.value = 0
        D5072.ConfigInfo.AlrmFltMask_1.value = 0
        D5072.ConfigInfo.AlrmDelayOn_1.value = 0
        D5072.ConfigInfo.AlrmDelayOff_1.value = 0
        D5072.ConfigInfo.AlrmThrLow_1.value = 0
        D5072.ConfigInfo.AlrmThrLowHyst_1.value = 0
        D5072.ConfigInfo.AlrmThrHigh_1.value = 0
        D5072.ConfigInfo.AlrmThrHighHyst_1.value = 0
    End Sub

    Private Sub Clean_Alarm2_Registers()

        D5072.ConfigInfo.AlrmCfg_2.value = 0
        D5072.ConfigInfo.InToAlr2.value = 0
        D5072.ConfigInfo.AlrmLockCfg_2.value = 0
        D5072.ConfigInfo.AlrmContact_2.value = 0
        D5072.ConfigInfo.AlrmFltCfg_2.value = 0
        D5072.ConfigInfo.AlrmFltMask_2.value = 0
        D5072.ConfigInfo.AlrmDelayOn_2.value = 0
        D5072.ConfigInfo.AlrmDelayOff_2.value = 0
        D5072.ConfigInfo.AlrmThrLow_2.value = 0
        D5072.ConfigInfo.AlrmThrLowHyst_2.value = 0
        D5072.ConfigInfo.AlrmThrHigh_2.value = 0
        D5072.ConfigInfo.AlrmThrHighHyst_2.value = 0

    End Sub

    ''' <summary>
    ''' Pushes the registers to the panels for the active model and then refreshes the debug panel's
    ''' input and output parameters.
    ''' </summary>
    Public Sub VarsToScreen()

        Select Case D5000ModelIndex
            Case 3
                VarsToScreen_D5072S()
            Case 4
                VarsToScreen_D5072S()
                VarsToScreen_D5072D()
        End Select

        Pnl_Output_Debug.Input_params_Initialization()
        Pnl_Output_Debug.Output_params_Initialization()

    End Sub


    Private Sub VarsToScreen_D5072S()


        Pnl_Input1._SensorFamily = D5072.ConfigInfo.Ch1_SensFamily.value
        Pnl_Input1._Tag = D5072.ConfigInfo.Ch1Tag.value


        Pnl_IntegrationSpeed._IntegrationSpeed = D5072.ConfigInfo.IntSpeed.value


        Pnl_Input1._BurnoutType = D5072.ConfigInfo.Ch1_BrnoutDisable.value

        ' The register holds a sensor code, which GetSensorCbIndex turns into the combo index the
        ' panel expects.
        Pnl_Input1._SensorType = Pnl_Input1.GetSensorCbIndex(D5072.ConfigInfo.Ch1_SensType.value)


        Pnl_Input1._ColdJunctionReference = D5072.ConfigInfo.Ch1_CjnFixVal.value
        Pnl_Input1._ColdJunctionExternal = Pnl_Input1.GetExtSensorCbIndex(D5072.ConfigInfo.Ch1_CjExtType.value)
        Pnl_Input1._ColdJunctionSource = Pnl_Input1.SetCJunctSource(D5072.ConfigInfo.Ch1_CjnComp.value)

        ' The channel is set before the mask so that CheckBoxes_settings maps the mask bits onto
        ' the right checkboxes.
        Pnl_Output1.Pnl_Faults._OutputFunction = Pnl_Faults.ChannelEnum.Ch1
        Pnl_Output1.Pnl_Faults._FaultMask = D5072.ConfigInfo.Out1_FltMask.value
        Pnl_Output1.Pnl_Faults.CheckBoxes_settings(Pnl_Faults.ChannelEnum.Ch1)

        Pnl_Custom.initialization()

        Pnl_Custom._SensorFamily = 2
        ' Reverses the ×100 scaling with rounding. For example, 2500 gives 25, and 2549 gives
        ' 25.49, which rounds to 25.
        Pnl_Custom._Tmin = Math.Round(D5072.ConfigInfo.Custom_Tmin.value / 1000 * 10)
        Pnl_Custom._Tmax = Math.Round(D5072.ConfigInfo.Custom_Tmax.value / 1000 * 10)

        Pnl_Custom._Tbl_Values = D5072.ConfigInfo.Custom_Values.value



        ' The table loads only when the register holds one, for example when the file had no
        ' custom values.
        If Not IsNothing(Pnl_Custom._Tbl_Values) Then Pnl_Custom.LoadValues()


        Pnl_Custom._TStep = Math.Round(D5072.ConfigInfo.Custom_TStep.value / 1000 * 10)

    End Sub

    Private Sub VarsToScreen_D5072D()

        Dim input2tooutput As String = ""

        Pnl_Input2._SensorFamily = D5072.ConfigInfo.Ch2_SensFamily.value
        Pnl_Input2._Tag = D5072.ConfigInfo.Ch2Tag.value
        Pnl_Input2._BurnoutType = D5072.ConfigInfo.Ch2_BrnoutDisable.value
        Pnl_Input2._SensorType = Pnl_Input2.GetSensorCbIndex(D5072.ConfigInfo.Ch2_SensType.value)

        Pnl_Input2._ColdJunctionReference = D5072.ConfigInfo.Ch2_CjnFixVal.value
        Pnl_Input2._ColdJunctionExternal = Pnl_Input2.GetExtSensorCbIndex(D5072.ConfigInfo.Ch2_CjExtType.value)
        Pnl_Input2._ColdJunctionSource = Pnl_Input2.SetCJunctSource(D5072.ConfigInfo.Ch2_CjnComp.value)

        Pnl_Output2.Pnl_Faults._OutputFunction = Pnl_Faults.ChannelEnum.Ch2
        Pnl_Output2.Pnl_Faults._FaultMask = D5072.ConfigInfo.Out2_FltMask.value
        Pnl_Output2.Pnl_Faults.CheckBoxes_settings(Pnl_Faults.ChannelEnum.Ch2)

        ' The routing code is turned back into a function name. A name containing "1" (such as
        ' "Temp1") means output 2 follows channel 1, so the duplicator is checked.
        input2tooutput = Pnl_Output2.Set_AO_Function(D5072.ConfigInfo.InTOAO2.value)

        If input2tooutput.ToString.Contains("1") Then
            CBox_OutDuplicator.Checked = True
        Else
            CBox_OutDuplicator.Checked = False
        End If


    End Sub


#End Region

#Region "Start - Stop Timer5072Rev0"

    ''' <summary>
    ''' A failed InputInfo read stops scanning and reports the error instead of running the tick
    ''' updates.
    ''' </summary>
    Private Sub Timer5072Rev0_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Main_Timer.Tick

        If Not D5072.InputInfo.Read() Then
            TimerStop()
            MsgError(" Communication Error")
            Exit Sub
        End If

        OnTickEvents()

    End Sub

    ''' <summary>
    ''' The button toggles between scanning and editing based on whether the timer is running.
    ''' </summary>
    Public Sub TmStartStop()

        If Main_Timer.Enabled Then
            TimerStop()
        Else
            TimerStart()
        End If

    End Sub


    ''' <summary>
    ''' Starts scanning after ModuleCheck passes. Unless both DebugMode and TestPhase are set, it
    ''' first clears the output force commands and stores to EEPROM. With SelectedPwd 0, it re-reads
    ''' the whole configuration and locks the panels. A failed read aborts before the timer starts.
    ''' </summary>
    Public Sub TimerStart()

        If Not MainForm.ModuleCheck() Then Exit Sub

        If Not DebugMode Or Not TestPhase Then
            Select Case D5000ModelIndex
                Case 3

                    D5072.ConfigInfo.Out1_FrcCmd.value = 0
                    D5072.ConfigInfo.Out1_FrcCmd.Write(1)

                Case 4

                    D5072.ConfigInfo.Out1_FrcCmd.value = 0
                    D5072.ConfigInfo.Out1_FrcCmd.Write(1)
                    D5072.ConfigInfo.Out2_FrcCmd.value = 0
                    D5072.ConfigInfo.Out2_FrcCmd.Write(1)

            End Select

            D5072.EepromStore.Write()
        End If

        If SelectedPwd = 0 Then

            MainForm.ShowWaitingPanel(True)
            Btn_Read = True
            ReadModule = False
            Star = False
            MainForm.UpdateTitle()
            If Not ReadFromModule() Then
                Btn_Read = False
                MainForm.ShowWaitingPanel(False)
                Exit Sub
            End If
            Btn_Read = False
            MainForm.ShowWaitingPanel(False)
            AnyChange = False
            ModuleFileName = ""
            MainForm.UpdateTitle()
            Pnl_Status(False)

        Else

            TabControl1.SelectTab(TabControl1.SelectedTab)

        End If

        ' Polls every 500 ms and disables the host menu while scanning.
        Main_Timer.Interval = 500
        Main_Timer.Enabled = True
        BT_TimerStart_5072.Text = "Stop"
        MainForm.SetStatusText("Data Scanning")
        MainForm.OdometerRunning(True)
        MainForm.DisableMenu()

    End Sub


    ''' <summary>
    ''' Stops polling and resets the button texts. It re-enables the panels by model and then
    ''' applies UserRole, so the role and duplicator restrictions override the blanket enable.
    ''' </summary>
    Public Sub TimerStop()

        Main_Timer.Enabled = False
        Main_Timer.Enabled = False
        Pnl_Logger.Btn_StartLogger.Text = "Start"

        BT_TimerStart_5072.Text = "Start"
        MainForm.SetStatusText("Data Editing")
        MainForm.OdometerRunning(False)
        MainForm.EnableMenu()
        Pnl_Status(True)
        UserRole(SessionRole)

    End Sub

    ''' <summary>
    ''' Enables or disables the editing panels for the active model. Other indexes change nothing.
    ''' </summary>
    Private Sub Pnl_Status(ByVal Status As Boolean)

        Select Case D5000ModelIndex

            Case 3

                Pnl_Input1.Enabled = Status
                Pnl_Output1.Enabled = Status
                GB_COMMON_PARAMETERS.Enabled = Status

            Case 4

                Pnl_Input1.Enabled = Status
                Pnl_Input2.Enabled = Status
                Pnl_Output1.Enabled = Status
                Pnl_Output2.Enabled = Status
                GB_COMMON_PARAMETERS.Enabled = Status
                GB_Duplicator.Enabled = Status

        End Select

    End Sub

    ''' <summary>
    ''' Returns the logger's save result for the given file name.
    ''' </summary>
    Public Function SaveCsvFile(ByVal FName As String)


        If Not Pnl_Logger.SaveCsvFile(FName) Then
            Return False
        End If

        Return True

    End Function

#End Region

    ''' <summary>
    ''' Clears the modified marker and file name before toggling, so the title no longer shows a
    ''' pending edit.
    ''' </summary>
    Private Sub BT_TimerStart_5072_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_TimerStart_5072.Click
        AnyChange = False
        ModuleFileName = ""
        MainForm.UpdateTitle()
        TmStartStop()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Sends a head reset through the EEPROM store group.
        D5072.EepromStore.HeadReset()

    End Sub

    Private Sub BTN_CUSTOM_SENSOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_CUSTOM_SENSOR.Click
        ' The custom-sensor panel is brought in front of the other controls before it is shown.
        Pnl_Custom.BringToFront()
        Pnl_Custom.Visible = True

    End Sub

    'Eventi funzione copia configurazione
#Region "Copy Configuration"

    ''' <summary>
    ''' Checking the duplicator clears output 2's burnout and internal-fault checkboxes and locks
    ''' both channel 2 panels. Unchecking falls through to re-enable them. An indeterminate state
    ''' leaves them unchanged.
    ''' </summary>
    Private Sub CBox_OutDuplicator_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBox_OutDuplicator.CheckedChanged

        Select Case CBox_OutDuplicator.CheckState

            Case CheckState.Checked

                Pnl_Input2.Enabled = False
                If Pnl_Output2.Pnl_Faults.CBOX_BurnoOut.Checked = True Then Pnl_Output2.Pnl_Faults.CBOX_BurnoOut.CheckState = CheckState.Unchecked
                If Pnl_Output2.Pnl_Faults.CBOX_IntFault.Checked = True Then Pnl_Output2.Pnl_Faults.CBOX_IntFault.CheckState = CheckState.Unchecked
                Pnl_Output2.Enabled = False

                Exit Sub

            Case CheckState.Unchecked


            Case Else

                Exit Sub

        End Select

        Pnl_Input2.Enabled = True
        Pnl_Output2.Enabled = True

    End Sub

#End Region

End Class
