' Drives the configuration panel for the two module variants chosen by General.D5000ModelIndex: 3
' lays out one input/output channel and 4 lays out two. Screen values flow into the shared
' D5072.ConfigInfo registers through VarsFromScreen and back through VarsToScreen. Those registers
' are then sent to or read from the module over serial, or written to and read from a binary file
' in one fixed field order. While started, a timer polls input and debug registers every 500 ms
' and refreshes the monitor, fault and logger panels. Printing builds a one-page report:
' BeginPrint creates the fonts, the page handler and its section printers use them, EndPrint
' disposes them, and the page handler and section printers share General.CfgReport.
Imports System.IO
Imports System.Drawing.Printing
Imports CommonDll
Imports CommonDll.General

Public Class Pnl_D5072SD_087_Rev3
    ''' <summary>
    ''' A new PrintDocument is assigned on every print or preview, and the Handles clauses below
    ''' attach to whichever instance the field holds at that moment.
    ''' </summary>
    Private WithEvents Document As PrintDocument
    ''' <summary>
    ''' Eleven slots are declared, but only indexes 0 to 4 are filled in DocBeginPrint and disposed
    ''' in DocEndPrint.
    ''' </summary>
    Private PrintFonts(10) As Font
    Private Page As New Collection
    ''' <summary>
    ''' Rebuilt on every tick by Faults as [internal fault, open input 1], and handed to the logger
    ''' together with Head2Faults, which holds [internal fault, open input 2].
    ''' </summary>
    Private Head1Faults As New ArrayList
    Private Head2Faults As New ArrayList


#Region "Print Configuration"

    ''' <summary>
    ''' Draws one 4-unit report row: the label at x=20, the value at x=130, a vertical divider at
    ''' x=100 and a rule along the row's bottom edge from x=10 to x=190. It then moves top down by
    ''' 4, so successive calls stack rows; starting at 47, three calls leave top at 59.
    ''' </summary>
    Private Sub TextLinePrint(ByVal gr As System.Drawing.Graphics, ByVal font As System.Drawing.Font, ByVal label As String, ByVal text As String, ByRef top As Single)
        ' Format the string.
        Dim drawFormat As New StringFormat()
        ' Draw the formatted string in the current position.
        Dim p As Pen = New Pen(Color.Black, 0.1)

        drawFormat.Alignment = StringAlignment.Near
        gr.DrawLine(p, 100, top, 100, top + 4)
        gr.DrawLine(p, 10, top + 4, 190, top + 4)
        gr.DrawString(label, font, Brushes.Black, 20, top)
        gr.DrawString(text, font, Brushes.Black, 130, top, drawFormat)
        drawFormat.Dispose()
        p.Dispose()
        top += 4
    End Sub

    ''' <summary>
    ''' Same row layout as TextLinePrint, but the value is "Active" or "Inactive", centred on x=150.
    ''' </summary>
    Private Sub FlagLinePrint(ByVal gr As Graphics, ByVal font As System.Drawing.Font, ByVal label As String, ByVal flag As Boolean, ByRef top As Single)
        ' Format the string.
        Dim drawFormat As New StringFormat()
        ' Draw the formatted string in the current position.
        Dim p As Pen = New Pen(Color.Black, 0.1)
        Dim textToPrint As String
        drawFormat.Alignment = StringAlignment.Center
        gr.DrawLine(p, 100, top, 100, top + 4)
        gr.DrawLine(p, 10, top + 4, 190, top + 4)
        gr.DrawString(label, font, Brushes.Black, 20, top)

        If flag Then
            textToPrint = "Active"
        Else
            textToPrint = "Inactive"
        End If
        gr.DrawString(textToPrint, font, Brushes.Black, 150, top, drawFormat)
        drawFormat.Dispose()
        p.Dispose()
        top += 4
    End Sub
    ''' <summary>
    ''' ch must be 1 or 2; any other value leaves InputCfg and input as Nothing. The late-bound
    ''' members are read from whatever InputConfig returns.
    ''' </summary>
    Private Sub PrintInputConfig(ByVal gr As System.Drawing.Graphics, ByVal font As System.Drawing.Font, ByRef top As Single, ByVal ch As UInt16)
        Dim InputCfg As Object = Nothing
        Dim input As Object = Nothing

        If (ch = 1) Then
            InputCfg = Pnl_Input1.InputConfig()
            input = Pnl_Input1
        End If

        If (ch = 2) Then
            InputCfg = Pnl_Input2.InputConfig()
            input = Pnl_Input2
        End If

        ' The section uses its own bold heading font and regular body font, disposing each after
        ' use, instead of the font passed in.
        font = New Font("Arial", 0.9652, FontStyle.Bold, GraphicsUnit.Millimeter)
        ' The heading row shows the id given to the panel in D5072S_init or D5072D_init, for
        ' example "Input 1".
        TextLinePrint(gr, font, input._InputId, "", top)
        font.Dispose()
        font = New Font("Arial", 0.889, FontStyle.Regular, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Sensor connection", InputCfg.SensConnection, top)
        TextLinePrint(gr, font, "In\Out function", InputCfg.InOutFunction, top)
        ' Burnout False prints "Active" and True prints "Inactive".
        Select Case InputCfg.Buronut
            Case False
                TextLinePrint(gr, font, "Burnout", "Active", top)
            Case True
                TextLinePrint(gr, font, "Burnout", "Inactive", top)
        End Select

        ' The cable resistance row appears only when the connection text is exactly "2 wires", so
        ' a 2-wire block has eight rows (32 units) and other connections have seven.
        Select Case InputCfg.SensConnection
            Case "2 wires"
                TextLinePrint(gr, font, "Cable resistance", InputCfg.CableResistance, top)
        End Select
        TextLinePrint(gr, font, "Multiplier", InputCfg.Multiplier, top)
        TextLinePrint(gr, font, "Channel tag", InputCfg.Tag, top)
        ' A blank row separates this block from the next section.
        TextLinePrint(gr, font, "", "", top)
        font.Dispose()

        ' Records that the input section has been printed, in the CfgReport value shared with
        ' DocPagePrint.
        General.CfgReport = 1

    End Sub
    ''' <summary>
    ''' Works like PrintInputConfig for the output panels, and likewise needs ch to be 1 or 2.
    ''' </summary>
    Private Sub PrintOutputsConfig(ByVal gr As System.Drawing.Graphics, ByVal font As System.Drawing.Font, ByRef top As Single, ByVal ch As UInt16)
        Dim OutputCfg As Object = Nothing
        Dim Output As Object = Nothing

        If (ch = 1) Then
            OutputCfg = Pnl_Output1.OutConfiguration()
            Output = Pnl_Output1
        End If

        If (ch = 2) Then
            OutputCfg = Pnl_Output2.OutConfiguration()
            Output = Pnl_Output2
        End If

        font = New Font("Arial", 0.9652, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, Output._OutputId, "", top)
        font.Dispose()
        font = New Font("Arial", 0.889, FontStyle.Regular, GraphicsUnit.Millimeter)

        ' When channel 2 duplicates channel 1, its block holds only the heading, this row and the
        ' trailing blank row; speed and fault rows are skipped.
        If (ch = 2 And CBox_OutDuplicator.Checked = True) Then
            TextLinePrint(gr, font, "Outpt duplication", "Active", top)
        Else
            ' An intSpeed other than 0 or 1 prints no speed row.
            Select Case OutputCfg.intSpeed
                Case 0
                    TextLinePrint(gr, font, "Integration speed", "Slow", top)
                Case 1
                    TextLinePrint(gr, font, "Integration speed", "Fast", top)
            End Select
            font.Dispose()
            font = New Font("Arial", 0.9652, FontStyle.Bold, GraphicsUnit.Millimeter)
            TextLinePrint(gr, font, "Faults conditions", "", top)
            font.Dispose()
            font = New Font("Arial", 0.889, FontStyle.Regular, GraphicsUnit.Millimeter)

            ' Example: FltMask = 5 (bits 0 and 2) on channel 1 prints both the internal fault row
            ' and the burnout row, while on channel 2 the same mask prints only internal fault.
            If OutputCfg.FltMask = 0 Then 'faults are disabled for the selected model.
                TextLinePrint(gr, font, "No fault condition has been selected", "", top)
            Else

                If ch = 1 Then
                    ' In FltMask, as Pnl_Faults sets it, internal fault is bit 0 for either
                    ' channel, and burnout is bit 2 for channel 1 and bit 3 for channel 2.
                    If ((OutputCfg.FltMask >> 0) And &H1) Then
                        TextLinePrint(gr, font, "Internal fault", "Active", top)
                    End If

                    If ((OutputCfg.FltMask >> 2) And &H1) Then
                        TextLinePrint(gr, font, "Burnout", "Active", top)
                    End If

                ElseIf ch = 2 Then
                    If ((OutputCfg.FltMask >> 0) And &H1) Then
                        TextLinePrint(gr, font, "Internal fault", "Active", top)
                    End If
                    If ((OutputCfg.FltMask >> 3) And &H1) Then
                        TextLinePrint(gr, font, "Burnout", "Active", top)
                    End If
                End If
            End If

            ' Inside this Else branch, channel 2 is always un-duplicated, so this row appears for
            ' every channel-2 block that reaches here.
            If (ch = 2 And CBox_OutDuplicator.Checked = False) Then
                TextLinePrint(gr, font, "Outpt duplication", "Inactive", top)
            End If
        End If

        TextLinePrint(gr, font, "", "", top)
        font.Dispose()

        ' Records that the output section has been printed, in the shared CfgReport value.
        General.CfgReport = 2

    End Sub
    ''' <summary>
    ''' Font sizes are given in millimetres; the fonts stay alive for every page and are released
    ''' only in DocEndPrint.
    ''' </summary>
    Private Sub DocBeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Document.BeginPrint
        Dim doc As PrintDocument = CType(sender, PrintDocument)
        PrintFonts(0) = New Font("Arial", 2.032, FontStyle.Bold, GraphicsUnit.Millimeter)
        PrintFonts(1) = New Font("Arial", 1.27, FontStyle.Bold, GraphicsUnit.Millimeter)
        PrintFonts(2) = New Font("Arial", 1.016, FontStyle.Regular, GraphicsUnit.Millimeter)
        PrintFonts(3) = New Font("Arial", 0.889, FontStyle.Regular, GraphicsUnit.Millimeter)
        PrintFonts(4) = New Font("Arial", 0.635, FontStyle.Regular, GraphicsUnit.Millimeter)
    End Sub
    ''' <summary>
    ''' Builds the single report page: the frame and header, then the footer and page number while
    ''' CfgReport is still 0, then the input and output sections stacked downward from the shared
    ''' top position.
    ''' </summary>
    Private Sub DocPagePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Document.PrintPage
        Dim drawFormat As New StringFormat()
        Dim DocName As String = ""
        Dim NumberOfPages As Integer = 0

        DocName = "Model: " + General.BarrierModel
        NumberOfPages = 1
        ' The footer test and the page number below read CfgReport before the section printers set
        ' it to 1 and 2, so this reset makes them treat the page as the first and last of one.
        General.CfgReport = 0

        ' The day is padded to two digits, for example 5 becomes "05".
        Dim printdate As String = CStr(Now.Year) & " " & GetMonthName(Now.Month) & " " & Format(Now.Day, "00")

        ' Printer graphics measure in hundredths of an inch, so scaling by 100/25.4 makes one
        ' drawing unit one millimetre; the 180 by 265 frame below is therefore in millimetres.
        e.Graphics.ScaleTransform(100 / 25.4, 100 / 25.4)
        Dim p As Pen = New Pen(Color.Black, 0.1)

        drawFormat.Alignment = StringAlignment.Center

        Using logo As Bitmap = My.Resources.Resources.FENDALIO_RGB_01
            e.Graphics.DrawImage(logo, 15, 15, 68, 16)
        End Using
        e.Graphics.DrawRectangle(p, 10, 10, 180, 265)
        e.Graphics.DrawLine(p, 10, 35, 190, 35)
        e.Graphics.DrawLine(p, 10, 47, 190, 47)
        e.Graphics.DrawString("Configuration Report", PrintFonts(0), Brushes.Black, 90, 20)
        e.Graphics.DrawString(DocName, PrintFonts(1), Brushes.Black, 20, 38)
        e.Graphics.DrawString("Serial: ................", PrintFonts(1), Brushes.Black, 80, 38)
        e.Graphics.DrawString("Date: " + printdate, PrintFonts(3), Brushes.Black, 150, 40)

        ' With NumberOfPages = 1 and CfgReport = 0 this is always true, so the notes and signature
        ' boxes are drawn at the foot of the page.
        If General.CfgReport = NumberOfPages - 1 Then
            e.Graphics.DrawLine(p, 10, 257, 190, 257)
            e.Graphics.DrawLine(p, 10, 265, 190, 265)
            e.Graphics.DrawLine(p, 10, 275, 190, 275)
            e.Graphics.DrawLine(p, 100, 257, 100, 275)
            e.Graphics.DrawString("Notes:", PrintFonts(3), Brushes.Black, 13, 245)
            e.Graphics.DrawString("Configured by:", PrintFonts(3), Brushes.Black, 13, 259)
            e.Graphics.DrawString("Configured for:", PrintFonts(3), Brushes.Black, 103, 259)
            e.Graphics.DrawString("Example Instruments srl" + ControlChars.Cr + ControlChars.Lf _
                              + "Via Esempio, 1 | 00000 Example City" + ControlChars.Cr + ControlChars.Lf _
                              + "phone +00 000 0000000 - fax +00 000 0000001 - web: " _
                              + "www.instruments.example", PrintFonts(4), Brushes.Black, New RectangleF(102.5, 265, 90, 15), drawFormat)
        End If

        e.Graphics.DrawString("Page " + CStr(General.CfgReport + 1) + " of " + CStr(NumberOfPages), PrintFonts(3), Brushes.Black, 90, 278)

        ' Sections start on the header's lower rule at 47 mm, and each printer advances top by 4
        ' mm per row.
        Dim top As Single = 47
        PrintInputConfig(e.Graphics, PrintFonts(3), top, 1)

        ' Channel 2 sections are printed only for model index 4.
        If General.D5000ModelIndex = 4 Then 'D5072D
            PrintInputConfig(e.Graphics, PrintFonts(3), top, 2)
        End If

        PrintOutputsConfig(e.Graphics, Me.Font, top, 1)

        If General.D5000ModelIndex = 4 Then 'D5072D
            PrintOutputsConfig(e.Graphics, PrintFonts(3), top, 2)
        End If

        ' The report is always a single page.
        e.HasMorePages = False
        drawFormat.Dispose()
        p.Dispose()
    End Sub
    Private Sub DocEndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Document.EndPrint
        Page.Clear()
        PrintFonts(0).Dispose()
        PrintFonts(1).Dispose()
        PrintFonts(2).Dispose()
        PrintFonts(3).Dispose()
        PrintFonts(4).Dispose()
    End Sub
    ''' <summary>
    ''' Printing runs synchronously through the BeginPrint, PrintPage and EndPrint handlers before
    ''' the document is disposed.
    ''' </summary>
    Public Sub DocPrint()
        Dim dlg As New PrintDialog
        dlg.AllowSomePages = True
        dlg.AllowCurrentPage = False
        dlg.AllowPrintToFile = False
        dlg.AllowSelection = False
        dlg.ShowNetwork = True
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Document = New PrintDocument()
            Document.PrinterSettings = dlg.PrinterSettings
            ' A ToPage of 0 is widened to Integer.MaxValue, so a page range left open covers every
            ' page.
            If Document.PrinterSettings.ToPage = 0 Then
                Document.PrinterSettings.ToPage = Integer.MaxValue
            End If
            Document.Print()
            Document.Dispose()
        End If
        dlg.Dispose()
    End Sub
    ''' <summary>
    ''' The preview is a modal dialog 20 pixels narrower and shorter than parent and aligned with
    ''' its left edge. It renders through the same print handlers, and the document is disposed once
    ''' the dialog closes.
    ''' </summary>
    Public Sub DocPreview(ByVal parent As Form)
        Dim dlg As New PrintPreviewDialog
        Document = New PrintDocument()
        dlg.Document = Document
        dlg.Width = parent.Width - 20
        dlg.Height = parent.Height - 20
        dlg.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        dlg.Left = parent.Left
        dlg.ShowDialog()
        dlg.Dispose()
        Document.Dispose()
    End Sub

#End Region

#Region "Read & Write - Serial & File"
    ''' <summary>
    ''' Disables the panel while VarsToScreen copies the current registers into the controls; it
    ''' always reports success.
    ''' </summary>
    Public Function ReadFromSerial() As Boolean
        Enabled = False
        VarsToScreen()
        Enabled = True
        Return True
    End Function
    ''' <summary>
    ''' Sends the configuration registers with ConfigInfo.Write and re-enables the panel on both the
    ''' success and the failure path.
    ''' </summary>
    Public Function WriteToSerial() As Boolean
        Enabled = False
        'Base Module
        If Not D5072.ConfigInfo.Write() Then
            Enabled = True
            Return False
        End If
        Enabled = True
        Return True
    End Function

    ''' <summary>
    ''' Fields are read in exactly the order WriteToFile writes them, so adding or moving a field
    ''' needs the same change in both. Any exception returns False, and fields read before the
    ''' failure keep their new values.
    ''' </summary>
    Public Function ReadFromFile(ByVal br As BinaryReader) As Boolean
        Try
            D5072.ConfigInfo.Configurator.ReadFromFile(br)
            D5072.ConfigInfo.Ch1_SensFamily.ReadFromFile(br)
            D5072.ConfigInfo.Ch1_SensCfg.ReadFromFile(br)
            D5072.ConfigInfo.Ch1_SensType.ReadFromFile(br)
            D5072.ConfigInfo.Ch1_BrnoutDisable.ReadFromFile(br)
            D5072.ConfigInfo.Ch1Tag.ReadFromFile(br)
            D5072.ConfigInfo.Ch2_SensFamily.ReadFromFile(br)
            D5072.ConfigInfo.Ch2_SensCfg.ReadFromFile(br)
            D5072.ConfigInfo.Ch2_SensType.ReadFromFile(br)
            D5072.ConfigInfo.Ch2_BrnoutDisable.ReadFromFile(br)
            D5072.ConfigInfo.Ch2Tag.ReadFromFile(br)
            D5072.ConfigInfo.Custom_Family.ReadFromFile(br)
            D5072.ConfigInfo.Custom_Tmin.ReadFromFile(br)
            D5072.ConfigInfo.Custom_Tmax.ReadFromFile(br)
            D5072.ConfigInfo.Custom_TStep.ReadFromFile(br)
            D5072.ConfigInfo.Custom_MinSpan.ReadFromFile(br)
            ' If 40 bytes or fewer remain, the custom table is taken as absent; this pairs with
            ' WriteToFile, which omits the table when its value is Nothing.
            If br.BaseStream.Length - br.BaseStream.Position > 40 Then
                D5072.ConfigInfo.Custom_Values.ReadFromFile(br)
            End If
            D5072.ConfigInfo.Out1_Speed.ReadFromFile(br)
            D5072.ConfigInfo.Out1_FltMask.ReadFromFile(br)
            D5072.ConfigInfo.Out2_Speed.ReadFromFile(br)
            D5072.ConfigInfo.Out2_FltMask.ReadFromFile(br)
            D5072.ConfigInfo.InToAO1.ReadFromFile(br)
            D5072.ConfigInfo.InTOAO2.ReadFromFile(br)
            D5072.ConfigInfo.Ch1_RTD_Mult.ReadFromFile(br)
            D5072.ConfigInfo.Ch2_RTD_Mult.ReadFromFile(br)

        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Writes every field in the order ReadFromFile expects. On success the writer is closed, so
    ''' the caller cannot write after it, and the confirmation message appears; an exception returns
    ''' False with no message.
    ''' </summary>
    Public Function WriteToFile(ByVal bw As BinaryWriter) As Boolean
        Try

            D5072.ConfigInfo.Configurator.WriteToFile(bw)
            D5072.ConfigInfo.Ch1_SensFamily.WriteToFile(bw)
            D5072.ConfigInfo.Ch1_SensCfg.WriteToFile(bw)
            D5072.ConfigInfo.Ch1_SensType.WriteToFile(bw)
            D5072.ConfigInfo.Ch1_BrnoutDisable.WriteToFile(bw)
            D5072.ConfigInfo.Ch1Tag.WriteToFile(bw)
            D5072.ConfigInfo.Ch2_SensFamily.WriteToFile(bw)
            D5072.ConfigInfo.Ch2_SensCfg.WriteToFile(bw)
            D5072.ConfigInfo.Ch2_SensType.WriteToFile(bw)
            D5072.ConfigInfo.Ch2_BrnoutDisable.WriteToFile(bw)
            D5072.ConfigInfo.Ch2Tag.WriteToFile(bw)
            D5072.ConfigInfo.Custom_Family.WriteToFile(bw)
            D5072.ConfigInfo.Custom_Tmin.WriteToFile(bw)
            D5072.ConfigInfo.Custom_Tmax.WriteToFile(bw)
            D5072.ConfigInfo.Custom_TStep.WriteToFile(bw)
            D5072.ConfigInfo.Custom_MinSpan.WriteToFile(bw)
            If (IsNothing(D5072.ConfigInfo.Custom_Values.value) = False) Then
                D5072.ConfigInfo.Custom_Values.WriteToFile(bw)
            End If
            D5072.ConfigInfo.Out1_Speed.WriteToFile(bw)
            D5072.ConfigInfo.Out1_FltMask.WriteToFile(bw)
            D5072.ConfigInfo.Out2_Speed.WriteToFile(bw)
            D5072.ConfigInfo.Out2_FltMask.WriteToFile(bw)
            D5072.ConfigInfo.InToAO1.WriteToFile(bw)
            D5072.ConfigInfo.InTOAO2.WriteToFile(bw)
            D5072.ConfigInfo.Ch1_RTD_Mult.WriteToFile(bw)
            D5072.ConfigInfo.Ch2_RTD_Mult.WriteToFile(bw)
            bw.Close()
        Catch ex As Exception
            Return False
        End Try
        MsgBox("File created successful", MsgBoxStyle.Information, "Example Instruments " + BarrierModel)
        Return True
    End Function

    ''' <summary>
    ''' Clears the modified marker and file name, copies the screen into the registers, and then
    ''' writes the configuration and stores it to EEPROM.
    ''' </summary>
    Public Function WriteToModule() As Boolean
        Star = False
        ModuleFileName = ""
        MainForm.UpdateTitle()
        VarsFromScreen()

        If Not ConfigWriteToSerial() Then
            ASCII.MsgError("Communication Error")
            Return (False)
        Else
            Return (True)
        End If
    End Function
    ''' <summary>
    ''' ReadModule is set only when every read in ConfigReadFromSerial succeeds.
    ''' </summary>
    Public Function ReadFromModule() As Boolean
        Star = False
        ModuleFileName = ""
        MainForm.UpdateTitle()
        If Not ConfigReadFromSerial() Then
            ASCII.MsgError("Communication Error")
            Return (False)
        Else
            ReadModule = True
            Return (True)
        End If
    End Function
    Public Sub Load_Module()
        ModuleFileName = ""
        ReadModule = True
        Star = True
    End Sub

    Public Sub Load_ModuleD5072S()
        General.D5000ModelIndex = 3
        ModuleFileName = ""
        ReadModule = True
        ClickCloseBtn = False
        Star = True
    End Sub

    Public Sub Load_ModuleD5072D()
        General.D5000ModelIndex = 4
        ModuleFileName = ""
        Star = False
        ReadModule = True
        ClickCloseBtn = False
        Star = True
    End Sub

    ''' <summary>
    ''' Each step runs only if the one before succeeded. The last step copies the registers to the
    ''' screen, so the panels change only after all reads succeed. The Boolean result is returned as
    ''' Object, so callers test it late-bound.
    ''' </summary>
    Public Function ConfigReadFromSerial() As Object
        If Not ModbusInfo2.ReadSerial() Then Return False
        If Not ModbusCfg.ReadSerial() Then Return False
        If Not D5072.ConfigInfo.Read() Then Return False
        If Not D5072.CalibInfo.Read() Then Return False
        If Not ReadFromSerial() Then Return False
        Return True
    End Function

    Public Function ConfigWriteToSerial() As Object
        ' The EEPROM store follows only a successful configuration write.
        If Not WriteToSerial() Then Return False
        If Not D5072.EepromStore.Write() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Writes only the Modbus settings, without touching the configuration or EEPROM.
    ''' </summary>
    Public Function ModBusWriteToSerial() As Object
        If Not ModbusCfg.WriteSerial() Then Return False
        Return True
    End Function
    Public Function CalibReadFromSerial() As Object
        If Not ReadFromSerialCalibration() Then Return False
        Return True
    End Function
    Public Function CalibWriteToSerial() As Object
        If Not WriteToSerialCalibration() Then Return False
        Return True
    End Function
    Public Function DebugWriteToSerial() As Object
        Return True
    End Function
    Public Function DebugReadFromSerial() As Object
        If Not ReadFromSerialDebug() Then Return False
        Return True
    End Function
    ''' <summary>
    ''' This function and the three after it make no device access and always return True, so the
    ''' calibration and debug wrappers above always report success.
    ''' </summary>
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
    ''' Used after a file has been loaded into the registers: it refreshes the panels and title and
    ''' sets Star, which lets OnAnyChange mark later edits.
    ''' </summary>
    Public Sub ReadFromFile()
        VarsToScreen()
        MainForm.UpdateTitle()
        Star = True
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

#End Region

#Region "CUSTOM INITIALITAZION ON FORM LOAD"

    ''' <summary>
    ''' SkipAllEvents is held True for the whole layout and initialisation, so code that checks it
    ''' can ignore the changes made here.
    ''' </summary>
    Private Sub Pnl_D5072_Rev3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'PROTECT
        GlobalVars.SkipAllEvents = True

        'TAB HIDDEN
        GlobalVars.TabArrD5000.Clear()

        HideTabPageD5000(Tab_Inputs_Debug)
        HideTabPageD5000(Tab_Monitor_Debug)

        ' Model 4 gets a two-column layout. D5072S_init must run before D5072D_init, because the
        ' latter re-enables the channel-2 debug groups that the former disables. Model 3 centres a
        ' single column and hides every channel-2 control. Any other index gets no layout and no
        ' panel initialisation.
        Select Case General.D5000ModelIndex
            Case 4
                Pnl_Input1.Location = New System.Drawing.Point(30, 3)
                Pnl_Input2.Location = New System.Drawing.Point(382, 3)
                GB_COMMON_PARAMETERS.Location = New System.Drawing.Point(30, 333)
                Pnl_Output1.Location = New System.Drawing.Point(30, 168)
                Pnl_Output2.Location = New System.Drawing.Point(382, 168)

                Pnl_Monitor.GB_CH1_MONITOR.Location = New System.Drawing.Point(74, 4)
                Pnl_Monitor.GB_CH2_MONITOR.Location = New System.Drawing.Point(391, 4)
                Pnl_Monitor.GB_CUMULATIVE_FAULTS.Location = New System.Drawing.Point(74, 142)
                GB_Duplicator.Location = New System.Drawing.Point(382, 333)
                Pnl_Input2.Visible = True
                Pnl_Output2.Visible = True
                GB_Duplicator.Visible = True
                D5072S_init()
                D5072D_init()
            Case 3
                Pnl_Input1.Location = New System.Drawing.Point(214, 3)
                Pnl_Output1.Location = New System.Drawing.Point(214, 168)
                GB_COMMON_PARAMETERS.Location = New System.Drawing.Point(214, 333)
                Pnl_Monitor.GB_CH2_MONITOR.Visible = False
                Pnl_Monitor.GB_CUMULATIVE_FAULTS.Location = New System.Drawing.Point(233, 142)
                Pnl_Monitor.GB_CH1_MONITOR.Location = New System.Drawing.Point(233, 4)
                Pnl_Input2.Visible = False
                Pnl_Output2.Visible = False
                GB_Duplicator.Visible = False
                D5072S_init()
        End Select

        CustomEvents()

        'GO AHEAD
        GlobalVars.SkipAllEvents = False
    End Sub

    ''' <summary>
    ''' Stores the owning form in GlobalVars.MainForm, which the rest of the panel uses for title,
    ''' status and menu updates.
    ''' </summary>
    Public Sub New(ByVal frm As Form)

        ' This call is required by the Windows Form Designer.
        GlobalVars.SkipAllEvents = True
        InitializeComponent()
        GlobalVars.MainForm = frm
        ' Add any initialization after the InitializeComponent() call.
        GlobalVars.SkipAllEvents = False
    End Sub

#End Region

#Region "USER ROLE SETTINGS"
    ''' <summary>
    ''' Only ENGINEERING grants editing; PRODUCTION and any other role leave every group disabled.
    ''' The channel-2 panels also stay disabled while output duplication is checked.
    ''' </summary>
    Public Sub UserRole(ByVal role As General.SessionRoleEnum)
        Dim access As Boolean = False
        Select Case role
            Case SessionRoleEnum.PRODUCTION
                access = False

            Case SessionRoleEnum.ENGINEERING
                access = True

        End Select

        Pnl_Input1.Enabled = access
        Pnl_Input2.Enabled = access And Not CBox_OutDuplicator.Checked
        Pnl_Output1.Enabled = access
        Pnl_Output2.Enabled = access And Not CBox_OutDuplicator.Checked
        GB_Duplicator.Enabled = access
        GB_COMMON_PARAMETERS.Enabled = access
        Refresh()
    End Sub

#End Region

#Region "TAB HANDLING"

    ''' <summary>
    ''' The page is appended to TabArrD5000 before it leaves the tab control, so its list index is
    ''' the order in which it was hidden.
    ''' </summary>
    Public Sub HideTabPageD5000(ByVal tabPage As TabPage)
        GlobalVars.Tab = tabPage
        ' store the tabpage in the collection and add the index value
        GlobalVars.TabArrD5000.Add(GlobalVars.Tab)
        TabControl1.TabPages.Remove(tabPage)
    End Sub

    ''' <summary>
    ''' ShowTab is an index into TabArrD5000, and the restored page is added at the end of the tab
    ''' strip.
    ''' </summary>
    Public Sub UnHideTabPageD5000(ByVal ShowTab As Int32)
        'This assumes you know the index value of the tabpage
        TabControl1.TabPages.Add(GlobalVars.TabArrD5000(ShowTab))
    End Sub

#End Region

#Region "CUSTOM EVENTS"

    Private Sub CustomEvents()
        AddHandler Pnl_Input1.OnAnyChange, AddressOf Pnl_Input1.Pnl_OnAnyChange
        RemoveHandler Pnl_Input1.OnAnyChange, AddressOf Pnl_Input1.Pnl_OnAnyChange
        AddHandler Pnl_Input2.OnAnyChange, AddressOf Pnl_Input2.Pnl_OnAnyChange
        RemoveHandler Pnl_Input2.OnAnyChange, AddressOf Pnl_Input2.Pnl_OnAnyChange
        AddHandler Pnl_Output2.OnAnyChange, AddressOf Pnl_Output2.Pnl_OnAnyChange
        RemoveHandler Pnl_Output2.OnAnyChange, AddressOf Pnl_Output2.Pnl_OnAnyChange
        AddHandler Pnl_Output1.OnAnyChange, AddressOf Pnl_Output1.Pnl_OnAnyChange
        RemoveHandler Pnl_Output1.OnAnyChange, AddressOf Pnl_Output1.Pnl_OnAnyChange
        AddHandler Pnl_IntegrationSpeed1.OnAnyChange, AddressOf Pnl_IntegrationSpeed1.Pnl_OnAnyChange
        RemoveHandler Pnl_IntegrationSpeed1.OnAnyChange, AddressOf Pnl_IntegrationSpeed1.Pnl_OnAnyChange
    End Sub

    ''' <summary>
    ''' Marks the configuration as modified only when Star is set and the panel is hosted, so
    ''' changes made while loading or before docking do not flag the title.
    ''' </summary>
    Private Sub OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pnl_Output2.OnAnyChange, Pnl_Output1.OnAnyChange, Pnl_Input2.OnAnyChange, Pnl_Input1.OnAnyChange, Pnl_IntegrationSpeed1.OnAnyChange
        'COMMON FOR ALL DEVICES!!
        If General.Star = True Then
            If Not (IsNothing(Parent)) Then
                AnyChange = True
                MainForm.UpdateTitle()
            End If
        End If
    End Sub

#End Region

#Region "D5072S"
    ''' <summary>
    ''' The ids set here are the headings the report prints for channel 1. Channel-2 debug groups
    ''' start disabled, and D5072D_init re-enables them for model 4.
    ''' </summary>
    Private Sub D5072S_init()
        Pnl_Input1._Parent = Me
        Pnl_Output1._Parent = Me
        Pnl_Output1.Pnl_Faults._Parent = Me
        Pnl_Logger._Parent = Me

        Pnl_Input1.Initialization()
        Pnl_Input1._InputId = "Input 1"
        Pnl_Output1._OutputId = "Output1"
        Pnl_Output1.Pnl_Faults._OutputId = "Ch1"

        Pnl_Input_Debug.GB_IN2_Calib.Enabled = False
        Pnl_Input_Debug.GB_OUT2_DEBUG_CAL.Enabled = False

    End Sub

#End Region

#Region "D5072D"
    ''' <summary>
    ''' Mirrors D5072S_init for channel 2 and must run after it.
    ''' </summary>
    Private Sub D5072D_init()
        Pnl_Input2._Parent = Me
        Pnl_Output2._Parent = Me
        Pnl_Output2.Pnl_Faults._Parent = Me
        Pnl_Input2.Initialization()
        Pnl_Input2._InputId = "Input 2"
        Pnl_Output2._OutputId = "Output2"
        Pnl_Output2.Pnl_Faults._OutputId = "Ch2"

        Pnl_Input_Debug.GB_IN2_Calib.Enabled = True
        Pnl_Input_Debug.GB_OUT2_DEBUG_CAL.Enabled = True
    End Sub
#End Region

#Region "D5072 TICK FUNCTIONS"
    ''' <summary>
    ''' Called once per timer tick after the tick handler's own input read. Faults must run before
    ''' the logger call because it fills the two lists the logger receives. For model 3, Head2 never
    ''' runs, so the channel-2 text passed to the logger is whatever that control already holds.
    ''' </summary>
    Friend Sub OnTickEvents()
        D5072.InputInfo.Read()
        D5072.DebugInfo.Read()

        Select Case General.D5000ModelIndex
            Case 3 'D5072S
                Head1()
            Case 4 'D5072D
                Head1()
                Head2()
        End Select

        Faults()

        If (DataRegCompleted = False) Then
            If (DataRegCompleted = False) Then
                Pnl_Logger.Data_Registration(Head1Faults, Head2Faults, Pnl_Monitor.TXT_IN1_MEAS_VALUE.Text, Pnl_Monitor.TXT_IN2_MEAS_VALUE.Text)
            End If
        End If

        If General.DebugMode Then
            MonitorDebug()
        End If
    End Sub

    ''' <summary>
    ''' Splits the debug fault word into one indicator per bit: bits 0 to 5, then 8 to 12. For
    ''' example, a value of &amp;H801 sets only FLT_INT_ID (bit 0) and FLT_IN1_OPEN_BURNOUT (bit
    ''' 11).
    ''' </summary>
    Private Sub MonitorDebug()
        'MONITOR DEBUG_START
        Pnl_Monitor_Debug.FLT_INT_ID._Stauts = (D5072.DebugInfo.Fault.value >> 0) And &H1
        Pnl_Monitor_Debug.FLT_HEAD1_COMM._Stauts = (D5072.DebugInfo.Fault.value >> 1) And &H1
        Pnl_Monitor_Debug.FLT_HEAD2_COMM._Stauts = (D5072.DebugInfo.Fault.value >> 2) And &H1
        Pnl_Monitor_Debug.FLT_EEPROM_COMM._Stauts = (D5072.DebugInfo.Fault.value >> 3) And &H1
        Pnl_Monitor_Debug.FLT_HEAD1_CFG._Stauts = (D5072.DebugInfo.Fault.value >> 4) And &H1
        Pnl_Monitor_Debug.FLT_HEAD2_CFG._Stauts = (D5072.DebugInfo.Fault.value >> 5) And &H1
        Pnl_Monitor_Debug.FLT_OUTPUT1_CFG._Stauts = (D5072.DebugInfo.Fault.value >> 8) And &H1
        Pnl_Monitor_Debug.FLT_OUTPUT2_CFG._Stauts = (D5072.DebugInfo.Fault.value >> 9) And &H1
        Pnl_Monitor_Debug.FLT_WRONG_COMMAND._Stauts = (D5072.DebugInfo.Fault.value >> 10) And &H1
        Pnl_Monitor_Debug.FLT_IN1_OPEN_BURNOUT._Stauts = (D5072.DebugInfo.Fault.value >> 11) And &H1
        Pnl_Monitor_Debug.FLT_IN2_OPEN_BURNOUT._Stauts = (D5072.DebugInfo.Fault.value >> 12) And &H1

        Pnl_Input_Debug.TXT__VirtualOut1.Text = ToStringFormatNoSens(D5072.DebugInfo.AOut_OutVal_1.value, 2, 0)
        ' These per-item reads refresh the values that the labels below display.
        D5072.DebugInfo.HeadFaults_1.Read(1)
        D5072.DebugInfo.Head1_OK.Read(1)
        D5072.DebugInfo.SerialCommOk.Read(1)
        D5072.DebugInfo.SerialFltCnt.Read(1)

        Pnl_Monitor_Debug.LBL_Mbus_flt_cnt.Text = CStr(D5072.DebugInfo.MBusFltCnt.value)
        Pnl_Monitor_Debug.LBL_Modbus_OK_cnt.Text = CStr(D5072.DebugInfo.MBusCommOk.value)
        Pnl_Monitor_Debug.LBL_Serial_flt_cnt.Text = CStr(D5072.DebugInfo.SerialFltCnt.value)
        Pnl_Monitor_Debug.LBL_Serial_Ok_cnt.Text = CStr(D5072.DebugInfo.SerialCommOk.value)

        ' Case Else covers model 4 and any index other than 3 or 5, reading and showing the head-2
        ' counters and the second virtual output.
        Select Case General.D5000ModelIndex
            Case 3, 5 'D5072S, D5061

                Pnl_Monitor_Debug.LBL_HEAD1_FAULTS.Text = CStr(D5072.DebugInfo.HeadFaults_1.value)
                Pnl_Monitor_Debug.LBL_HEAD1_OK.Text = CStr(D5072.DebugInfo.Head1_OK.value)
                Pnl_Monitor_Debug.LBL_HEAD2_OK.Text = "N.A."
                Pnl_Monitor_Debug.LBL_HEAD2_FAULTS.Text = "N.A."

            Case Else
                D5072.DebugInfo.HeadFaults_2.Read(1)
                D5072.DebugInfo.Head2_OK.Read(1)

                Pnl_Monitor_Debug.LBL_HEAD1_FAULTS.Text = CStr(D5072.DebugInfo.HeadFaults_1.value)
                Pnl_Monitor_Debug.LBL_HEAD1_OK.Text = CStr(D5072.DebugInfo.Head1_OK.value)
                Pnl_Monitor_Debug.LBL_HEAD2_OK.Text = CStr(D5072.DebugInfo.Head2_OK.value)
                Pnl_Monitor_Debug.LBL_HEAD2_FAULTS.Text = CStr(D5072.DebugInfo.HeadFaults_2.value)


                Pnl_Input_Debug.TXT__VirtualOut2.Text = ToStringFormatNoSens(D5072.DebugInfo.AOut_OutVal_2.value, 2, 0)

        End Select
        'MONITOR DEBUG_END

    End Sub
#End Region

#Region "MONITOR SCREEN"
    Private Sub Head1()

        Pnl_Monitor.LBL_Head1_Value.Text = "[Ω]"
        Pnl_Monitor.TXT_IN1_MEAS_VALUE.Text = ToStringFormatNoSens(D5072.InputInfo.Ch1_SensValue.value, 2, 1)
        Pnl_Monitor.TXT__VIRTUAL_OUT1.Text = ToStringFormatNoSens(D5072.DebugInfo.AOut_OutVal_1.value, 2, 0)
        ' The debug field receives the raw sensor value through implicit conversion, not the
        ' formatted text shown on the monitor.
        Pnl_Input_Debug.TXT_IN1_VIRTUAL_VALUE.Text = D5072.InputInfo.Ch1_SensValue.value
        Pnl_Monitor.LBL_Out1.Text = "[Ω]"

    End Sub

    Private Sub Head2()

        Pnl_Monitor.LBL_Head2_Value.Text = "[Ω]"
        Pnl_Monitor.TXT_IN2_MEAS_VALUE.Text = ToStringFormatNoSens(D5072.InputInfo.Ch2_SensValue.value, 2, 1)
        Pnl_Monitor.TXT__VIRTUAL_OUT2.Text = ToStringFormatNoSens(D5072.DebugInfo.AOut_OutVal_2.value, 2, 0)
        Pnl_Input_Debug.TXT_IN2_VIRTUAL_VALUE.Text = D5072.InputInfo.Ch2_SensValue.value
        Pnl_Monitor.LBL_Out2.Text = "[Ω]"

    End Sub

    ''' <summary>
    ''' Bits 0 to 3 of the cumulative fault word drive four indicators. The lists are cleared and
    ''' rebuilt from those indicators each call, so they never hold entries from an earlier tick.
    ''' </summary>
    Private Sub Faults()

        Pnl_Monitor.CUM_FLT_INT._Stauts = (D5072.DebugInfo.CumulativeFault.value >> 0) And &H1
        Pnl_Monitor.CUM_FLT_CFG._Stauts = (D5072.DebugInfo.CumulativeFault.value >> 1) And &H1
        Pnl_Monitor.CUM_FLT_IN_OPN_1._Stauts = (D5072.DebugInfo.CumulativeFault.value >> 2) And &H1
        Pnl_Monitor.CUM_FLT_IN_OPN_2._Stauts = (D5072.DebugInfo.CumulativeFault.value >> 3) And &H1

        Head1Faults.Clear()
        Head2Faults.Clear()
        Head1Faults.Add(Pnl_Monitor.CUM_FLT_INT._Stauts)
        Head1Faults.Add(Pnl_Monitor.CUM_FLT_IN_OPN_1._Stauts)
        Head2Faults.Add(Pnl_Monitor.CUM_FLT_INT._Stauts)
        Head2Faults.Add(Pnl_Monitor.CUM_FLT_IN_OPN_2._Stauts)

    End Sub
#End Region

#Region "VARIABLES FROM SCREEN"
    ''' <summary>
    ''' The temperature-scale menu's calls, as on Pnl_D5072_Rev3. This panel shows no
    ''' temperature, so a change of scale changes nothing on it.
    ''' </summary>
    Public Sub VarsFromScreen_Input1()
        ' Refreshing one input runs the whole per-model copy, so this also rewrites the output-1,
        ' custom-sensor and alarm-1 registers.
        VarsFromScreen_D5072S()
    End Sub

    Public Sub VarsFromScreen_Input2()
        VarsFromScreen_D5072D()
    End Sub

    Public Sub CelsiusScale()
    End Sub

    Public Sub FahrenheitScale()
    End Sub

    ''' <summary>
    ''' Model 3 copies channel 1 and then zeroes every channel-2 register, so a stale second channel
    ''' is never sent. Model 4 copies both channels. faultOnBus runs last in every case, and for any
    ''' other index it is the only step and stores 0.
    ''' </summary>
    Public Sub VarsFromScreen()

        Select Case General.D5000ModelIndex
            Case 3 'D5072S

                VarsFromScreen_D5072S()
                Clean_Channel2_Registers()

            Case 4 'D5072D

                VarsFromScreen_D5072S()
                VarsFromScreen_D5072D()

        End Select

        faultOnBus()

    End Sub


    ''' <summary>
    ''' Combines the fault masks of the visible outputs with a bitwise Or. For example, mask 5 on
    ''' output 1 and 9 on output 2 give FltOnBus = 13. For model 3, f2 stays 0, so the result is
    ''' output 1's mask.
    ''' </summary>
    Private Sub faultOnBus()
        Dim f1, f2 As UInt16

        f1 = 0
        f2 = 0

        Select Case General.D5000ModelIndex
            Case 3 'D5072S
                If Pnl_Output1.Pnl_Faults._FaultMask <> 0 Then
                    f1 += Pnl_Output1.Pnl_Faults._FaultMask
                End If

            Case 4 'D5072D
                If Pnl_Output1.Pnl_Faults._FaultMask <> 0 Then
                    f1 += Pnl_Output1.Pnl_Faults._FaultMask
                End If

                If Pnl_Output2.Pnl_Faults._FaultMask <> 0 Then
                    f2 += Pnl_Output2.Pnl_Faults._FaultMask
                End If

        End Select

        D5072.ConfigInfo.FltOnBus.value = f1 Or f2

    End Sub

    ''' <summary>
    ''' Copies channel-1 input, common, custom-sensor and output-1 settings into ConfigInfo, writes
    ''' fixed values into the output and input scale, range and fault registers, and finally zeroes
    ''' the alarm-1 registers.
    ''' </summary>
    Private Sub VarsFromScreen_D5072S()

        D5072.ConfigInfo.Ch1_SensFamily.value = Pnl_Input1._SensorFamily
        D5072.ConfigInfo.Ch1_SensCfg.value = Pnl_Input1.GetSensorConnection(Pnl_Input1._SensorConnection)
        D5072.ConfigInfo.Ch1_SensType.value = Pnl_Input1.getSensor()
        D5072.ConfigInfo.Ch1_CjnComp.value = Pnl_Input1._ColdJunctionSource
        D5072.ConfigInfo.Ch1Tag.value = Pnl_Input1._Tag
        D5072.ConfigInfo.Ch1_RTD_Mult.value = Pnl_Input1._Multiplier
        D5072.ConfigInfo.Ch1_Sens2W_CORR.value = Pnl_Input1._Offset


        D5072.ConfigInfo.IntSpeed.value = Pnl_IntegrationSpeed1._IntegrationSpeed

        D5072.ConfigInfo.Ch1_CjnFixVal.value = Pnl_Input1._ColdJunctionReference
        D5072.ConfigInfo.Ch1_Sens2W_CORR.value = Pnl_Input1._Offset
        D5072.ConfigInfo.Ch1_CjExtType.value = Pnl_Input1._ColdJunctionExternal
        D5072.ConfigInfo.Ch1_DampFactor.value = 0
        D5072.ConfigInfo.Ch1_BrnoutDisable.value = Pnl_Input1._BurnoutType

        D5072.ConfigInfo.Custom_Family.value = Me.Pnl_Custom._SensorFamily
        ' Custom temperatures are stored multiplied by 100 (1000/10), so a Tmin of 25 is stored as
        ' 2500; VarsToScreen_D5072S divides them back.
        D5072.ConfigInfo.Custom_Tmin.value = CType((Me.Pnl_Custom._Tmin * 1000 / 10), Int64)
        D5072.ConfigInfo.Custom_Tmax.value = CType(Me.Pnl_Custom._Tmax * 1000 / 10, Int64)
        D5072.ConfigInfo.Custom_TStep.value = CType(Me.Pnl_Custom._TStep * 1000 / 10, Int64)

        D5072.ConfigInfo.Custom_Values.value = Me.Pnl_Custom._Tbl_Values
        'Output write
        If Pnl_Output1.Pnl_IntegrationSpeed._IntegrationSpeed = 0 Then
            D5072.ConfigInfo.Out1_Speed.value = 1
        Else
            D5072.ConfigInfo.Out1_Speed.value = 0
        End If
        D5072.ConfigInfo.Out1_DownScale.value = 0
        D5072.ConfigInfo.Out1_UpScale.value = 42000

        D5072.ConfigInfo.Out1_URange.value = 0
        D5072.ConfigInfo.Out1_ORange.value = 42000
        D5072.ConfigInfo.Out1_FaultValue.value = 45000
        D5072.ConfigInfo.Out1_SinkSource.value = 1
        D5072.ConfigInfo.In1_DownScale.value = 0
        D5072.ConfigInfo.In1_UpScale.value = 420000

        D5072.ConfigInfo.Out1_Damp.value = 0
        D5072.ConfigInfo.Out1_FltMask.value = Pnl_Output1.Pnl_Faults._FaultMask

        ' @@@ EDIT INPUT TO OUT FUNCTION
        Select Case D5072.ConfigInfo.Ch1_SensType.value
            Case 40
                D5072.ConfigInfo.InToAO1.value = Pnl_Output1.Get_AO_Function("Value1")
            Case 41
                D5072.ConfigInfo.InToAO1.value = Pnl_Output1.Get_AO_Function("Value1")
            Case 44
                D5072.ConfigInfo.InToAO1.value = Pnl_Output1.Get_AO_Function("Temp1")
        End Select
        Clean_Alarm1_Registers()

    End Sub

    ''' <summary>
    ''' Copies the channel-2 input and output-2 settings into ConfigInfo, using the same fixed
    ''' output and input scale values and inverted speed coding as channel 1.
    ''' </summary>
    Private Sub VarsFromScreen_D5072D()

        D5072.ConfigInfo.Ch2_SensFamily.value = Pnl_Input2._SensorFamily
        D5072.ConfigInfo.Ch2_SensCfg.value = Pnl_Input2.GetSensorConnection(Pnl_Input2._SensorConnection)
        D5072.ConfigInfo.Ch2_SensType.value = Pnl_Input2.getSensor()
        D5072.ConfigInfo.Ch2_CjnComp.value = Pnl_Input2._ColdJunctionSource
        D5072.ConfigInfo.Ch2Tag.value = Pnl_Input2._Tag
        D5072.ConfigInfo.Ch2_CjnFixVal.value = Pnl_Input2._ColdJunctionReference
        D5072.ConfigInfo.Ch2_Sens2W_CORR.value = Pnl_Input2._Offset
        D5072.ConfigInfo.Ch2_CjExtType.value = Pnl_Input2._ColdJunctionExternal
        D5072.ConfigInfo.Ch2_DampFactor.value = 0
        D5072.ConfigInfo.Ch2_BrnoutDisable.value = Pnl_Input2._BurnoutType

        D5072.ConfigInfo.Ch2_RTD_Mult.value = Pnl_Input2._Multiplier
        D5072.ConfigInfo.Ch2_Sens2W_CORR.value = Pnl_Input2._Offset

        'Output write

        If Pnl_Output2.Pnl_IntegrationSpeed._IntegrationSpeed = 0 Then
            D5072.ConfigInfo.Out2_Speed.value = 1
        Else
            D5072.ConfigInfo.Out2_Speed.value = 0
        End If
        D5072.ConfigInfo.Out2_DownScale.value = 0
        D5072.ConfigInfo.Out2_UpScale.value = 42000

        D5072.ConfigInfo.Out2_URange.value = 0
        D5072.ConfigInfo.Out2_ORange.value = 42000
        D5072.ConfigInfo.Out2_FaultValue.value = 45000
        D5072.ConfigInfo.Out2_SinkSource.value = 1
        D5072.ConfigInfo.In2_DownScale.value = 0
        D5072.ConfigInfo.In2_UpScale.value = 420000
        D5072.ConfigInfo.Out2_Damp.value = 0
        D5072.ConfigInfo.Out2_FltMask.value = Pnl_Output2.Pnl_Faults._FaultMask

        'try to manage duplication
        Select Case CBox_OutDuplicator.CheckState
            Case CheckState.Checked
                ' @@@ EDIT INPUT TO OUT FUNCTION
                Select Case D5072.ConfigInfo.Ch1_SensType.value
                    Case 40
                        D5072.ConfigInfo.InTOAO2.value = Pnl_Output2.Get_AO_Function("Value1")
                    Case 41
                        D5072.ConfigInfo.InTOAO2.value = Pnl_Output2.Get_AO_Function("Value1")
                    Case 44
                        D5072.ConfigInfo.InTOAO2.value = Pnl_Output2.Get_AO_Function("Temp1")
                End Select

            Case CheckState.Unchecked
                ' @@@ EDIT INPUT TO OUT FUNCTION
                Select Case D5072.ConfigInfo.Ch2_SensType.value
                    Case 40
                        D5072.ConfigInfo.InTOAO2.value = Pnl_Output2.Get_AO_Function("Value2")
                    Case 41
                        D5072.ConfigInfo.InTOAO2.value = Pnl_Output2.Get_AO_Function("Value2")
                    Case 44
                        D5072.ConfigInfo.InTOAO2.value = Pnl_Output2.Get_AO_Function("Temp2")
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Every channel-2 input and output register is reset to zero, and the tag is set to the text
    ''' "0".
    ''' </summary>
    Private Sub Clean_Channel2_Registers()

        D5072.ConfigInfo.Ch2_SensFamily.value = 0   'Input2 STATE
        D5072.ConfigInfo.Ch2_SensCfg.value = 0
        D5072.ConfigInfo.Ch2_SensType.value = 0
        D5072.ConfigInfo.Ch2_CjnComp.value = 0
        D5072.ConfigInfo.Ch2Tag.value = CStr(0)
        D5072.ConfigInfo.Ch2_CjnFixVal.value = 0
        D5072.ConfigInfo.Ch2_RTD_Mult.value = 0
        D5072.ConfigInfo.Ch2_Sens2W_CORR.value = 0
        D5072.ConfigInfo.Ch2_CjExtType.value = 0
        D5072.ConfigInfo.Ch2_DampFactor.value = 0
        D5072.ConfigInfo.Ch2_BrnoutDisable.value = 0
        D5072.ConfigInfo.Out2_Speed.value = 0   'Out2 STATE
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

    ''' <summary>
    ''' Called at the end of every channel-1 copy, so the alarm-1 registers are always sent as zero.
    ''' </summary>
    Private Sub Clean_Alarm1_Registers()

        D5072.ConfigInfo.AlrmCfg_1.value = 0            'Alarme1 STATE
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

#End Region

#Region "VARIABLES TO SCREEN"
    ''' <summary>
    ''' Fills the panels from the registers for the current model. The debug panel is initialised
    ''' afterwards for any model, including an index that matches neither case.
    ''' </summary>
    Public Sub VarsToScreen()

        Select Case General.D5000ModelIndex
            Case 3 'D5072S
                Me.VarsToScreen_D5072S()
            Case 4 'D5072D
                Me.VarsToScreen_D5072S()
                Me.VarsToScreen_D5072D()
        End Select
        'D5072 DEBUG INITIALIZATION
        Pnl_Input_Debug.Initialization()
    End Sub

    ''' <summary>
    ''' Copies the channel-1, common, fault, output-1 and custom-sensor registers back into their
    ''' panels.
    ''' </summary>
    Private Sub VarsToScreen_D5072S()
        'INPUT Ch1
        Pnl_Input1._SensorFamily = D5072.ConfigInfo.Ch1_SensFamily.value 'Setup Sensor Family
        Pnl_Input1._SensorConnection = Pnl_Input1.SetSensorConnection(D5072.ConfigInfo.Ch1_SensCfg.value)  'Setup 2 Wires
        Pnl_Input1._ColdJunctionSource = CType(D5072.ConfigInfo.Ch1_CjnComp.value, String)
        Pnl_Input1._Tag = D5072.ConfigInfo.Ch1Tag.value
        Pnl_Input1._ColdJunctionReference = D5072.ConfigInfo.Ch1_CjnFixVal.value
        Pnl_Input1._Offset = CType(D5072.ConfigInfo.Ch1_Sens2W_CORR.value, UInteger)
        Pnl_Input1._ColdJunctionExternal = CType(D5072.ConfigInfo.Ch1_CjExtType.value, String)
        Pnl_Input1._BurnoutType = CType(D5072.ConfigInfo.Ch1_BrnoutDisable.value, Pnl_Input.BurnoutTypeEnum)
        Pnl_Input1.setSensor(D5072.ConfigInfo.Ch1_SensType.value)
        Pnl_Input1._Multiplier = D5072.ConfigInfo.Ch1_RTD_Mult.value
        Pnl_Input1._Offset = CType(D5072.ConfigInfo.Ch1_Sens2W_CORR.value, UInteger)

        Pnl_IntegrationSpeed1._IntegrationSpeed = D5072.ConfigInfo.IntSpeed.value


        'faults for Ch1
        Pnl_Output1.Pnl_Faults._OutputFunction = Pnl_Faults.ChannelEnum.Ch1
        Pnl_Output1.Pnl_Faults._FaultMask = CType(D5072.ConfigInfo.Out1_FltMask.value, Int16)
        Pnl_Output1.Pnl_Faults.CheckBoxes_settings()

        'OUTPUT Ch1
        If D5072.ConfigInfo.Out1_Speed.value = CType(1, UInt16) Then
            Pnl_Output1.Pnl_IntegrationSpeed._IntegrationSpeed = 0
        Else
            Pnl_Output1.Pnl_IntegrationSpeed._IntegrationSpeed = 1
        End If

        'CUSTOM SENSOR SETTINGS
        Me.Pnl_Custom.initialization()

        Me.Pnl_Custom._SensorFamily = CType(D5072.ConfigInfo.Custom_Family.value, UShort)
        ' Undoes the ×100 storage scale, for example 2500 / 1000.0 × 10 = 25.
        Me.Pnl_Custom._Tmin = CType(D5072.ConfigInfo.Custom_Tmin.value / 1000.0 * 10, Int32)
        Me.Pnl_Custom._Tmax = CType(D5072.ConfigInfo.Custom_Tmax.value / 1000.0 * 10, Int32)
        Me.Pnl_Custom._Tbl_Values = D5072.ConfigInfo.Custom_Values.value

        If (IsNothing(Me.Pnl_Custom._Tbl_Values) = False) Then
            Me.Pnl_Custom.LoadValues()
        End If

        Me.Pnl_Custom._TStep = CType(D5072.ConfigInfo.Custom_TStep.value / 1000.0 * 10, Int32)

    End Sub

    ''' <summary>
    ''' Copies the channel-2 registers back into their panels and derives the duplicator checkbox
    ''' from output 2's function.
    ''' </summary>
    Private Sub VarsToScreen_D5072D()

        Dim Duplication As String = ""

        'INPUT Ch2 CONFIGURATION
        Pnl_Input2._SensorFamily = D5072.ConfigInfo.Ch2_SensFamily.value
        Pnl_Input2._SensorConnection = Pnl_Input2.SetSensorConnection(D5072.ConfigInfo.Ch2_SensCfg.value)
        Pnl_Input2._ColdJunctionSource = CType(D5072.ConfigInfo.Ch2_CjnComp.value, String)
        Pnl_Input2._Tag = D5072.ConfigInfo.Ch2Tag.value
        Pnl_Input2._ColdJunctionReference = D5072.ConfigInfo.Ch2_CjnFixVal.value
        Pnl_Input2._Offset = CType(D5072.ConfigInfo.Ch2_Sens2W_CORR.value, UInteger)
        Pnl_Input2._ColdJunctionExternal = CType(D5072.ConfigInfo.Ch2_CjExtType.value, String)
        Pnl_Input2._BurnoutType = CType(D5072.ConfigInfo.Ch2_BrnoutDisable.value, Pnl_Input.BurnoutTypeEnum)
        Pnl_Input2.setSensor(D5072.ConfigInfo.Ch2_SensType.value)
        Pnl_Input2._Multiplier = D5072.ConfigInfo.Ch2_RTD_Mult.value
        Pnl_Input2._Offset = CType(D5072.ConfigInfo.Ch2_Sens2W_CORR.value, UInteger)

        'faults for Ch2
        Pnl_Output2.Pnl_Faults._OutputFunction = Pnl_Faults.ChannelEnum.Ch2
        Pnl_Output2.Pnl_Faults._FaultMask = CType(D5072.ConfigInfo.Out2_FltMask.value, Int16)
        Pnl_Output2.Pnl_Faults.CheckBoxes_settings()

        'OUTPUT Ch2
        Duplication = Pnl_Output2.Set_AO_Function(D5072.ConfigInfo.InTOAO2.value)

        ' CONFIGURATION SETTINGS
        If Duplication.ToString.Contains("1") Then

            CBox_OutDuplicator.Checked = True
        Else
            CBox_OutDuplicator.Checked = False
        End If

        'OUTPUT Ch2 CONFIGURATION
        If D5072.ConfigInfo.Out2_Speed.value = CType(1, UInt16) Then
            Pnl_Output2.Pnl_IntegrationSpeed._IntegrationSpeed = 0
        Else
            Pnl_Output2.Pnl_IntegrationSpeed._IntegrationSpeed = 1
        End If

    End Sub

#End Region

#Region "TIMER"
    'The tick handler has to be done avoiding the reentrancy
    Private Sub Timer5072Rev0_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Main_Timer.Tick

        'SAFETY VALUE TO COUNTER MISSED READING AND AVOID ISSUES WITH THE DEBUG CONNECTION
        If D5072.InputInfo.Read() = False Then
            ' A failed read stops scanning and skips OnTickEvents for this tick.
            TimerStop()
            ASCII.MsgError(" Communication Error")
            Exit Sub
        End If

        'REGISTERS READING
        OnTickEvents()

    End Sub

#End Region

#Region "START STOP"
    Public Sub TmStartStop()
        If Main_Timer.Enabled Then
            TimerStop()
        Else
            TimerStart()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless MainForm.ModuleCheck passes. The output forcing commands are cleared and
    ''' stored to EEPROM unless both DebugMode and TestPhase are set.
    ''' </summary>
    Public Sub TimerStart()
        If Not MainForm.ModuleCheck Then
            Exit Sub
        End If
        If Not General.DebugMode Or Not General.TestPhase Then

            Select Case General.D5000ModelIndex
                Case 3 'D5072S
                    D5072.ConfigInfo.Out1_FrcCmd.value = 0
                    D5072.ConfigInfo.Out1_FrcCmd.Write(1)
                Case 4 'D5072D
                    D5072.ConfigInfo.Out1_FrcCmd.value = 0
                    D5072.ConfigInfo.Out1_FrcCmd.Write(1)
                    D5072.ConfigInfo.Out2_FrcCmd.value = 0
                    D5072.ConfigInfo.Out2_FrcCmd.Write(1)
            End Select
            D5072.EepromStore.Write()
        End If

        ' With SelectedPwd 0 the module is read first behind the waiting panel. A failed read
        ' exits before the timer is enabled, and a successful one resets the modified state and
        ' locks the editing panels for the scan.
        If General.SelectedPwd = 0 Then
            'Reading Module instead
            MainForm.ShowWaitingPanel(True)
            General.Btn_Read = True
            General.ReadModule = False
            General.Star = False
            MainForm.UpdateTitle()
            If Not ReadFromModule() Then
                General.Btn_Read = False
                MainForm.ShowWaitingPanel(False)
                Exit Sub
            End If
            General.Btn_Read = False
            MainForm.ShowWaitingPanel(False)

            'In this way the App should consider we are in the same situation as right after openning the page meaning you can compare the updated value with files
            General.AnyChange = False
            General.ModuleFileName = ""
            MainForm.UpdateTitle()
            Pnl_Status(False)
        Else
            TabControl1.SelectTab(TabControl1.SelectedTab)
        End If

        ' The timer ticks every 500 ms.
        Main_Timer.Interval = 500
        Main_Timer.Enabled = True

        BT_TimerStart_5072.Text = "Stop"

        MainForm.SetStatusText("Data Scanning")
        MainForm.OdometerRunning(True)
        MainForm.DisableMenu()
    End Sub

    ''' <summary>
    ''' Pnl_Status(True) enables every editing group first, and UserRole then narrows access back to
    ''' the session role, so the order of these two calls matters.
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
        UserRole(CommonDll.General.SessionRole)

    End Sub

    ''' <summary>
    ''' For model 3 only the channel-1 and common groups change; model 4 also switches the channel-2
    ''' and duplicator groups, and any other index changes nothing.
    ''' </summary>
    Private Sub Pnl_Status(ByVal Status As Boolean)

        Select Case General.D5000ModelIndex
            Case 3 'D5072S
                Pnl_Input1.Enabled = Status
                Pnl_Output1.Enabled = Status
                GB_COMMON_PARAMETERS.Enabled = Status

            Case 4 'D5072D

                Pnl_Input1.Enabled = Status
                Pnl_Input2.Enabled = Status
                Pnl_Output1.Enabled = Status
                Pnl_Output2.Enabled = Status
                GB_COMMON_PARAMETERS.Enabled = Status
                GB_Duplicator.Enabled = Status

        End Select

    End Sub

#End Region

    ''' <summary>
    ''' Returns the logger's save result; the function has no declared type, so the Boolean comes
    ''' back as Object.
    ''' </summary>
    Public Function SaveCsvFile(ByVal FName As String)
        Dim val As Boolean

        val = Pnl_Logger.SaveCsvFile(FName)
        If val = False Then
            Return (False)
        Else
            Return (True)
        End If
    End Function
    Private Sub BT_TimerStart_5072_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_TimerStart_5072.Click
        ' Clearing the modified flag and file name before toggling keeps the title from showing an
        ' unsaved state during scanning.
        General.AnyChange = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()
        TmStartStop()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        D5072.EepromStore.HeadReset()
    End Sub


    Private Sub BTN_CUSTOM_SENSOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_CUSTOM_SENSOR.Click
        Me.Pnl_Custom.BringToFront()
        Me.Pnl_Custom.Visible = True
    End Sub


    ''' <summary>
    ''' Duplicating disables the channel-2 input and output panels and first unchecks output 2's
    ''' burnout and internal-fault boxes, so no channel-2 fault condition stays selected while it
    ''' mirrors channel 1. Unchecking re-enables both panels.
    ''' </summary>
    Private Sub CBox_OutDuplicator_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBox_OutDuplicator.CheckedChanged

        Select Case CBox_OutDuplicator.CheckState
            Case CheckState.Checked
                Pnl_Input2.Enabled = False

                'if we duplicate the output the faults has to disabled
                If (Pnl_Output2.Pnl_Faults.CBOX_BurnoOut.Checked) Then
                    Pnl_Output2.Pnl_Faults.CBOX_BurnoOut.CheckState = CheckState.Unchecked
                End If
                If (Pnl_Output2.Pnl_Faults.CBOX_IntFault.Checked) Then
                    Pnl_Output2.Pnl_Faults.CBOX_IntFault.CheckState = CheckState.Unchecked
                End If
                Pnl_Output2.Enabled = False
            Case CheckState.Unchecked
                Pnl_Input2.Enabled = True
                Pnl_Output2.Enabled = True

        End Select

    End Sub
End Class
