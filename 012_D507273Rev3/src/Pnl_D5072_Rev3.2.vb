' Builds a printed or previewed configuration report for this panel through the Document print
' events, and refreshes or writes the device configuration while the control is disabled. DocPrint
' and DocPreview each create a new Document. BeginPrint then fills PrintFonts, and PrintPage draws
' a shared frame plus the content for page index CfgReport (0 inputs, 1 outputs, 2 alarm).
' EndPrint clears Page and disposes the fonts, so each print job must pass through BeginPrint
' before any page uses PrintFonts.
Imports System.Drawing.Drawing2D
Imports CommonDll.FieldBus
Imports CommonDll.General

Partial Public Class Pnl_D5072_Rev3
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Alarm panel whose AlamrConfiguration and _AlarmId are read by PrintAlarmConfig when the
    ''' channel is 2.
    ''' </summary>
    Public WithEvents Pnl_Alarm2 As Pnl_Alarm

#Region "Printing Subs & Functions"

    ''' <summary>
    ''' Prints one alarm block and moves top down through each TextLinePrint call. The locals are
    ''' typed Object, so every member such as Type, Lock or FltMask is resolved at run time. Only ch
    ''' = 2 assigns them a source panel.
    ''' </summary>
    Private Sub PrintAlarmConfig(ByVal gr As Graphics, ByVal font As Drawing.Font, ByRef top As Single, ByVal ch As UShort)
        Dim strType As Object = Nothing
        Dim pAlrm As Object = Nothing

        If ch = 2 Then
            strType = Pnl_Alarm2.AlamrConfiguration
            pAlrm = Pnl_Alarm2
        End If

        ' The ByVal font argument is replaced by fonts created here, and each one is disposed
        ' before the next is made, so the caller's own font object is left untouched.
        font = New Font("Arial", 0.9652, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "", "", top)
        TextLinePrint(gr, font, pAlrm._AlarmId, "", top)

        font.Dispose()
        font = New Font("Arial", 0.889, FontStyle.Regular, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Type", strType.Type, top)
        TextLinePrint(gr, font, "Function", strType.AlrmFunction, top)
        ' Only Lock values 0 and 1 print a line; any other value prints no Lock row at all.
        Select Case strType.Lock
            Case 0
                TextLinePrint(gr, font, "Lock", "Inactive", top)
            Case 1
                TextLinePrint(gr, font, "Lock", "Active", top)
        End Select
        TextLinePrint(gr, font, "NO contact position", strType.ContactPosition, top)
        TextLinePrint(gr, font, "Low set", strType.LowSet, top)
        TextLinePrint(gr, font, "Low hysteresis", strType.LowHyst, top)
        TextLinePrint(gr, font, "High set", strType.HighSet, top)
        TextLinePrint(gr, font, "High hysteresis", strType.HighHyst, top)
        TextLinePrint(gr, font, "On delay [s]", strType.OnDelaly, top)
        TextLinePrint(gr, font, "Off delay [s]", strType.OffDelay, top)

        TextLinePrint(gr, font, "", "", top)
        font.Dispose()
        font = New Font("Arial", 0.9652, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Faults conditions", "", top)


        font.Dispose()
        font = New Font("Arial", 0.889, FontStyle.Regular, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "In case of fault condition", strType.AlrmFlt, top)

        ' A zero mask prints one explanatory line instead of testing individual bits.
        If strType.FltMask = 0 Then
            TextLinePrint(gr, font, "No fault condition has been selected", "", top)
        Else
            ' Bits are split by channel, as Pnl_Faults sets them: internal fault is bit 0 for
            ' both, then Temp1/Value1 read the even bits 2, 4, … 10 and Temp2/Value2 the odd bits
            ' 3, 5, … 11.
            Select Case strType.AlrmFunction
                Case "Temp1", "Value1"
                    ' Example: with FltMask = &H5 (bits 0 and 2), a Temp1 alarm prints Internal
                    ' fault and Burnout, while the same mask on Temp2 prints only Internal fault,
                    ' because Temp2 checks bit 3 for Burnout.
                    If ((strType.FltMask >> 0) And &H1) Then
                        TextLinePrint(gr, font, "Internal fault", "Active", top)
                    End If
                    If ((strType.FltMask >> 2) And &H1) Then
                        TextLinePrint(gr, font, "Burnout", "Active", top)
                    End If
                    If ((strType.FltMask >> 4) And &H1) Then
                        TextLinePrint(gr, font, "Cold junction", "Active", top)
                    End If
                    If ((strType.FltMask >> 6) And &H1) Then
                        TextLinePrint(gr, font, "Cable resistance", "Active", top)
                    End If
                    If ((strType.FltMask >> 8) And &H1) Then
                        TextLinePrint(gr, font, "In out of specification", "Active", top)
                    End If
                    If ((strType.FltMask >> 10) And &H1) Then
                        TextLinePrint(gr, font, "Output saturation", "Active", top)
                    End If

                Case "Temp2", "Value2"
                    If ((strType.FltMask >> 0) And &H1) Then
                        TextLinePrint(gr, font, "Internal fault", "Active", top)
                    End If
                    If ((strType.FltMask >> 3) And &H1) Then
                        TextLinePrint(gr, font, "Burnout", "Active", top)
                    End If
                    If ((strType.FltMask >> 5) And &H1) Then
                        TextLinePrint(gr, font, "Cold junction", "Active", top)
                    End If
                    If ((strType.FltMask >> 7) And &H1) Then
                        TextLinePrint(gr, font, "Cable resistance", "Active", top)
                    End If
                    If ((strType.FltMask >> 9) And &H1) Then
                        TextLinePrint(gr, font, "In out of specification", "Active", top)
                    End If
                    If ((strType.FltMask >> 11) And &H1) Then
                        TextLinePrint(gr, font, "Output saturation", "Active", top)
                    End If

                ' Any function name other than the four listed is tested against the same odd bit
                ' positions as the second channel.
                Case Else
                    If ((strType.FltMask >> 0) And &H1) Then
                        TextLinePrint(gr, font, "Internal fault", "Active", top)
                    End If
                    If (((strType.FltMask >> 3) And &H1) And ((strType.FltMask >> 3) And &H1)) Then
                        TextLinePrint(gr, font, "Burnout", "Active", top)
                    End If
                    If (((strType.FltMask >> 5) And &H1) And ((strType.FltMask >> 5) And &H1)) Then
                        TextLinePrint(gr, font, "Cold junction", "Active", top)
                    End If
                    If (((strType.FltMask >> 7) And &H1) And ((strType.FltMask >> 7) And &H1)) Then
                        TextLinePrint(gr, font, "Cable resistance", "Active", top)
                    End If
                    If (((strType.FltMask >> 9) And &H1) And ((strType.FltMask >> 9) And &H1)) Then
                        TextLinePrint(gr, font, "In out of specification", "Active", top)
                    End If
                    If (((strType.FltMask >> 11) And &H1) And ((strType.FltMask >> 11) And &H1)) Then
                        TextLinePrint(gr, font, "Output saturation", "Active", top)
                    End If
            End Select
        End If
        ' Closing blank line, then the last local font of this method is released.
        TextLinePrint(gr, font, "", "", top)
        font.Dispose()
    End Sub

    ''' <summary>
    ''' Creates the five report fonts, sized in millimetres and shrinking from the title font at
    ''' index 0 down to the small footer font at index 4, for use by every PrintPage call of this
    ''' job.
    ''' </summary>
    Private Sub DocBeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Document.BeginPrint
        Dim PrintDoc As Drawing.Printing.PrintDocument

        'vengono inizializzati i font
        PrintDoc = CType(sender, Drawing.Printing.PrintDocument)
        PrintFonts(0) = New Font("Arial", 2.032, FontStyle.Bold, GraphicsUnit.Millimeter)
        PrintFonts(1) = New Font("Arial", 1.27, FontStyle.Bold, GraphicsUnit.Millimeter)
        PrintFonts(2) = New Font("Arial", 1.016, FontStyle.Regular, GraphicsUnit.Millimeter)
        PrintFonts(3) = New Font("Arial", 0.889, FontStyle.Regular, GraphicsUnit.Millimeter)
        PrintFonts(4) = New Font("Arial", 0.635, FontStyle.Regular, GraphicsUnit.Millimeter)
    End Sub

    'Manda in stampa una pagina
    Private Sub DocPagePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Document.PrintPage
        ' Draws one page. Objects created here (pen, format) are disposed at the end of each call,
        ' while the fonts live for the whole job.
        Dim CenteredFormat As New StringFormat
        Dim PrintStr As String = "", strDate As String
        Dim PrintPen As Pen
        Dim Ypos As Single
        Dim TotalPageNr As Integer = 0

        PrintStr = "Model: " & BarrierModel

        ' Fixed at three pages to match the CfgReport branches 0, 1 and 2 below.
        TotalPageNr = 3

        ' Example: the 5th of a month gives day "05" through the "00" format, with the month name
        ' from GetMonthName between year and day.
        strDate = Now.Year & " " & GetMonthName(Now.Month) & " " & Format(Now.Day, "00")
        'uses millimeters as drawing units
        e.Graphics.ScaleTransform(100 / 25.4, 100 / 25.4)

        'creating pen object
        PrintPen = New Pen(Color.Black, 0.1)

        'This statemet sets the string alignment to be center aligned, but does not change margins
        CenteredFormat.Alignment = StringAlignment.Center

        Using logo As Bitmap = My.Resources.FENDALIO_RGB_01
            ' After the scale transform, all coordinates are millimetres; e.g. 10 mm becomes 10 ×
            ' 100/25.4 ≈ 39.4 page units.
            e.Graphics.DrawImage(logo, 15, 15, 68, 16)
        End Using

        'draws a square to indicate the borders of the label
        e.Graphics.DrawRectangle(PrintPen, 10, 10, 180, 265)
        'draws two long horizontal lines
        e.Graphics.DrawLine(PrintPen, 10, 35, 190, 35)
        ' The lines at 35 and 47 mm bound the model/serial/date band; 47 is also where page
        ' content starts.
        e.Graphics.DrawLine(PrintPen, 10, 47, 190, 47)
        'draws some label
        e.Graphics.DrawString("Configuration Report", PrintFonts(0), Brushes.Black, 90, 20)
        e.Graphics.DrawString(PrintStr, PrintFonts(1), Brushes.Black, 20, 38)
        ' The serial is not taken from the device; the label is followed by a fixed run of sixteen
        ' Chr(46) characters.
        e.Graphics.DrawString("Serial: " & Chr(46) & Chr(46) & Chr(46) & Chr(46) & Chr(46) & Chr(46) & Chr(46) & Chr(46) & Chr(46) & Chr(46) & Chr(46) & Chr(46) & Chr(46) & Chr(46) & Chr(46) & Chr(46), PrintFonts(1), Brushes.Black, 80, 38)
        e.Graphics.DrawString("Date: " & strDate, PrintFonts(3), Brushes.Black, 150, 40)

        ' Only the last page (index 2) gets the notes line, signature boxes and contact footer in
        ' the 257–275 mm strip.
        If CfgReport = TotalPageNr - 1 Then
            e.Graphics.DrawLine(PrintPen, 10, 257, 190, 257)
            e.Graphics.DrawLine(PrintPen, 10, 265, 190, 265)
            e.Graphics.DrawLine(PrintPen, 10, 275, 190, 275)

            ' The vertical line at 100 mm splits the strip into the "Configured by" and
            ' "Configured for" halves.
            e.Graphics.DrawLine(PrintPen, 100, 257, 100, 275)

            e.Graphics.DrawString("Notes:", PrintFonts(3), Brushes.Black, 13, 245)
            e.Graphics.DrawString("Configured by:", PrintFonts(3), Brushes.Black, 13, 259)
            e.Graphics.DrawString("Configured for:", PrintFonts(3), Brushes.Black, 103, 259)

            ' The contact text is centred inside a rectangle starting at 102.5 mm, so it sits in
            ' the right half below the 265 mm line.
            e.Graphics.DrawString("Sample Devices Ltd" & vbCrLf & _
                             "1 Example Street | 00000 Sample Town" & vbCrLf & _
                             "phone +00 000 0000000 - fax +00 000 0000001 - web: www.sampledevices.example", _
                             PrintFonts(4), Brushes.Black, New RectangleF(102.5, 265, 90, 15), CenteredFormat)

        End If

        ' CfgReport is zero-based, so index 0 prints "Page 1 of 3".
        e.Graphics.DrawString("Page " + CStr(CfgReport + 1) + " of " + CStr(TotalPageNr), PrintFonts(3), Brushes.Black, 90, 278)

        ' Content starts on the header's lower line; each Print helper advances Ypos by reference
        ' as it writes rows.
        Ypos = 47

        If CfgReport = 0 Then
            PrintInputConfig(e.Graphics, PrintFonts(3), Ypos, 1)
            ' Model index 4 adds the second input channel; other models print channel 1 only.
            If D5000ModelIndex = 4 Then
                PrintInputConfig(e.Graphics, PrintFonts(3), Ypos, 2)
            End If
            PrintInputSpeedConfig(e.Graphics, PrintFonts(3), Ypos)

            ' There are more pages to print.
            e.HasMorePages = True
        ElseIf CfgReport = 1 Then
            Ypos = 47
            PrintOutputsConfig(e.Graphics, Me.Font, Ypos, 1)
            If D5000ModelIndex = 4 Then
                PrintOutputsConfig(e.Graphics, PrintFonts(3), Ypos, 2)
            End If

            ' There are more pages to print.
            e.HasMorePages = True
        ElseIf CfgReport = 2 Then
            Ypos = 47
            ' The alarm page prints only channel 2, the one case PrintAlarmConfig maps to a panel.
            PrintAlarmConfig(e.Graphics, PrintFonts(3), Ypos, 2)
            ' There are no more pages to print.
            e.HasMorePages = False
        End If
        ' Per-page objects are released here because PrintPage runs once for every page.
        CenteredFormat.Dispose()
        PrintPen.Dispose()
    End Sub

    ''' <summary>
    ''' Frees the fonts made in BeginPrint; a later job recreates them, so their disposal here does
    ''' not affect the next report.
    ''' </summary>
    Private Sub DocEndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Document.EndPrint
        Page.Clear()

        'libera risorse
        PrintFonts(0).Dispose()
        PrintFonts(1).Dispose()
        PrintFonts(2).Dispose()
        PrintFonts(3).Dispose()
        PrintFonts(4).Dispose()
    End Sub

    ''' <summary>
    ''' Lets the user choose a printer, then prints synchronously on a fresh Document and disposes
    ''' it once Print returns.
    ''' </summary>
    Public Sub DocPrint()
        Dim PrintDialog1 As New PrintDialog

        PrintDialog1.AllowSomePages = True
        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.ShowNetwork = True

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Document = New Drawing.Printing.PrintDocument
            Document.PrinterSettings = PrintDialog1.PrinterSettings
            ' A ToPage of 0 is replaced by Integer.MaxValue to leave the page range open at its
            ' upper end.
            If (Document.PrinterSettings.ToPage = 0) Then
                Document.PrinterSettings.ToPage = Integer.MaxValue
            End If
            Document.Print()
            Document.Dispose()
        End If
        PrintDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Shows a modal preview about 20 pixels smaller than the parent and aligned to its left edge.
    ''' The dialog drives the same print events, and both objects are disposed after it closes.
    ''' </summary>
    Public Sub DocPreview(ByVal parent As Form)
        Dim PPControl As New PrintPreviewDialog

        Document = New Drawing.Printing.PrintDocument
        PPControl.Document = Document
        PPControl.Width = parent.Width - 20
        PPControl.Height = parent.Height - 20
        PPControl.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        PPControl.Left = parent.Left
        PPControl.ShowDialog()

        PPControl.Dispose()
        Document.Dispose()
    End Sub

#End Region


    '===========================================================================
    Public Function ReadFromSerial() As Boolean
        ' Disables the control while VarsToScreen refreshes the screen, and always reports True.
        Me.Enabled = False
        VarsToScreen()
        Me.Enabled = True
        Return True
    End Function

    ''' <summary>
    ''' Returns the result of D5072.ConfigInfo.Write; the control is re-enabled whether the write
    ''' succeeded or not.
    ''' </summary>
    Public Function WriteToSerial() As Boolean
        Me.Enabled = False
        '-----------------------------------------------
        Dim ok As Boolean = D5072.ConfigInfo.Write()
        '--------------------------------------
        Me.Enabled = True
        Return ok
    End Function
End Class
