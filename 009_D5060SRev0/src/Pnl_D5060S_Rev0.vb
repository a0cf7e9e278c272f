' Prints and previews a one-page configuration report of the values currently shown in the
' sub-panels. DocPrint and DocPreview create a PrintDocument whose BeginPrint handler builds the
' shared fonts. Its PrintPage handler draws the frame, the header and the optional footer, then
' the settings table through PrintInputsConfig, and its EndPrint handler disposes the fonts.
' PrintInputsConfig lays out rows with TextLinePrint, which moves a vertical position down 4 units
' per row. All drawing is in millimetres after the page transform in DocPagePrint.
Partial Public Class Pnl_D5060S_Rev0

    ''' <summary>
    ''' Slots 0 to 4 are filled in DocBeginPrint and disposed in DocEndPrint. DocPagePrint uses
    ''' them, so it depends on BeginPrint having run first.
    ''' </summary>
    Private PrintFonts(10) As Font
    Private Page As New Collection

    Private WithEvents Document As Drawing.Printing.PrintDocument


    ''' <summary>
    ''' Draws one table row 4 units tall: a divider at x=100, an underline from 10 to 190 at the row
    ''' bottom, the label at x=20 and the value left-aligned at x=130. top is ByRef, so consecutive
    ''' calls stack rows at 47, 51, 55 and so on.
    ''' </summary>
    Private Sub TextLinePrint(ByVal gr As Graphics, ByVal font As Font, ByVal label As String, ByVal text As String, ByRef top As Single)
        Dim sformat As New StringFormat
        Dim pen As Pen

        pen = New Pen(Color.Black, 0.1)

        sformat.Alignment = StringAlignment.Near
        gr.DrawLine(pen, 100, top, 100, top + 4)
        gr.DrawLine(pen, 10, top + 4, 190, top + 4)

        gr.DrawString(label, font, Brushes.Black, 20, top)
        gr.DrawString(text, font, Brushes.Black, 130, top, sformat)


        sformat.Dispose()
        pen.Dispose()
        top += 4
    End Sub

    ''' <summary>
    ''' Uses the same row layout as TextLinePrint, but shows Active or Inactive centred on x=150.
    ''' </summary>
    Private Sub FlagLinePrint(ByVal gr As Graphics, ByVal font As Font, ByVal label As String, ByVal flag As Boolean, ByRef top As Single)
        Dim sformat As New StringFormat
        Dim pen As Pen
        Dim val As String

        pen = New Pen(Color.Black, 0.1)

        sformat.Alignment = StringAlignment.Center
        gr.DrawLine(pen, 100, top, 100, top + 4)
        gr.DrawLine(pen, 10, top + 4, 190, top + 4)

        gr.DrawString(label, font, Brushes.Black, 20, top)
        If flag = True Then
            val = "Active"
        Else
            val = "Inactive"
        End If
        gr.DrawString(val, font, Brushes.Black, 150, top, sformat)

        sformat.Dispose()
        pen.Dispose()
        top += 4
    End Sub

    ''' <summary>
    ''' top is passed by value, so only this method's local position moves. With every Select
    ''' matching, 30 rows are drawn from 47 down to 47 + 30×4 = 167. A Select value with no matching
    ''' Case prints no row, and the rows below shift up. An unmatched output type also leaves the
    ''' unit suffix empty in the five output value labels.
    ''' </summary>
    Friend Sub PrintInputsConfig(ByVal gr As Graphics, ByVal font As Font, ByVal top As Single)
        Dim CurrentOutputUnit As String = ""
        Dim AlarmConfig As Object = Nothing
        Dim ToStringStatus As Object = Nothing

        ' These fonts are created and disposed here. The font passed in is replaced by boldFont
        ' for headers and regularFont for rows.
        Dim boldFont As New Font("Arial", 0.9652, FontStyle.Bold, GraphicsUnit.Millimeter)
        Dim regularFont As New Font("Arial", 0.889, FontStyle.Regular, GraphicsUnit.Millimeter)

        font = boldFont
        TextLinePrint(gr, font, "Input", "", top)
        font = regularFont

        Select Case PnL_Input1._InFreqRange
            Case 0
                TextLinePrint(gr, font, "-Input Frequency Range", "50Hz", top)
            Case 1
                TextLinePrint(gr, font, "-Input Frequency Range", "500Hz", top)
            Case 2
                TextLinePrint(gr, font, "-Input Frequency Range", "5kHz", top)
            Case 3
                TextLinePrint(gr, font, "-Input Frequency Range", "50kHz", top)
        End Select

        Select Case PnL_Input1._InFltEnable
            Case 0
                TextLinePrint(gr, font, "-Input Fault Enable", "Inactive", top)
            Case 1
                TextLinePrint(gr, font, "-Input Fault Enable", "Active", top)
        End Select

        TextLinePrint(gr, font, "-Input Downscale [Div]", PnL_Output1._InputDownScale, top)
        TextLinePrint(gr, font, "-Input Upscale [Div]", PnL_Output1._InputUpScale, top)

        font = boldFont
        TextLinePrint(gr, font, "Tag", "", top)
        font = regularFont
        TextLinePrint(gr, font, "Channel tag", PnL_TAG._Text, top)

        font = boldFont
        TextLinePrint(gr, font, "Output", "", top)
        font = regularFont
        Select Case PnL_Output1._OutType
            Case 0
                TextLinePrint(gr, font, "-Output type", "Current Source (4-20 mA)", top)
                CurrentOutputUnit = "[µA]"
            Case 1
                TextLinePrint(gr, font, "-Output type", "Current Sink (4-20 mA)", top)
                CurrentOutputUnit = "[µA]"
            Case 2
                TextLinePrint(gr, font, "-Output type", "Voltage (1-5 Vdc)", top)
                CurrentOutputUnit = "[Vdc]"
            Case 3
                TextLinePrint(gr, font, "-Output type", "Custom Current Source", top)
                CurrentOutputUnit = "[µA]"
            Case 4
                TextLinePrint(gr, font, "-Output type", "Custom Current Sink", top)
                CurrentOutputUnit = "[µA]"
            Case 5
                TextLinePrint(gr, font, "-Output type", "Custom Voltage", top)
                CurrentOutputUnit = "[Vdc]"
        End Select

        Select Case PnL_Output1._OutDivider
            Case 0
                TextLinePrint(gr, font, "-Output Repeater Divider", "1:1", top)
            Case 1
                TextLinePrint(gr, font, "-Output Repeater Divider", "10:1", top)
            Case 2
                TextLinePrint(gr, font, "-Output Repeater Divider", "100:1", top)
            Case 3
                TextLinePrint(gr, font, "-Output Repeater Divider", "1000:1", top)
            Case 4
                TextLinePrint(gr, font, "-Output Repeater Divider", "10000:1", top)
            Case 5
                TextLinePrint(gr, font, "-Output Repeater Divider", "100000:1", top)
            Case 6
                TextLinePrint(gr, font, "-Output Repeater Divider", "1000000:1", top)
        End Select

        TextLinePrint(gr, font, "-Output Downscale " + CurrentOutputUnit, PnL_Output1._OutputDownScale, top)
        TextLinePrint(gr, font, "-Output Upscale " + CurrentOutputUnit, PnL_Output1._OutputUpScale, top)

        TextLinePrint(gr, font, "-Output Underrange " + CurrentOutputUnit, PnL_Output1._OutputUnderRange, top)
        TextLinePrint(gr, font, "-Output Overrange " + CurrentOutputUnit, PnL_Output1._OutputOverRange, top)
        TextLinePrint(gr, font, "-Output Fault Value " + CurrentOutputUnit, PnL_Output1._OutputFaultValue, top)

        TextLinePrint(gr, font, "-Output Damping Factor [s]", PnL_Output1._DFactor, top)
        font = boldFont
        TextLinePrint(gr, font, "Tag", "", top)
        font = regularFont
        TextLinePrint(gr, font, "-Tag configuration", PnL_TAG._Text, top)


        font = boldFont
        TextLinePrint(gr, font, "Alarm", "", top)
        font = regularFont

        ' The result is held as Object, so Type, ContactPosition and the other members read below
        ' are resolved late-bound at run time.
        AlarmConfig = PnL_Alarm1.AlamrConfiguration()
        TextLinePrint(gr, font, "-Alarm Configuration", AlarmConfig.Type, top)
        TextLinePrint(gr, font, "-NO Contact Position in Alarm State", AlarmConfig.ContactPosition, top)
        TextLinePrint(gr, font, "-Alarm Fault Configuration", AlarmConfig.AlrmFlt, top)

        TextLinePrint(gr, font, "-Alarm Low Threshold [Div]", AlarmConfig.LowSet, top)
        TextLinePrint(gr, font, "-Alarm Low Threshold Hysteresis [Div]", AlarmConfig.LowHyst, top)
        TextLinePrint(gr, font, "-Alarm High Threshold [Div]", AlarmConfig.HighSet, top)
        TextLinePrint(gr, font, "-Alarm High Threshold Hysteresis [Div]", AlarmConfig.HighHyst, top)

        TextLinePrint(gr, font, "-On  delay [s]", AlarmConfig.OnDelaly, top)
        TextLinePrint(gr, font, "-Off delay [s]", AlarmConfig.OffDelay, top)


        TextLinePrint(gr, font, "", "", top)

        font = boldFont
        ' The note row gives the scale for the values labelled [Div].
        TextLinePrint(gr, font, "N.B.:", "[1 Div = 1/50000 FS]", top)
        font = regularFont

        boldFont.Dispose()
        regularFont.Dispose()
    End Sub

    Private Sub DocBeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Document.BeginPrint
        Dim doc As Drawing.Printing.PrintDocument = sender
        PrintFonts(0) = New Font("Arial", 2.032, FontStyle.Bold, GraphicsUnit.Millimeter)
        PrintFonts(1) = New Font("Arial", 1.27, FontStyle.Bold, GraphicsUnit.Millimeter)
        PrintFonts(2) = New Font("Arial", 1.016, FontStyle.Regular, GraphicsUnit.Millimeter)
        PrintFonts(3) = New Font("Arial", 0.889, FontStyle.Regular, GraphicsUnit.Millimeter)
        PrintFonts(4) = New Font("Arial", 0.635, FontStyle.Regular, GraphicsUnit.Millimeter)
    End Sub

    Private Sub DocPagePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Document.PrintPage
        Dim sformat As New StringFormat
        Dim pen As Pen

        Dim Today As String
        Dim DMODEL As String = ""
        Dim idxPage As Integer = 0


        DMODEL = "Model: " + CommonDll.General.BarrierModel
        idxPage = 1


        ' The date text is year, month name and two-digit day, so day 5 prints as 05.
        Today = Now.Year & " " & GetMonthName(Now.Month) & " " & Format(Now.Day, "00")

        ' Print graphics default to hundredths of an inch, and scaling by 100/25.4 makes one unit
        ' one millimetre. The 180 by 265 frame at (10,10) is therefore 180 mm by 265 mm.
        e.Graphics.ScaleTransform(100 / 25.4, 100 / 25.4)
        pen = New Pen(Color.Black, 0.1!)

        sformat.Alignment = StringAlignment.Center

        Using logo As Bitmap = My.Resources.FENDALIO_RGB_01
            e.Graphics.DrawImage(logo, 15, 15, 68, 16)
        End Using

        e.Graphics.DrawRectangle(pen, 10, 10, 180, 265)
        e.Graphics.DrawLine(pen, 10, 35, 190, 35)
        e.Graphics.DrawLine(pen, 10, 47, 190, 47)

        e.Graphics.DrawString("Configuration Report", PrintFonts(0), Brushes.Black, 90, 20)

        e.Graphics.DrawString(DMODEL, PrintFonts(1), Brushes.Black, 20, 38)
        e.Graphics.DrawString("Serial: ................", PrintFonts(1), Brushes.Black, 80, 38)
        e.Graphics.DrawString("Date: " + Today, PrintFonts(3), Brushes.Black, 150, 40)


        ' idxPage is 1, so the notes and signature footer is drawn only when CfgReport is 0, and
        ' the page label reads CfgReport + 1 of 1.
        If CommonDll.General.CfgReport = idxPage - 1 Then
            e.Graphics.DrawLine(pen, 10, 257, 190, 257)
            e.Graphics.DrawLine(pen, 10, 265, 190, 265)
            e.Graphics.DrawLine(pen, 10, 275, 190, 275)

            e.Graphics.DrawLine(pen, 100, 257, 100, 275)

            e.Graphics.DrawString("Notes:", PrintFonts(3), Brushes.Black, 13, 245)

            e.Graphics.DrawString("Configured by:", PrintFonts(3), Brushes.Black, 13, 259)
            e.Graphics.DrawString("Configured for:", PrintFonts(3), Brushes.Black, 103, 259)

            e.Graphics.DrawString("Example Instruments" & vbCrLf & "Via Esempio 1 | 00000 Example City" & vbCrLf & "phone +00 000 0000000 - fax +00 000 0000001 - web: www.instruments.example", PrintFonts(4), Brushes.Black, New RectangleF(102.5, 265, 90, 15), sformat)
        End If
        e.Graphics.DrawString("Page " & CommonDll.General.CfgReport + 1 & " of " & idxPage, PrintFonts(3), Brushes.Black, 90, 278)

        ' The table starts at 47, the line under the model and date row.
        PrintInputsConfig(e.Graphics, PrintFonts(3), 47)
        ' HasMorePages False ends the job after this single page.
        e.HasMorePages = False

        sformat.Dispose()
        pen.Dispose()

    End Sub


    ''' <summary>
    ''' The fonts are disposed here, so DocBeginPrint must rebuild them for each print or preview
    ''' run.
    ''' </summary>
    Private Sub DocEndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Document.EndPrint
        Page.Clear()
        PrintFonts(0).Dispose()
        PrintFonts(1).Dispose()
        PrintFonts(2).Dispose()
        PrintFonts(3).Dispose()
        PrintFonts(4).Dispose()
    End Sub

    Public Sub DocPrint()
        Dim dlg As New PrintDialog()
        dlg.AllowSomePages = True
        dlg.AllowCurrentPage = False
        dlg.AllowPrintToFile = False
        dlg.AllowSelection = False
        dlg.ShowNetwork = True
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.Document = New Drawing.Printing.PrintDocument()
            Me.Document.PrinterSettings = dlg.PrinterSettings
            ' A ToPage of 0 from the dialog is widened to Integer.MaxValue so the page range has
            ' no upper limit.
            If Me.Document.PrinterSettings.ToPage = 0 Then
                Me.Document.PrinterSettings.ToPage = Integer.MaxValue
            End If
            Me.Document.Print()
            Me.Document.Dispose()
        End If
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' The preview dialog is 20 pixels smaller than the parent in each direction and aligned to its
    ''' left edge. The document is disposed after the dialog closes.
    ''' </summary>
    Public Sub DocPreview(ByVal parent As Form)
        Dim dlg As New PrintPreviewDialog()
        Me.Document = New Drawing.Printing.PrintDocument()
        dlg.Document = Me.Document
        dlg.Width = parent.Width - 20
        dlg.Height = parent.Height - 20
        dlg.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        dlg.Left = parent.Left
        dlg.ShowDialog()
        dlg.Dispose()
        Me.Document.Dispose()
    End Sub

End Class
