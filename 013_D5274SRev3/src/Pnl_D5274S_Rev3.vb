' Backs the configuration panel for one module. It copies settings between the input, output,
' alarm and fault sub-panels and the D5274 data blocks. It moves those blocks to and from the
' module over the serial link or through a binary file, polls live values on a 500 ms timer and
' prints a one-page report. VarsFromScreen and VarsToScreen are the two directions of the
' screen/data copy, and the module and file methods call them around the block reads and writes.
' Printing runs through a PrintDocument whose BeginPrint, PrintPage and EndPrint handlers create,
' use and dispose the shared fonts in that order, while shared flags such as Star, AnyChange and
' ModuleFileName tie the panel to the main form's title.
Imports System
Imports System.Collections
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Linq
Imports System.Text
Imports System.Windows.Forms
Imports System.IO
Imports CommonDll.ASCII
Imports CommonDll.General
Imports CommonDll.Utility
Imports CommonDll
Imports System.Drawing.Printing
Imports System.Resources

Partial Public Class Pnl_D5274S_Rev3

#Region "PRINT"

    ''' <summary>
    ''' Report fonts are created in DocBeginPrint and disposed in DocEndPrint. Only slots 0 to 4 of
    ''' the eleven are filled, and the page code draws with slots 0, 3 and 4.
    ''' </summary>
    Private PrintFonts(10) As Font
    ''' <summary>
    ''' Declared WithEvents so the BeginPrint, PrintPage and EndPrint handlers below attach to
    ''' whatever PrintDocument DocPrint or DocPreview assigns here.
    ''' </summary>
    Private WithEvents Document As System.Drawing.Printing.PrintDocument
    Dim Page As New Collection

    ''' <summary>
    ''' Rebuilt on every successful tick by Faults with four statuses in a fixed order, then handed
    ''' to the logger together with Head1Value.
    ''' </summary>
    Private Head1Faults As New ArrayList
    ''' <summary>
    ''' Text of the main reading as last shown on the monitor, refreshed by Head1 on each tick.
    ''' </summary>
    Private Head1Value As String

    ''' <summary>
    ''' Draws one report row 4 units tall: the label at x 20, the value at x 130, a divider at x 100
    ''' and an underline across the frame from x 10 to 190, then moves top down. top is ByRef and
    ''' every Print* method threads the same variable through, so successive rows stack. With top =
    ''' 47 the row spans 47 to 51 and top leaves as 51.
    ''' </summary>
    Private Sub TextLinePrint(ByVal gr As Graphics, ByVal font As Font, _
                     ByVal label As String, ByVal text As String, _
                     ByRef top As Single)

        ' Print a string using the font.
        Dim string_format As New StringFormat()

        Dim pn As Pen

        pn = New Pen(Color.Black, 0.1)
        string_format.Alignment = StringAlignment.Near
        ' The divider covers only this row's height, so consecutive rows form one continuous
        ' column line.
        gr.DrawLine(pn, 100, top, 100, top + 4)
        gr.DrawLine(pn, 10, top + 4, 190, top + 4)
        gr.DrawString(label, font, Brushes.Black, 20, top)
        gr.DrawString(text, font, Brushes.Black, 130, top, string_format)

        ' Dispose string format object
        string_format.Dispose()
        pn.Dispose()
        top += 4
    End Sub

    ''' <summary>
    ''' Uses the same row layout as TextLinePrint but renders a Boolean as Active or Inactive,
    ''' centred on x 150 instead of left-aligned at x 130.
    ''' </summary>
    Private Sub FlagLinePrint(ByVal gr As Graphics, ByVal font As Font, _
                       ByVal label As String, ByVal flag As Boolean, _
                       ByRef top As Single)

        ' Print a string using the font.
        Dim string_format As New StringFormat()
        Dim strflag As String
        Dim pn As Pen
        pn = New Pen(Color.Black, 0.1)
        string_format.Alignment = StringAlignment.Center
        gr.DrawLine(pn, 100, top, 100, top + 4)
        gr.DrawLine(pn, 10, top + 4, 190, top + 4)
        gr.DrawString(label, font, Brushes.Black, 20, top)
        ' Here True maps to Active, the opposite of the burnout row in PrintInputConfig.
        If flag = True Then strflag = "Active" Else strflag = "Inactive"
        gr.DrawString(strflag, font, Brushes.Black, 150, top, string_format)
        ' Dispose string format object
        string_format.Dispose()
        pn.Dispose()
        top += 4

    End Sub

    ''' <summary>
    ''' Prints the input block for channel ch: a bold heading with the input id, the sensor rows,
    ''' family-specific cold-junction or cable rows, the tag and a blank spacer row. val and h are
    ''' Object, so member access is late-bound. Only ch = 1 selects a panel; any other value leaves
    ''' both as Nothing, and the first member access throws. Sets CfgReport to 1 when done.
    ''' </summary>
    Private Sub PrintInputConfig(ByVal gr As Graphics, ByVal font As Font, _
           ByRef top As Single, ByVal ch As UInt16)

        Dim val As Object = Nothing
        Dim h As Object = Nothing

        If ch = 1 Then
            val = Pnl_Input1.InputConfig
            h = Pnl_Input1
        End If

        ' font is ByVal, so replacing it here leaves the caller's PrintFonts(3) untouched, and the
        ' Dispose calls below free only the fonts made in this method.
        font = New Drawing.Font("Arial", 0.9652!, _
                       FontStyle.Bold, GraphicsUnit.Millimeter)

        TextLinePrint(gr, font, h._InputId, "", _
                      top)
        font.Dispose()
        font = New Drawing.Font("Arial", 0.889!, _
                       FontStyle.Regular, GraphicsUnit.Millimeter)

        TextLinePrint(gr, font, "Sensor family", val.SenorFamily, _
                      top)
        TextLinePrint(gr, font, "Sensor connection", val.SensConnection, _
                      top)
        TextLinePrint(gr, font, "Sensor type", val.SensType, _
                      top)
        ' False prints Active and True prints Inactive.
        Select Case val.Buronut
            Case False
                TextLinePrint(gr, font, "Burnout", "Active", _
                              top)
            Case True
                TextLinePrint(gr, font, "Burnout", "Inactive", _
                              top)
        End Select

        ' The family is taken from the panel h, not from val. TC adds two or three rows, RTD two
        ' and RES one, while other families add none.
        Select Case h._SensorFamily
            Case FamilyEnum.TC
                TextLinePrint(gr, font, "Cold junction source", val.Cjunction, _
                             top)

                ' Only an exact match on the text "External" adds the compensator row, so a TC
                ' input with an external source prints three rows in this branch instead of two.
                If val.Cjunction = "External" Then
                    TextLinePrint(gr, font, "External compensator", val.ExtCompensation, _
                             top)

                End If
                TextLinePrint(gr, font, "Cold junction reference", val.CJunctRefernce, _
                             top)

            Case FamilyEnum.RTD
                TextLinePrint(gr, font, "Cable resistance", val.CableResistance, _
                             top)

                TextLinePrint(gr, font, "Multiplier", val.Multiplier, _
                              top)
            Case FamilyEnum.RES
                TextLinePrint(gr, font, "Cable resistance", val.CableResistance, _
                              top)
        End Select

        TextLinePrint(gr, font, "Channel tag", val.Tag, _
                      top)
        ' An empty label and value still draw the divider and underline, which leaves a 4-unit
        ' spacer before the next block.
        TextLinePrint(gr, font, "", "", _
                     top)
        font.Dispose()

        ' CfgReport records the last block printed. DocPagePrint reads it for the footer test and
        ' the page label before any block runs.
        CfgReport = 1
    End Sub
    ''' <summary>
    ''' Prints the "Common parameters" heading and the state of the fault mask. Only bit 0 of
    ''' Pnl_Faults._FaultMask is reported. Mask 0 prints the no-fault message and masks 1 or 3 print
    ''' Input Burnout Active. Mask 2 has bit 0 clear and prints no row at all.
    ''' </summary>
    Private Sub PrintInputSpeedConfig(ByVal gr As Graphics, ByVal font As Font, _
           ByRef top As Single)

        Dim val As Object = Nothing
        Dim h As Object = Nothing

        font = New Drawing.Font("Arial", 0.9652!, _
                       FontStyle.Bold, GraphicsUnit.Millimeter)

        TextLinePrint(gr, font, "Common parameters", "", _
                     top)
        font.Dispose()
        font = New Drawing.Font("Arial", 0.889!, _
                       FontStyle.Regular, GraphicsUnit.Millimeter)


        If Pnl_Faults._FaultMask = 0 Then
            TextLinePrint(gr, font, "Input Burnout", "No fault condition has been selected", _
                         top)

        Else
            ' Shifting by 0 leaves the mask unchanged, and And &H1 keeps only bit 0, so the result
            ' is 0 or 1.
            Select Case (Pnl_Faults._FaultMask >> 0) And &H1
                Case 1
                    TextLinePrint(gr, font, "Input Burnout", "Active", _
                        top)

                Case Else
            End Select

        End If

        TextLinePrint(gr, font, "", "", _
                      top)
        font.Dispose()

    End Sub

    ''' <summary>
    ''' Prints the output block: a bold heading with the output id followed by fifteen value rows,
    ''' with no trailing spacer. As in the input block, only ch = 1 selects a panel and the members
    ''' are late-bound on Object. Sets CfgReport to 2.
    ''' </summary>
    Private Sub PrintOutputsConfig(ByVal gr As Graphics, ByVal font As Font, _
        ByRef top As Single, ByVal ch As UInt16)

        Dim val As Object = Nothing
        Dim h As Object = Nothing


        If ch = 1 Then
            val = Pnl_Output1.OutConfiguration
            h = Pnl_Output1
        End If
        ' The heading font is disposed right after its single row, and the regular font is created
        ' for the value rows.
        font = New Drawing.Font("Arial", 0.9652!, _
                      FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, h._OutputId, "", _
                      top)
        font.Dispose()

        font = New Drawing.Font("Arial", 0.889!, _
                       FontStyle.Regular, GraphicsUnit.Millimeter)

        TextLinePrint(gr, font, "Drive", val.Drive, _
                       top)

        TextLinePrint(gr, font, "Type", val.Type, _
                      top)

        TextLinePrint(gr, font, "Downscale", val.DownScale, _
                      top)

        TextLinePrint(gr, font, "Input downscale", val.InDownScale, _
                      top)

        TextLinePrint(gr, font, "Upscale", val.UpScale, _
                      top)

        TextLinePrint(gr, font, "Input upscale", val.InUpScale, _
                      top)

        TextLinePrint(gr, font, "Under range", val.Urange, _
                      top)

        TextLinePrint(gr, font, "Over  range", val.Orange, _
                      top)


        TextLinePrint(gr, font, "Fault value", val.FltValue, _
                      top)

        TextLinePrint(gr, font, "Damping factor", val.DFactor, _
                      top)

        TextLinePrint(gr, font, "Zero trimmer min variation", val.ZeroTrimMin, _
                   top)

        TextLinePrint(gr, font, "Zero trimmer max variation", val.ZeroTrimMax, _
                     top)

        TextLinePrint(gr, font, "Span trimmer min variation", val.SpanTrimMin, _
                      top)

        TextLinePrint(gr, font, "Span trimmer max variation", val.SpanTrimMax, _
                     top)

        TextLinePrint(gr, font, "Output trimmers enable", val.TrimmEnable, _
                     top)
        font.Dispose()
        CfgReport = 2

    End Sub

    ''' <summary>
    ''' Prints one alarm block. ch 1 reads Pnl_Alarm1 and ch 2 reads Pnl_Alarm2. Each block opens
    ''' with a spacer and the alarm id, so with both lock values valid it takes twelve rows, or 48
    ''' units.
    ''' </summary>
    Private Sub PrintAlarmConfig(ByVal gr As Graphics, ByVal font As Font, _
   ByRef top As Single, ByVal ch As UInt16)
        Dim val As Object = Nothing
        Dim h As Object = Nothing
        If ch = 1 Then
            val = Pnl_Alarm1.AlamrConfiguration
            h = Pnl_Alarm1
        End If
        If ch = 2 Then
            val = Pnl_Alarm2.AlamrConfiguration
            h = Pnl_Alarm2
        End If
        font = New Drawing.Font("Arial", 0.9652!, _
                      FontStyle.Bold, GraphicsUnit.Millimeter)
        ' The spacer comes before the heading so that this block is separated from whatever was
        ' printed above it.
        TextLinePrint(gr, font, "", "", _
        top)
        TextLinePrint(gr, font, h._AlarmId, "", _
                     top)
        font.Dispose()
        font = New Drawing.Font("Arial", 0.889!, _
                       FontStyle.Regular, GraphicsUnit.Millimeter)

        TextLinePrint(gr, font, "Type", val.Type, _
                       top)
        ' Lock 0 prints Inactive and 1 prints Active. Any other value prints no row, so every
        ' later row in the block moves up by 4 units.
        Select Case val.Lock
            Case 0
                TextLinePrint(gr, font, "Lock", "Inactive", _
                              top)
            Case 1
                TextLinePrint(gr, font, "Lock", "Active", _
                              top)
        End Select
        TextLinePrint(gr, font, "NO contact position", val.ContactPosition, _
                      top)

        TextLinePrint(gr, font, "In case of input burnout", val.AlrmFlt, _
                  top)

        TextLinePrint(gr, font, "Low  set", val.LowSet, _
                      top)

        TextLinePrint(gr, font, "Low  hysteresis", val.LowHyst, _
                      top)

        TextLinePrint(gr, font, "High set", val.HighSet, _
                      top)

        TextLinePrint(gr, font, "High hysteresis", val.HighHyst, _
                      top)

        TextLinePrint(gr, font, "On  delay [s]", val.OnDelaly, _
                      top)

        TextLinePrint(gr, font, "Off delay [s]", val.OffDelay, _
                      top)
        font.Dispose()
        font = New Drawing.Font("Arial", 0.9652!, _
                      FontStyle.Bold, GraphicsUnit.Millimeter)
        font.Dispose()

    End Sub
    ''' <summary>
    ''' BeginPrint fires once per job before any PrintPage, so the fonts exist before the page
    ''' handler draws with them. Sizes are given in millimetres and are then scaled with everything
    ''' else by the transform set in DocPagePrint.
    ''' </summary>
    Private Sub DocBeginPrint(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintEventArgs) _
    Handles Document.BeginPrint

        ' Get the printing font.

        Dim doc As System.Drawing.Printing.PrintDocument = sender

        PrintFonts(0) = New Drawing.Font("Arial", 2.032!, _
                                 FontStyle.Bold, GraphicsUnit.Millimeter)

        PrintFonts(1) = New Drawing.Font("Arial", 1.27!, _
                               FontStyle.Bold, GraphicsUnit.Millimeter)

        PrintFonts(2) = New Drawing.Font("Arial", 1.016!, _
                                 FontStyle.Regular, GraphicsUnit.Millimeter)

        PrintFonts(3) = New Drawing.Font("Arial", 0.889!, _
                                 FontStyle.Regular, GraphicsUnit.Millimeter)

        PrintFonts(4) = New Drawing.Font("Arial", 0.635!, _
                                 FontStyle.Regular, GraphicsUnit.Millimeter)
    End Sub

    ''' <summary>
    ''' Draws the single report page: the frame and header, the signature and footer block when
    ''' CfgReport is 0, and the page label. Below these it stacks the input, common, output and two
    ''' alarm blocks downward from y 47 through one shared top variable.
    ''' </summary>
    Private Sub DocPagePrint(ByVal sender As Object, _
        ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
        Handles Document.PrintPage

        Dim pn As Pen
        Dim str_format As New StringFormat()
        Dim xStr As String
        Dim xStr1 As String = ""
        Dim pagel As Integer = 1
        xStr1 = "Model: " + General.BarrierModel
        ' Builds the date as year, month name and a zero-padded day, so the fifth of the month
        ' prints as "05".
        xStr = Now.Year & " " & GetMonthName(Now.Month) & " " & Format(Now.Day, "00")
        ' Printer page units default to hundredths of an inch. Scaling by 3.937008 (100 / 25.4)
        ' makes one world unit one millimetre, so every coordinate and pen width below is in
        ' millimetres.
        e.Graphics.ScaleTransform(3.937008!, 3.937008!)
        pn = New Pen(Color.Black, 0.1)

        str_format.Alignment = StringAlignment.Center

        ' Using disposes the resource bitmap once it has been drawn into a 68 x 16 mm box.
        Using logo As Bitmap = My.Resources.FENDALIO_RGB_01
            e.Graphics.DrawImage(logo, 15, 15, 68, 16)
        End Using

        ' This is the page frame, 180 x 265 mm, with its top-left corner at (10, 10).
        e.Graphics.DrawRectangle(pn, 10, 10, 180, 265)

        e.Graphics.DrawLine(pn, 10, 35, 190, 35)

        ' This rule at y 47 closes the header band, and the first report row starts on it.
        e.Graphics.DrawLine(pn, 10, 47, 190, 47)
        e.Graphics.DrawString("Configuration Report", PrintFonts(0), Brushes.Black, 90, 20)
        e.Graphics.DrawString(xStr1, PrintFonts(3), Brushes.Black, 20, 38)

        e.Graphics.DrawString("Serial: ................", PrintFonts(3), Brushes.Black, 20, 42)

        e.Graphics.DrawString("Date: " & xStr, PrintFonts(3), Brushes.Black, 150, 42)


        ' pagel is fixed at 1, so the test is whether CfgReport equals 0. The blocks below set
        ' CfgReport to 1 and then 2 only after this check, so the value seen here is the one left
        ' before this page's blocks run.
        If CfgReport = pagel - 1 Then
            e.Graphics.DrawLine(pn, 10, 257, 190, 257)

            e.Graphics.DrawLine(pn, 10, 265, 190, 265)

            e.Graphics.DrawLine(pn, 10, 275, 190, 275)

            e.Graphics.DrawLine(pn, 100, 257, 100, 265)


            e.Graphics.DrawString("Notes:", PrintFonts(3), Brushes.Black, 13, 243)
            e.Graphics.DrawString("Configured by:", PrintFonts(3), Brushes.Black, 13, 259)
            e.Graphics.DrawString("Configured for:", PrintFonts(3), Brushes.Black, 103, 259)

            ' The contact text is wrapped into a 120 x 15 mm rectangle with near alignment, and
            ' the centre alignment is restored afterwards.
            str_format.Alignment = StringAlignment.Near
            e.Graphics.DrawString("Example Instruments - 1 Sample Street | 00000 Sample City" & vbCrLf & _
                                  "phone +00 000 0000000 - fax +00 000 0000001 - web: www.instruments.example", _
                                  PrintFonts(4), Brushes.Black, New RectangleF(13, 267, 120, 15), str_format)
            str_format.Alignment = StringAlignment.Center

        End If

        ' The page number is CfgReport + 1, read before the blocks below change CfgReport.
        e.Graphics.DrawString("Page " & (CfgReport + 1) & _
                              " of " & pagel, PrintFonts(3), Brushes.Black, 90, 278)

        Dim currentTopMargin As Single

        ' Rows start on the header rule at y 47, and each block call advances this value by 4 for
        ' every row it draws.
        currentTopMargin = 47

        PrintInputConfig(e.Graphics, PrintFonts(3), _
                        currentTopMargin, 1)

        PrintInputSpeedConfig(e.Graphics, PrintFonts(3), _
                       currentTopMargin)

        ' This call passes the control's own Font, but PrintOutputsConfig replaces its font
        ' parameter at once, so the font passed here does not change the output.
        PrintOutputsConfig(e.Graphics, Font, _
                        currentTopMargin, 1)

        PrintAlarmConfig(e.Graphics, PrintFonts(3), _
                       currentTopMargin, 1)

        PrintAlarmConfig(e.Graphics, PrintFonts(3), _
                      currentTopMargin, 2)

        ' Setting HasMorePages to False ends the job after this page, whatever page range the
        ' dialog set.
        e.HasMorePages = False

        ' Only the string format and pen made here are disposed; the PrintFonts stay alive until
        ' EndPrint.
        str_format.Dispose()
        pn.Dispose()
    End Sub

    ''' <summary>
    ''' EndPrint fires after the last page and disposes the five fonts from DocBeginPrint, so each
    ''' job creates and frees its own set.
    ''' </summary>
    Private Sub DocEndPrint(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintEventArgs) _
    Handles Document.EndPrint

        Page.Clear()
        PrintFonts(0).Dispose()
        PrintFonts(1).Dispose()
        PrintFonts(2).Dispose()
        PrintFonts(3).Dispose()
        PrintFonts(4).Dispose()
    End Sub

    ''' <summary>
    ''' Shows a print dialog and, when the user confirms, prints through a fresh PrintDocument that
    ''' carries the chosen printer settings.
    ''' </summary>
    Public Sub DocPrint()
        With New PrintDialog
            .AllowSomePages = True
            .AllowCurrentPage = False
            .AllowPrintToFile = False
            .AllowSelection = False
            .ShowNetwork = True
            If (.ShowDialog() = DialogResult.OK) Then
                Document = New System.Drawing.Printing.PrintDocument
                Document.PrinterSettings = .PrinterSettings
                ' A ToPage of 0 means no upper bound was entered, so MaxValue leaves the range
                ' open. DocPagePrint still stops after one page.
                If (Document.PrinterSettings.ToPage = 0) Then Document.PrinterSettings.ToPage = Int32.MaxValue

                Document.Print()
                ' Print runs the BeginPrint, PrintPage and EndPrint handlers before it returns, so
                ' the document is disposed only after its fonts have been freed.
                Document.Dispose()
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Assigning Document wires the print handlers, and the preview dialog raises them to render
    ''' its pages. The dialog is sized 20 px smaller than the parent in each direction and shares
    ''' the parent's left edge.
    ''' </summary>
    Public Sub DocPreview(ByVal parent As Form)
        With New PrintPreviewDialog
            Document = New System.Drawing.Printing.PrintDocument
            .Document = Document
            .Width = parent.Width - 20
            .Height = parent.Height - 20
            .FormBorderStyle = FormBorderStyle.FixedDialog
            .Left = parent.Left
            .ShowDialog()
            .Dispose()
            Document.Dispose()
        End With
    End Sub

#End Region ' PRINT

#Region "FILE/MODULE"
    ''' <summary>
    ''' Reads nothing from the port. It pushes already-read block data onto the screen with the
    ''' panel disabled during the copy, and it always returns True.
    ''' </summary>
    Public Function ReadFromSerial() As Boolean
        Me.Enabled = False

        Me.VarsToScreen()
        Me.Enabled = True
        Return True
    End Function

    ''' <summary>
    ''' Calls each block's Write in the order input, output, alarm, tag and common. The first
    ''' failure re-enables the panel and returns False, so the blocks after it are not written.
    ''' ConfigWriteToSerial runs this before the store commands.
    ''' </summary>
    Public Function WriteToSerial() As Boolean
        Me.Enabled = False

        If D5274.InConfigInfo.Write = False Then Me.Enabled = True : Return False
        If D5274.OutConfigInfo.Write = False Then Me.Enabled = True : Return False
        If D5274.AlarmConfigInfo.Write = False Then Me.Enabled = True : Return False
        If D5274.TagInfo.Write = False Then Me.Enabled = True : Return False

        If D5274.CommCfgInfo.Write = False Then Me.Enabled = True : Return False

        Me.Enabled = True
        Return True

    End Function

    ''' <summary>
    ''' Reads the blocks in the order common, tag, input, output, alarm. The stream is sequential,
    ''' so this order must match WriteToFile exactly. Any exception or failed block returns False,
    ''' and the reader is left open for the caller.
    ''' </summary>
    Public Function ReadFromFile(ByVal br As BinaryReader) As Boolean

        Try

            If D5274.CommCfgInfo.ReadFromFile(br) = False Then Return False
            If D5274.TagInfo.ReadFromFile(br) = False Then Return False
            If D5274.InConfigInfo.ReadFromFile(br) = False Then Return False
            If D5274.OutConfigInfo.ReadFromFile(br) = False Then Return False
            If D5274.AlarmConfigInfo.ReadFromFile(br) = False Then Return False

        Catch ex As Exception

            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Writes the blocks in the same order ReadFromFile reads them. bw is closed only after all
    ''' five writes succeed, and the success message is shown only then. An exception returns False
    ''' with no message.
    ''' </summary>
    Public Function WriteToFile(ByVal bw As BinaryWriter) As Boolean

        Try

            If D5274.CommCfgInfo.WriteToFile(bw) = False Then Return False
            If D5274.TagInfo.WriteToFile(bw) = False Then Return False
            If D5274.InConfigInfo.WriteToFile(bw) = False Then Return False
            If D5274.OutConfigInfo.WriteToFile(bw) = False Then Return False
            If D5274.AlarmConfigInfo.WriteToFile(bw) = False Then Return False

            bw.Close()
        Catch ex As Exception

            Return False
        End Try
        MsgBox("File created successful", _
           MsgBoxStyle.Information, _
            "Example Instruments " + BarrierModel)

        Return True

    End Function

    ''' <summary>
    ''' Star is cleared first, so OnAnyChange ignores panel events from here on. VarsFromScreen then
    ''' copies the screen into the blocks before anything is sent, and a failed transfer shows the
    ''' error and returns False.
    ''' </summary>
    Public Function WriteToModule() As Boolean
        Star = False
        ModuleFileName = ""

        MainForm.UpdateTitle()
        VarsFromScreen()


        If Not ConfigWriteToSerial() Then

            ASCII.MsgError("Communication Error")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Reads every block from the module and refreshes the screen. ReadModule is set only after the
    ''' whole read succeeds.
    ''' </summary>
    Public Function ReadFromModule() As Boolean
        Star = False
        ModuleFileName = ""

        MainForm.UpdateTitle()

        If Not ConfigReadFromSerial() Then

            ASCII.MsgError("Communication Error")

            Return False
        End If

        ReadModule = True

        Return True
    End Function

    ''' <summary>
    ''' Marks the panel as loaded with no file name. Star set to True lets later panel edits set
    ''' AnyChange through OnAnyChange.
    ''' </summary>
    Public Sub Load_Module()
        ModuleFileName = ""
        ReadModule = True
        Star = True
    End Sub

    ''' <summary>
    ''' Sets the same loaded-state flags as Load_Module, and also sets D5000ModelIndex and clears
    ''' ClickCloseBtn.
    ''' </summary>
    Public Sub Load_ModuleD5274S()
        D5000ModelIndex = 20
        ModuleFileName = ""
        ReadModule = True
        ClickCloseBtn = False
        Star = True
    End Sub

    ''' <summary>
    ''' Declared with no return type, so it returns an Object holding a Boolean. It reads the Modbus
    ''' info and configuration, then every D5274 block including both calibration blocks, and
    ''' finally refreshes the screen through ReadFromSerial. The first failing read ends the
    ''' sequence with False.
    ''' </summary>
    Public Function ConfigReadFromSerial()

        If General.ModbusInfo2.ReadSerial() = False Then Return False
        If General.ModbusCfg.ReadSerial() = False Then Return False
        If D5274.InConfigInfo.Read() = False Then Return False
        If D5274.OutConfigInfo.Read() = False Then Return False
        If D5274.AlarmConfigInfo.Read() = False Then Return False
        If D5274.InCalibInfo.Read() = False Then Return False
        If D5274.OutCalibInfo.Read() = False Then Return False
        If D5274.TagInfo.Read() = False Then Return False
        If D5274.CommCfgInfo.Read() = False Then Return False
        If ReadFromSerial() = False Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Runs WriteToSerial first, then the five Command calls in the same block order. The first
    ''' False stops the sequence.
    ''' </summary>
    Public Function ConfigWriteToSerial()
        If WriteToSerial() = False Then Return False
        If D5274.Command.WriteInCfg = False Then Return False
        If D5274.Command.WriteOutCfg = False Then Return False
        If D5274.Command.WriteAlrmCfg = False Then Return False
        If D5274.Command.WriteTag = False Then Return False
        If D5274.Command.WriteCommonCfg = False Then Return False

        Return True

    End Function
    ''' <summary>
    ''' Writes only the Modbus configuration, not the D5274 blocks.
    ''' </summary>
    Public Function ModBusWriteToSerial()
        If General.ModbusCfg.WriteSerial() = False Then Return False
        Return True
    End Function

    ''' <summary>
    ''' The command register has no Modbus reset code: the Modbus settings just written are stored
    ''' with the common configuration.
    ''' </summary>
    Public Function MBus_initializtion() As Boolean
        Return D5274.Command.WriteCommonCfg
    End Function

    ''' <summary>
    ''' This parameterless overload refreshes the screen and title from blocks that were already
    ''' filled, then sets Star so later edits count as changes.
    ''' </summary>
    Public Sub ReadFromFile()
        VarsToScreen()
        MainForm.UpdateTitle()
        Star = True
    End Sub

    ''' <summary>
    ''' Issues the same five Command calls as ConfigWriteToSerial but skips WriteToSerial, so only
    ''' the data already in the blocks is affected.
    ''' </summary>
    Public Function ModuleEepromStore() As Boolean


        If D5274.Command.WriteInCfg = False Then Return False

        If D5274.Command.WriteOutCfg = False Then Return False

        If D5274.Command.WriteAlrmCfg = False Then Return False

        If D5274.Command.WriteTag = False Then Return False

        If D5274.Command.WriteCommonCfg = False Then Return False

        Return True
    End Function
#End Region


#Region "Start-up"

    ''' <summary>
    ''' Runs after the constructor. Events stay suppressed while the debug tabs are hidden and the
    ''' sub-panels are placed and wired.
    ''' </summary>
    Private Sub Pnl_D5274S_Rev3_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        'Increment InCongig events - so code in events wont be executed while control is being initialized
        SkipAllEvents = True
        ' Clearing the list first makes the hidden pages land at indexes 0, 1 and 2 as Outputs,
        ' Inputs and Monitor debug, which are the indexes UnHideTabPageD5000 uses below.
        TabArrD5000.Clear()

        HideTabPageD5000(Me.Tab_Outputs_Debug)
        HideTabPageD5000(Me.Tab_Inputs_Debug)
        HideTabPageD5000(Me.Tab_Monitor_Debug)

        ' With DataRegCompleted set to True, OnTickEvents does not call the logger until something
        ' clears this flag.
        DataRegCompleted = True

        ObjectInitialization()

        ' These lines run after ObjectInitialization, so Alarm2 ends up at (395, 14) rather than
        ' at the (216, 19) set there.
        Pnl_Alarm1.Location = New Point(38, 14)
        Pnl_Alarm2.Location = New Point(395, 14)
        Pnl_Alarm1.Visible = True

        CustomEvents()
        SkipAllEvents = False
        If DebugMode = True Then
            UnHideTabPageD5000(0)
            UnHideTabPageD5000(1)
            UnHideTabPageD5000(2)
        End If
        ' Resets the consecutive-failure counter checked by the timer tick.
        CommErr = 0
    End Sub

#End Region


    ''' <summary>
    ''' Places the input, output, common and Alarm2 panels, then links and initialises the
    ''' sub-panels through init.
    ''' </summary>
    Private Sub ObjectInitialization()


        Pnl_Input1.Location = New Point(221, 30)
        Pnl_Output1.Location = New Point(214, 26)
        GB_COMMON_PARAMETERS.Location = New Point(221, 305)
        Pnl_Alarm2.Location = New Point(216, 19)
        init()


    End Sub
    ''' <summary>
    ''' Stores the hosting form in MainForm, which the title, status and menu calls throughout this
    ''' code rely on. Events are suppressed while InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New(ByVal frm As Form)
        ' This call is required by the designer.
        'Increment InCongig events - so code in events wont be executed while control is being initialized
        SkipAllEvents = True
        InitializeComponent()
        MainForm = frm
        SkipAllEvents = False

    End Sub
    ''' <summary>
    ''' OperatorRole disables the four configuration panels and AdminRole enables them. Any other
    ''' role leaves EnableFlag False, so the panels are disabled. GB_COMMON_PARAMETERS is not
    ''' touched here.
    ''' </summary>
    Public Sub UserRole(ByVal role As SessionRoleEnum)
        Dim EnableFlag As Boolean = False
        Select Case role
            Case SessionRoleEnum.OperatorRole
                EnableFlag = False

            Case SessionRoleEnum.AdminRole
                EnableFlag = True

        End Select
        Pnl_Input1.Enabled = EnableFlag
        Pnl_Output1.Enabled = EnableFlag
        Pnl_Alarm1.Enabled = EnableFlag
        Pnl_Alarm2.Enabled = EnableFlag
        Refresh()

    End Sub
    ''' <summary>
    ''' Each AddHandler is followed by RemoveHandler of the same delegate, so the subscriptions are
    ''' unchanged after this method. OnAnyChange below stays attached through its Handles clause.
    ''' </summary>
    Private Sub CustomEvents()
        AddHandler Pnl_Input1.OnAnyChange, AddressOf Pnl_Input1.Pnl_OnAnyChange
        RemoveHandler Pnl_Input1.OnAnyChange, AddressOf Pnl_Input1.Pnl_OnAnyChange

        AddHandler Pnl_Output1.OnAnyChange, AddressOf Pnl_Output1.Pnl_OnAnyChange
        RemoveHandler Pnl_Output1.OnAnyChange, AddressOf Pnl_Output1.Pnl_OnAnyChange

        AddHandler Pnl_Alarm1.OnAnyChange, AddressOf Pnl_Alarm1.Pnl_OnAnyChange
        RemoveHandler Pnl_Alarm1.OnAnyChange, AddressOf Pnl_Alarm1.Pnl_OnAnyChange


        AddHandler Pnl_Alarm2.OnAnyChange, AddressOf Pnl_Alarm2.Pnl_OnAnyChange
        RemoveHandler Pnl_Alarm2.OnAnyChange, AddressOf Pnl_Alarm2.Pnl_OnAnyChange
    End Sub


    ''' <summary>
    ''' Marks unsaved changes and refreshes the title only while Star is True and the control has a
    ''' parent. Module reads and writes clear Star, so panel events raised during those transfers
    ''' are ignored.
    ''' </summary>
    Private Sub OnAnyChange(ByVal sender As Object, _
          ByVal e As System.EventArgs) Handles Pnl_Output1.OnAnyChange, Pnl_Input1.OnAnyChange, Pnl_Alarm1.OnAnyChange, Pnl_Alarm2.OnAnyChange
        If Star Then
            If Not IsNothing(Parent) Then
                AnyChange = True
                MainForm.UpdateTitle()
            End If
        End If
    End Sub

#Region "Init"

    ''' <summary>
    ''' Every sub-panel gets its _Parent before any Initialization call runs. The ids are assigned
    ''' afterwards, and they are the headings the print blocks use.
    ''' </summary>
    Private Sub init()

        Pnl_Alarm1._Parent = Me
        Pnl_Input1._Parent = Me

        Pnl_Output1._Parent = Me

        Pnl_Faults._Parent = Me

        Pnl_Alarm2._Parent = Me

        Pnl_Logger._Parent = Me

        Pnl_Output1.Initialization()
        Pnl_Input1.Initialization()
        Pnl_Alarm2.Initialization()
        Pnl_Alarm1.Initialization()

        Pnl_Alarm1._AlarmId = "Alarm1"
        Pnl_Alarm2._AlarmId = "Alarm2"
        Pnl_Input1._InputId = "Input 1"
        Pnl_Output1._OutputId = "Output1"

    End Sub

#End Region

#Region "TabControl"


    ''' <summary>
    ''' Appends the page to TabArrD5000 before removing it, so the order of calls sets the index
    ''' UnHideTabPageD5000 takes. Tab keeps the most recently hidden page.
    ''' </summary>
    Public Sub HideTabPageD5000(ByVal tabPage As TabPage)
        Tab = tabPage
        TabArrD5000.Add(Tab)
        TabControl1.TabPages.Remove(tabPage)
    End Sub

    ''' <summary>
    ''' ShowTab indexes TabArrD5000, so an index past the hidden pages throws. The page is appended
    ''' at the end of the tab strip.
    ''' </summary>
    Public Sub UnHideTabPageD5000(ByVal ShowTab As Integer)

        TabControl1.TabPages.Add(TabArrD5000(ShowTab))
    End Sub

#End Region

#Region "Tick"

    ''' <summary>
    ''' Runs on each successful timer read. Head1 updates the readings and Head1Value, then Faults
    ''' rebuilds Head1Faults, and both go to the logger only while DataRegCompleted is False.
    ''' </summary>
    Friend Sub OnTickEvents()

        Head1()


        Faults()

        If Not (DataRegCompleted) Then

            If DataRegCompleted = False Then
                Pnl_Logger.Data_Registration(Head1Faults, Head1Value)
            End If
        End If

    End Sub

#End Region


#Region "Monitor"

    ''' <summary>
    ''' Sets the unit labels and switches the min/max controls. Status True enables the reset button
    ''' and the min/max group and disables the min/max text fields and labels. Status False disables
    ''' the group and shows N/A in the min, max and cold-junction fields. CJKnown is always True, so
    ''' its Case is the True case.
    ''' </summary>
    Private Sub Ch1_Monitor_Label(ByVal CjUnit As String, ByVal HeadVal As String, ByVal Status As Boolean)
        Dim CJKnown As Boolean = True

        Pnl_Monitor.LBL_Head1_Value.Text = HeadVal
        Pnl_Monitor.LBL_Head1_TMinUnit.Text = CjUnit
        Pnl_Monitor.LBL_Head1_TMaxUnit.Text = CjUnit
        Pnl_Monitor.LB_Ch1_Temp.Text = CjUnit
        ' The channel value group is disabled for every family.
        Pnl_Monitor.GB_CH1_VALUES.Enabled = False

        Select Case Status

            Case False

                Pnl_Monitor.GB_Head1_Min_Max.Enabled = Status
                Pnl_Monitor.TXT_IN1_SENS_MIN_TEMP.Text = "N/A"
                Pnl_Monitor.TXT_IN1_SENS_MAX_TEMP.Text = "N/A"

            Case CJKnown

                Pnl_Monitor.BT_RESET_HEAD1.Enabled = Status
                Pnl_Monitor.GB_Head1_Min_Max.Enabled = Status

                Pnl_Monitor.TXT_IN1_SENS_MIN_TEMP.Enabled = Not (Status)
                Pnl_Monitor.TXT_IN1_SENS_MAX_TEMP.Enabled = Not (Status)

                Pnl_Monitor.LBL_Head1_TMin.Enabled = Not (Status)
                Pnl_Monitor.LBL_Head1_TMax.Enabled = Not (Status)
                Pnl_Monitor.LBL_Head1_TMinUnit.Enabled = Not (Status)
                Pnl_Monitor.LBL_Head1_TMaxUnit.Enabled = Not (Status)

        End Select

        If Status = False Then
            Pnl_Monitor.TXT_IN1_CJUNCTION_TEMP.Text = "N/A"

        End If
    End Sub

    ''' <summary>
    ''' Chooses the unit text and z-order for the current sensor family. TC and RTD bring the
    ''' temperature fields forward and pass the temperature unit for both labels. POT, mV and RES
    ''' send them back and pass %, mV or Ω with Status False. For example, RES in Fahrenheit gives
    ''' unit labels "[°F]" and head label "[Ω]". Families not listed change nothing.
    ''' </summary>
    Public Sub Head1_MonitorParameters()

        Dim Temp As String = "[°C]"

        Select Case Pnl_Input1._SensorFamily

            Case FamilyEnum.TC
                Pnl_Monitor.LBL_CH1_CJ_Temp.BringToFront()
                Pnl_Monitor.LBL_Head1_Temperature.BringToFront()
                Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.BringToFront()

                If TemperatureScaleSelected = TempScale.Fahrenheit Then Temp = "[°F]"
                Ch1_Monitor_Label(Temp, Temp, True)

            Case FamilyEnum.RTD
                Pnl_Monitor.LBL_CH1_CJ_Temp.BringToFront()
                Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.BringToFront()
                Pnl_Monitor.LBL_Head1_Temperature.BringToFront()
                If TemperatureScaleSelected = TempScale.Fahrenheit Then Temp = "[°F]"
                Ch1_Monitor_Label(Temp, Temp, True)

            Case FamilyEnum.POT
                Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.SendToBack()
                Pnl_Monitor.LBL_Head1_Temperature.SendToBack()

                If TemperatureScaleSelected = TempScale.Fahrenheit Then Temp = "[°F]"
                Ch1_Monitor_Label(Temp, "[%]", False)

            Case FamilyEnum.mV
                Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.SendToBack()
                Pnl_Monitor.LBL_Head1_Temperature.SendToBack()

                If TemperatureScaleSelected = TempScale.Fahrenheit Then Temp = "[°F]"
                Ch1_Monitor_Label(Temp, "[mV]", False)

            Case FamilyEnum.RES
                Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.SendToBack()
                Pnl_Monitor.LBL_Head1_Temperature.SendToBack()

                If TemperatureScaleSelected = TempScale.Fahrenheit Then Temp = "[°F]"
                Ch1_Monitor_Label(Temp, "[Ω]", False)

        End Select

    End Sub


    ''' <summary>
    ''' Formats the monitor readings on each tick. The digit arguments per family are TC and RTD (2,
    ''' 0), POT (1, 3), mV (2, 2) and RES (2, 1), passed as Decplaces then Rolplaces. Families not
    ''' listed leave both at 0.
    ''' </summary>
    Private Sub Head1()

        Dim Rolplaces As UInt16
        Dim Decplaces As UInt16

        Select Case Pnl_Input1._SensorFamily

            Case FamilyEnum.TC
                Rolplaces = 0
                Decplaces = 2
            Case FamilyEnum.RTD
                Rolplaces = 0
                Decplaces = 2
            Case FamilyEnum.POT
                Rolplaces = 3
                Decplaces = 1

            Case FamilyEnum.mV
                Rolplaces = 2
                Decplaces = 2

            Case FamilyEnum.RES
                Rolplaces = 1
                Decplaces = 2
        End Select
        ' Head 1
        If Pnl_Input1._SensorFamily = FamilyEnum.TC OrElse _
               Pnl_Input1._SensorFamily = FamilyEnum.RTD Then
            ' In Fahrenheit the readings are treated as Celsius and converted before formatting.
            ' Otherwise the raw values are formatted directly.
            If TemperatureScale = TemperatureEnum.Fahrenheit Then

                ' Disp sensor temp

                Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.Text = ToStringFormatNoSens(CelsiusToFahrenheit(CDbl(D5274.MonitorInfo.SensOutVal.value)), Decplaces, Rolplaces)

                ' Disp CJ temp

                Pnl_Monitor.TXT_IN1_CJUNCTION_TEMP.Text = ToStringFormatNoSens(CelsiusToFahrenheit(CDbl(D5274.MonitorInfo.CjcompTemp.value)), Decplaces, Rolplaces)

                ' Disp sensor temp min/max
                Pnl_Monitor.TXT_IN1_SENS_MIN_TEMP.Text = ToStringFormatNoSens(CelsiusToFahrenheit(CDbl(D5274.MonitorInfo.SensMinVal.value)), Decplaces, Rolplaces)

                Pnl_Monitor.TXT_IN1_SENS_MAX_TEMP.Text = ToStringFormatNoSens(CelsiusToFahrenheit(CDbl(D5274.MonitorInfo.SensMaxVal.value)), Decplaces, Rolplaces)
            Else

                Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.Text = ToStringFormatNoSens(D5274.MonitorInfo.SensOutVal.value, Decplaces, Rolplaces)

                Pnl_Monitor.TXT_IN1_CJUNCTION_TEMP.Text = ToStringFormatNoSens(D5274.MonitorInfo.CjcompTemp.value, Decplaces, Rolplaces)

                Pnl_Monitor.TXT_IN1_SENS_MIN_TEMP.Text = ToStringFormatNoSens(D5274.MonitorInfo.SensMinVal.value, Decplaces, Rolplaces)

                Pnl_Monitor.TXT_IN1_SENS_MAX_TEMP.Text = ToStringFormatNoSens(D5274.MonitorInfo.SensMaxVal.value, Decplaces, Rolplaces)

            End If
            'Save sensor temp for csv file head1
            Head1Value = Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.Text
            ' RTD shows N/A for the cold junction, overwriting the value formatted just above.
            If Pnl_Input1._SensorFamily = FamilyEnum.RTD Then
                Pnl_Monitor.TXT_IN1_CJUNCTION_TEMP.Text = "N/A"

            End If

            ' Disp sensor measured value
        Else

            ' Non-temperature families write to the measured-value field instead, and that text
            ' becomes Head1Value for the logger.
            Pnl_Monitor.TXT_IN1_MEAS_VALUE.Text = ToStringFormatNoSens(D5274.MonitorInfo.SensOutVal.value, Decplaces, Rolplaces)

            'Save sensor measured value for csv file head1
            Head1Value = Pnl_Monitor.TXT_IN1_MEAS_VALUE.Text
        End If
        ' Disp output values

        Pnl_Monitor.TXT__VIRTUAL_OUT1.Text = ToStringFormatNoSens(D5274.MonitorInfo.OutCurrValue.value, 0, 1)

        ' The debug panels receive the raw values without any formatting.
        Pnl_Output_Debug.TXT__VirtualOut1.Text = D5274.MonitorInfo.OutCurrValue.value
        Pnl_Input_Debug.TXT_IN1_VIRTUAL_VALUE.Text = D5274.MonitorInfo.SensOutVal.value
    End Sub

#Region "Faults"

    ''' <summary>
    ''' Casts four monitor statuses onto the indicator controls, then rebuilds Head1Faults in the
    ''' order burnout, cumulative fault, alarm 1, alarm 2. The logger receives the list in that
    ''' order.
    ''' </summary>
    Private Sub Faults()

        Pnl_Monitor.ARLM_1._Stauts = CType(D5274.MonitorInfo.AlrmA_status.value, CustomCBox.StatusEnum)
        Pnl_Monitor.ARLM_2._Stauts = CType(D5274.MonitorInfo.AlrmB_status.value, CustomCBox.StatusEnum)
        Pnl_Monitor.SensBurnout._Stauts = CType(D5274.MonitorInfo.SensBurnout.value, CustomCBox.StatusEnum)

        Pnl_Monitor.CUM_FLT._Stauts = CType(D5274.MonitorInfo.CumFault.value, CustomCBox.StatusEnum)
        Head1Faults.Clear()
        Head1Faults.Add(Pnl_Monitor.SensBurnout._Stauts)

        Head1Faults.Add(Pnl_Monitor.CUM_FLT._Stauts)


        Head1Faults.Add(Pnl_Monitor.ARLM_1._Stauts)

        Head1Faults.Add(Pnl_Monitor.ARLM_2._Stauts)

    End Sub
#End Region ' Monitor

#End Region

    ''' <summary>
    ''' Copies every editable screen value into the D5274 blocks ahead of a module or file write.
    ''' Text fields go through FromStringFormatNoSens with digit arguments that differ per field, so
    ''' each field must keep its argument pair matched to its counterpart in VarsToScreen. The input
    ''' down and upscale values are read from Pnl_Output1 but stored in InConfigInfo.
    ''' </summary>
    Public Sub VarsFromScreen()

        'Get all relevant variable values from Input window screen
        ' Set input parameters
        D5274.InConfigInfo.SensFamily.value = Pnl_Input1._SensorFamily
        D5274.InConfigInfo.SensConn.value = Pnl_Input1.GetSensorConnection(Pnl_Input1._SensorConnection)

        ' Only TC and RTD carry a sensor type; every other family stores 0.
        If D5274.InConfigInfo.SensFamily.value = FamilyEnum.TC Or
            D5274.InConfigInfo.SensFamily.value = FamilyEnum.RTD Then
            D5274.InConfigInfo.SensType.value = Pnl_Input1.GetSensorValue(Ch1Sens)

        Else
            D5274.InConfigInfo.SensType.value = 0
        End If


        D5274.InConfigInfo.CjcType.value = Pnl_Input1.GetCJunctSourceCbIndex(Pnl_Input1._ColdJunctionSource)
        D5274.InConfigInfo.CjcSensor.value = Pnl_Input1.GetExtSensorValue(ExtCh1Sens)
        D5274.TagInfo.ChTag.value = Pnl_Input1._Tag

        D5274.InConfigInfo.CjcFixedValue.value = CLng(Pnl_Input1._ColdJunctionReference)
        D5274.InConfigInfo.RtdMult.value = Pnl_Input1._Multiplier
        D5274.InConfigInfo.Rtd2wOffset.value = Pnl_Input1._Offset

        D5274.InConfigInfo.BurnoutEnable.value = Pnl_Input1._BurnoutType

        D5274.InConfigInfo.Downscale.value = CLng(Pnl_Output1._InputDownScale)
        D5274.InConfigInfo.Upscale.value = CLng(Pnl_Output1._InputUpScale)
        D5274.InConfigInfo.SensCVD_A.value = Pnl_CallendarVanDusen._A_CVD
        D5274.InConfigInfo.SensCVD_B.value = Pnl_CallendarVanDusen._B_CVD
        D5274.InConfigInfo.SensCVD_C.value = Pnl_CallendarVanDusen._C_CVD
        D5274.InConfigInfo.SensCVD_R0.value = Pnl_CallendarVanDusen._R0
        D5274.InConfigInfo.CVD_TMin.value = CLng(FromStringFormatNoSens(Pnl_CallendarVanDusen._TMin, 0, 1))
        D5274.InConfigInfo.CVD_TMax.value = CLng(FromStringFormatNoSens(Pnl_CallendarVanDusen._TMax, 0, 1))

        D5274.OutConfigInfo.Downscale.value = CULng(FromStringFormatNoSens(Pnl_Output1._OutputDownScale, 1, 0))
        D5274.OutConfigInfo.Upscale.value = CULng(FromStringFormatNoSens(Pnl_Output1._OutputUpScale, 1, 0))
        D5274.OutConfigInfo.Underrange.value = CULng(FromStringFormatNoSens(Pnl_Output1._OutputUnderRange, 1, 0))
        D5274.OutConfigInfo.Overrange.value = CULng(FromStringFormatNoSens(Pnl_Output1._OutputOverRange, 1, 0))
        D5274.OutConfigInfo.FltCurrent.value = CULng(FromStringFormatNoSens(Pnl_Output1._OutputFaultValue, 1, 0))
        D5274.OutConfigInfo.OutputType.value = Pnl_Output1._OutputType
        D5274.OutConfigInfo.DampFactor.value = CULng(Pnl_Output1._DFactor)

        D5274.OutConfigInfo.TrimZeroMinVar.value = CLng(Pnl_Output1._ZeroTrimMin)
        D5274.OutConfigInfo.TrimZeroMaxVar.value = CLng(Pnl_Output1._ZeroTrimMax)
        D5274.OutConfigInfo.TrimSpanMinVar.value = CLng(Pnl_Output1._SpanTrimMIN)
        D5274.OutConfigInfo.TrimSpanMaxVar.value = CLng(Pnl_Output1._SpanTrimMax)
        ' The Boolean setting is stored as 1 or 0.
        If Pnl_Output1._trimEnable = True Then
            D5274.OutConfigInfo.TrimmerEnable.value = 1
        Else
            D5274.OutConfigInfo.TrimmerEnable.value = 0
        End If


        D5274.AlarmConfigInfo.AlrmA_cfg.value = Pnl_Alarm1._AlarmType
        D5274.AlarmConfigInfo.AlrmA_Startlock.value = Pnl_Alarm1._AlarmLock
        D5274.AlarmConfigInfo.AlrmA_BurnoutCfg.value = Pnl_Alarm1._InBurnout

        D5274.AlarmConfigInfo.AlrmA_OnDelay.value = CULng(FromStringFormatNoSens(Pnl_Alarm1._DelayOn, 2, 0))
        D5274.AlarmConfigInfo.AlrmA_OffDelay.value = CULng(FromStringFormatNoSens(Pnl_Alarm1._DelayOff, 2, 0))

        D5274.AlarmConfigInfo.AlrmA_LowThr.value = CLng(Pnl_Alarm1._LowThr)
        D5274.AlarmConfigInfo.AlrmA_LowThrHyst.value = CLng(Pnl_Alarm1._LowHyst)
        D5274.AlarmConfigInfo.AlrmA_HighThr.value = CLng(Pnl_Alarm1._HighThr)
        D5274.AlarmConfigInfo.AlrmA_HighThrHyst.value = CLng(Pnl_Alarm1._HighHyst)
        D5274.AlarmConfigInfo.AlrmA_NO_Contact.value = Pnl_Alarm1._AlarmContactPosition

        D5274.AlarmConfigInfo.AlrmB_cfg.value = Pnl_Alarm2._AlarmType
        D5274.AlarmConfigInfo.AlrmB_Startlock.value = Pnl_Alarm2._AlarmLock
        D5274.AlarmConfigInfo.AlrmB_BurnoutCfg.value = Pnl_Alarm2._InBurnout

        D5274.AlarmConfigInfo.AlrmB_OnDelay.value = CULng(FromStringFormatNoSens(Pnl_Alarm2._DelayOn, 2, 0))


        D5274.AlarmConfigInfo.AlrmB_OffDelay.value = CULng(FromStringFormatNoSens(Pnl_Alarm2._DelayOff, 2, 0))
        D5274.AlarmConfigInfo.AlrmB_LowThr.value = CLng(Pnl_Alarm2._LowThr)

        D5274.AlarmConfigInfo.AlrmB_LowThrHyst.value = CLng(Pnl_Alarm2._LowHyst)

        D5274.AlarmConfigInfo.AlrmB_HighThr.value = CLng(Pnl_Alarm2._HighThr)
        D5274.AlarmConfigInfo.AlrmB_HighThrHyst.value = CLng(Pnl_Alarm2._HighHyst)
        D5274.AlarmConfigInfo.AlrmB_NO_Contact.value = Pnl_Alarm2._AlarmContactPosition


        ' The fault mask shown on the fault panel is saved in the common configuration block.
        D5274.CommCfgInfo.FLTbus.value = CULng(Pnl_Faults._FaultMask)
    End Sub

    ''' <summary>
    ''' Kept as a plain alias that runs the full VarsFromScreen copy.
    ''' </summary>
    Public Sub VarsFromScreen_Input1()
        VarsFromScreen()
    End Sub

    ''' <summary>
    ''' Reverses VarsFromScreen by loading the blocks into the panels, with fault-panel events
    ''' suppressed during the bulk copy. Afterwards the debug panels are reinitialised. The
    ''' Callendar-Van Dusen button is enabled only when the sensor-type combo shows exactly
    ''' "Callendar-Van Dusen".
    ''' </summary>
    Public Sub VarsToScreen()
        'Get all relevant variable values from settings files and Write to
        ' Input window screen
        ' Set input parameters
        Pnl_Faults._SkipEvents = True
        Pnl_Input1._SensorFamily = D5274.InConfigInfo.SensFamily.value
        Pnl_Input1._SensorConnection = Pnl_Input1.SetSensorConnection(D5274.InConfigInfo.SensConn.value)

        If D5274.InConfigInfo.SensFamily.value = FamilyEnum.TC Or
            D5274.InConfigInfo.SensFamily.value = FamilyEnum.RTD Then

            Pnl_Input1._SensorType = Pnl_Input1.GetSensorCbIndex(D5274.InConfigInfo.SensType.value)
        Else
            ' Families other than TC and RTD get combo index 0.
            Pnl_Input1._SensorType = 0
        End If


        Pnl_Input1._ColdJunctionSource = Pnl_Input1.SetCJunctSource(D5274.InConfigInfo.CjcType.value)
        Pnl_Input1._Tag = D5274.TagInfo.ChTag.value

        Pnl_Input1._ColdJunctionReference = CStr(D5274.InConfigInfo.CjcFixedValue.value)
        Pnl_Input1._Multiplier = D5274.InConfigInfo.RtdMult.value

        Pnl_Input1._Offset = D5274.InConfigInfo.Rtd2wOffset.value
        Pnl_Input1._ColdJunctionExternal = Pnl_Input1.GetExtSensorCbIndex(D5274.InConfigInfo.CjcSensor.value)

        Pnl_Input1._BurnoutType = D5274.InConfigInfo.BurnoutEnable.value

        Pnl_Output1._OutputDownScale = ToStringFormatNoSens(D5274.OutConfigInfo.Downscale.value, 1, 0)
        Pnl_Output1._OutputUpScale = ToStringFormatNoSens(D5274.OutConfigInfo.Upscale.value, 1, 0)
        Pnl_Output1._OutputUnderRange = ToStringFormatNoSens(D5274.OutConfigInfo.Underrange.value, 1, 0)
        Pnl_Output1._OutputOverRange = ToStringFormatNoSens(D5274.OutConfigInfo.Overrange.value, 1, 0)
        Pnl_Output1._OutputFaultValue = ToStringFormatNoSens(D5274.OutConfigInfo.FltCurrent.value, 1, 0)

        Pnl_Output1._OutputType = D5274.OutConfigInfo.OutputType.value

        Pnl_Output1._DFactor = CStr(D5274.OutConfigInfo.DampFactor.value)


        Pnl_Output1._InputDownScale = Pnl_Output1.ToStringFormat(D5274.InConfigInfo.Downscale.value)
        Pnl_Output1._InputUpScale = Pnl_Output1.ToStringFormat(D5274.InConfigInfo.Upscale.value)

        Pnl_Output1._ZeroTrimMin = CStr(D5274.OutConfigInfo.TrimZeroMinVar.value)
        Pnl_Output1._ZeroTrimMax = CStr(D5274.OutConfigInfo.TrimZeroMaxVar.value)
        Pnl_Output1._SpanTrimMIN = CStr(D5274.OutConfigInfo.TrimSpanMinVar.value)
        Pnl_Output1._SpanTrimMax = CStr(D5274.OutConfigInfo.TrimSpanMaxVar.value)
        Pnl_Output1._trimEnable = D5274.OutConfigInfo.TrimmerEnable.value

        Pnl_CallendarVanDusen._A_CVD = D5274.InConfigInfo.SensCVD_A.value
        Pnl_CallendarVanDusen._B_CVD = D5274.InConfigInfo.SensCVD_B.value
        Pnl_CallendarVanDusen._C_CVD = D5274.InConfigInfo.SensCVD_C.value
        Pnl_CallendarVanDusen._R0 = D5274.InConfigInfo.SensCVD_R0.value
        Pnl_CallendarVanDusen._TMin = ToStringFormatNoSens(D5274.InConfigInfo.CVD_TMin.value, 1, 0)
        Pnl_CallendarVanDusen._TMax = ToStringFormatNoSens(D5274.InConfigInfo.CVD_TMax.value, 1, 0)
        Pnl_Alarm1._AlarmType = D5274.AlarmConfigInfo.AlrmA_cfg.value
        Pnl_Alarm1._AlarmLock = D5274.AlarmConfigInfo.AlrmA_Startlock.value
        Pnl_Alarm1._InBurnout = D5274.AlarmConfigInfo.AlrmA_BurnoutCfg.value

        Pnl_Alarm1._DelayOn = ToStringFormatNoSens(D5274.AlarmConfigInfo.AlrmA_OnDelay.value, 0, 2)
        Pnl_Alarm1._DelayOff = ToStringFormatNoSens(D5274.AlarmConfigInfo.AlrmA_OffDelay.value, 0, 2)

        Pnl_Alarm1._LowThr = Pnl_Alarm1.ToStringFormat(D5274.AlarmConfigInfo.AlrmA_LowThr.value)
        Pnl_Alarm1._LowHyst = Pnl_Alarm1.ToStringFormat(D5274.AlarmConfigInfo.AlrmA_LowThrHyst.value)

        Pnl_Alarm1._HighThr = Pnl_Alarm1.ToStringFormat(D5274.AlarmConfigInfo.AlrmA_HighThr.value)
        Pnl_Alarm1._HighHyst = Pnl_Alarm1.ToStringFormat(D5274.AlarmConfigInfo.AlrmA_HighThrHyst.value)
        Pnl_Alarm1._AlarmContactPosition = D5274.AlarmConfigInfo.AlrmA_NO_Contact.value
        Pnl_Alarm2._AlarmType = D5274.AlarmConfigInfo.AlrmB_cfg.value
        Pnl_Alarm2._AlarmLock = D5274.AlarmConfigInfo.AlrmB_Startlock.value
        Pnl_Alarm2._InBurnout = D5274.AlarmConfigInfo.AlrmB_BurnoutCfg.value
        Pnl_Alarm2._DelayOn = ToStringFormatNoSens(D5274.AlarmConfigInfo.AlrmB_OnDelay.value, 0, 2)
        Pnl_Alarm2._DelayOff = ToStringFormatNoSens(D5274.AlarmConfigInfo.AlrmB_OffDelay.value, 0, 2)

        Pnl_Alarm2._LowThr = Pnl_Alarm2.ToStringFormat(D5274.AlarmConfigInfo.AlrmB_LowThr.value)
        Pnl_Alarm2._LowHyst = Pnl_Alarm2.ToStringFormat(D5274.AlarmConfigInfo.AlrmB_LowThrHyst.value)

        Pnl_Alarm2._HighThr = Pnl_Alarm2.ToStringFormat(D5274.AlarmConfigInfo.AlrmB_HighThr.value)
        Pnl_Alarm2._HighHyst = Pnl_Alarm2.ToStringFormat(D5274.AlarmConfigInfo.AlrmB_HighThrHyst.value)
        Pnl_Alarm2._AlarmContactPosition = D5274.AlarmConfigInfo.AlrmB_NO_Contact.value
        ' SkipEvents is cleared before the mask is assigned, so the assignment and
        ' CheckBoxes_settings run with fault-panel events active.
        Pnl_Faults._SkipEvents = False

        Pnl_Faults._FaultMask = D5274.CommCfgInfo.FLTbus.value

        Pnl_Faults.CheckBoxes_settings()
        Pnl_Output_Debug.Initialization()
        Pnl_Input_Debug.Initialization()
        If Pnl_Input1.CB_SensorType.SelectedItem = "Callendar-Van Dusen" Then
            BTN_CALLENDAR_VAN_DUSEN.Enabled = True
        Else
            BTN_CALLENDAR_VAN_DUSEN.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Each tick reads the monitor block. A success refreshes the display and resets CommErr, and a
    ''' failure increments it. Exactly three failures in a row, about 1.5 s at the 500 ms interval,
    ''' stop the timer, show an error, set D5000ModelIndex to 0 and ask the main form to rebuild its
    ''' panel. TimerStop resets CommErr to 0.
    ''' </summary>
    Private Sub Timer5072Rev0_Tick(ByVal sender As Object, _
      ByVal e As EventArgs) Handles Main_Timer.Tick

        If Not D5274.MonitorInfo.Read Then

            CommErr += 1
        Else

            OnTickEvents()

            CommErr = 0
        End If

        If CommErr = 3 Then

            TimerStop()

            ASCII.MsgError("Communication Error")
            D5000ModelIndex = 0

            MainForm.MainPanelSetup()

        Else


        End If

    End Sub

    ''' <summary>
    ''' Toggles scanning according to whether the timer is currently enabled.
    ''' </summary>
    Public Sub TmStartStop()
        If Main_Timer.Enabled Then
            TimerStop()
        Else
            TimerStart()
        End If

    End Sub
    ''' <summary>
    ''' Returns early unless MainForm.ModuleCheck passes. The debug switch is written as 0 unless
    ''' DebugMode and TestPhase are both True. With the Reset password it performs a full module
    ''' read behind the waiting panel, clears the change state and disables the editing panels;
    ''' otherwise it reselects the current tab. Scanning then starts at 500 ms with the menu
    ''' disabled.
    ''' </summary>
    Public Sub TimerStart()

        If Not MainForm.ModuleCheck Then Return

        ' Disable debug mode if enabled
        If DebugMode = False Or TestPhase = False Then
            D5274.DebugMode.MainSwitch.value = 0

            D5274.DebugMode.MainSwitch.Write(1)
        End If

        If SelectedPwd = PasswordEnum.Reset Then
            MainForm.ShowWaitingPanel(True)
            Btn_Read = True
            ReadModule = False
            Star = False
            MainForm.UpdateTitle()
            ReadFromModule()
            Btn_Read = False
            MainForm.ShowWaitingPanel(False)
            AnyChange = False
            ModuleFileName = ""
            MainForm.UpdateTitle()
            Pnl_Status(False)

        Else
            TabControl1.SelectTab(TabControl1.SelectedTab)
        End If


        Main_Timer.Interval = 500
        Main_Timer.Enabled = True
        BT_TimerStart_5072.Text = "Stop"
        MainForm.SetStatusText("Data Scanning")
        MainForm.OdometerRunning(True)
        MainForm.DisableMenu()
        CommErr = 0


    End Sub

    ''' <summary>
    ''' Stops scanning and restores editing. Pnl_Status(True) enables all panels first, then
    ''' UserRole narrows them, so an operator ends with the four configuration panels disabled but
    ''' GB_COMMON_PARAMETERS enabled.
    ''' </summary>
    Public Sub TimerStop()

        Main_Timer.Enabled = False
        Main_Timer.Enabled = False

        BT_TimerStart_5072.Text = "Start"

        MainForm.SetStatusText("Data Editing")
        MainForm.OdometerRunning(False)
        MainForm.EnableMenu()

        Pnl_Status(True)
        UserRole(SessionRole)

        CommErr = 0

    End Sub

    ''' <summary>
    ''' Switches the four configuration panels and the common-parameters group together. TimerStart
    ''' passes False after a Reset read, and TimerStop passes True.
    ''' </summary>
    Private Sub Pnl_Status(ByVal Status As Boolean)
        Pnl_Input1.Enabled = Status
        Pnl_Output1.Enabled = Status
        Pnl_Alarm2.Enabled = Status
        GB_COMMON_PARAMETERS.Enabled = Status
        Pnl_Alarm1.Enabled = Status

    End Sub

#Region "Open/Save csv file"
    ''' <summary>
    ''' Returns an Object that holds a Boolean, which is the logger's save result.
    ''' </summary>
    Public Function SaveCsvFile(ByVal FName As String) As Object
        If Not Pnl_Logger.SaveCsvFile(FName) Then
            Return False
        End If
        Return True
    End Function
#End Region

    ''' <summary>
    ''' Sets all four panels and the output input-unit label to Celsius. It runs without the scale
    ''' check that FahrenheitScale makes.
    ''' </summary>
    Public Sub CelsiusScale()

        Pnl_Input1._TemperatureScale = TemperatureEnum.Celsius
        Pnl_Output1._TemperatureScale = TemperatureEnum.Celsius
        Pnl_Alarm1._TemperatureScale = Pnl_Alarm.TemperatureEnum.Celsius
        Pnl_Alarm2._TemperatureScale = Pnl_Alarm.TemperatureEnum.Celsius
        Pnl_Output1._InUnit = "°C"
    End Sub
    ''' <summary>
    ''' Switches the four panels and the output input-unit label to Fahrenheit.
    ''' </summary>
    Public Sub FahrenheitScale()
        ' A panel already in Fahrenheit shows it: converting again would take °F for °C.
        If GlobalVars.TemperatureScale = TemperatureEnum.Fahrenheit Then Exit Sub

        Pnl_Input1._TemperatureScale = TemperatureEnum.Fahrenheit
        Pnl_Output1._TemperatureScale = TemperatureEnum.Fahrenheit
        Pnl_Alarm1._TemperatureScale = Pnl_Alarm.TemperatureEnum.Fahrenheit
        Pnl_Alarm2._TemperatureScale = Pnl_Alarm.TemperatureEnum.Fahrenheit
        Pnl_Output1._InUnit = "°F"
    End Sub

    ''' <summary>
    ''' Clears the change flag and file name, then refreshes the title before scanning starts or
    ''' stops.
    ''' </summary>
    Private Sub BT_TimerStart_5072_Click(sender As Object, e As EventArgs) Handles BT_TimerStart_5072.Click
        AnyChange = False
        ModuleFileName = ""
        MainForm.UpdateTitle()
        Me.TmStartStop()

    End Sub


    ''' <summary>
    ''' Brings the Callendar-Van Dusen panel to the top and shows it over the other panels.
    ''' </summary>
    Private Sub BTN_CALLENDAR_VAN_DUSEN_Click(sender As Object, e As EventArgs) Handles BTN_CALLENDAR_VAN_DUSEN.Click
        Pnl_CallendarVanDusen.BringToFront()
        Pnl_CallendarVanDusen.Visible = True
        Pnl_CallendarVanDusen.DelMe()
    End Sub

End Class
