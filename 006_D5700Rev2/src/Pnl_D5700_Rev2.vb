' Shows and edits the settings of a module held in HMux5700.ModuleInfo and CalibInfo. It moves
' them between the device, binary files, a key;value text file and the screen, and prints them as
' a one-page report. Reading goes from the device into ModuleInfo and CalibInfo and then through
' VarsToScreen, which unpacks the Addr1000 block through MappingVars into the device and debug
' boxes. Writing goes through VarsFromScreen, which rereads and repacks that block and writes
' ModuleInfo and EepromStore. MappingVars is shared state: VirtualMapping or VirtualMapping2 must
' rebuild its variable list and load Addr1000 before WriteAllVars, DebugValues or WritePartialVars
' update it. Which tabs are visible depends on the order pages were hidden into ArrTab at load and
' on the mode chosen from SelectedPwd.
Imports System.Data
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Collections
Imports CommonDll

Public Class Pnl_D5700_Rev2
    ''' <summary>
    ''' Slots 0 to 4 are filled at BeginPrint and disposed at EndPrint; the other slots of the 11
    ''' stay empty. Slot 3 is the body font of the header, footer and page number.
    ''' </summary>
    Private PrintFonts(10) As Font
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses of DocBeginPrint, DocPagePrint and DocEndPrint
    ''' attach to whichever PrintDocument DocPrint or DocPreview assigns here.
    ''' </summary>
    Private WithEvents Document As PrintDocument
    ''' <summary>
    ''' Emptied at the end of each print job by DocEndPrint.
    ''' </summary>
    Private Page As New Collection
    ''' <summary>
    ''' Row source for CB_BaudRate, rebuilt by CB_Initialization. Each row's position must equal its
    ''' Index column, because SelectedIndex is used as that Index.
    ''' </summary>
    Dim TB_BaudRate As New DataTable
    ''' <summary>
    ''' Row source for CB_Polling_Address: 63 rows whose Value equals their position, so
    ''' SelectedIndex is the polling address itself.
    ''' </summary>
    Dim TB_Addresses As New DataTable

    ''' <summary>
    ''' Layout and values of the Addr1000 block. VirtualMapping or VirtualMapping2 rebuilds its
    ''' variable list, and WriteAllVars, DebugValues and WritePartialVars then update it, so they
    ''' must run after one of the two rebuilds.
    ''' </summary>
    Dim MappingVars As New MemoryMapping
    ''' <summary>
    ''' Scratch array that every GetUshortFromBytes call resizes and returns as the same array.
    ''' </summary>
    Dim ArrBytes(100) As UShort
    Dim packedTemp() As Byte
    Dim DomainName As String

    Dim EepromMappings() As UShort

    ''' <summary>
    ''' Pages removed by HideTabPage, in removal order. UnHideTabPage takes a position in this list,
    ''' so Load must hide TB_User before TB_Debug for 0 and 1 to mean those pages.
    ''' </summary>
    Dim ArrTab As New ArrayList
    ''' <summary>
    ''' Held as Object, so calls such as UpdateTitle and SetStatusText are bound at run time and
    ''' fail only when reached if the form lacks them.
    ''' </summary>
    Dim MainForm As Object

    ' <summary>
    ' Printing instructions
    ' </summary>
    Private Sub TextLinePrint(ByVal gr As Graphics, ByVal font As Font, ByVal label As String, ByVal text As String, ByRef top As Single)
        ' Draws one 4 mm table row at top. It draws a divider at x 100 and a rule under the row
        ' from x 10 to 190, puts the label at x 20 and the value left-aligned just right of the
        ' divider, then advances the caller's top by 4 through ByRef. An empty label and text give
        ' a blank spacer row.
        Dim frmSF As New StringFormat
        Dim pn As New Pen(System.Drawing.Color.Black, 0.1)

        frmSF.Alignment = StringAlignment.Near
        gr.DrawLine(pn, 100, top, 100, top + 4)
        gr.DrawLine(pn, 10, top + 4, 190, top + 4)

        gr.DrawString(label, font, Brushes.Black, 20, top)

        gr.DrawString(text, font, Brushes.Black, 101, top, frmSF)

        frmSF.Dispose()
        pn.Dispose()
        top += 4
    End Sub

    ''' <summary>
    ''' Uses the same row layout as TextLinePrint, but the value is the word Active or Inactive
    ''' centred on x 150. The caller's top also advances by 4.
    ''' </summary>
    Private Sub FlagLinePrint(ByVal gr As Graphics, ByVal font As Font, ByVal label As String, ByVal flag As Boolean, ByRef top As Single)
        Dim frmSF As New StringFormat
        Dim pn As New Pen(System.Drawing.Color.Black, 0.1)
        Dim text As String

        frmSF.Alignment = StringAlignment.Center

        gr.DrawLine(pn, 100, top, 100, top + 4)
        gr.DrawLine(pn, 10, top + 4, 190, top + 4)

        gr.DrawString(label, font, Brushes.Black, 20, top)

        If flag Then
            text = "Active"
        Else
            text = "Inactive"
        End If
        gr.DrawString(text, font, Brushes.Black, 150, top, frmSF)

        frmSF.Dispose()
        pn.Dispose()
        top += 4
    End Sub

    ''' <summary>
    ''' Prints the settings from the current control values, not from ModuleInfo, as five titled
    ''' groups starting at top. top is ByVal here but passed ByRef to each TextLinePrint, so every
    ''' row moves the local cursor 4 mm down: the 28 rows take the table from 47 to 159, above the
    ''' footer at 246. The font argument is replaced at once, so the caller's font is neither used
    ''' nor disposed. Each heading and body font made here is disposed before the next is created.
    ''' </summary>
    Friend Sub PrintConfig(ByVal gr As Graphics, ByVal font As Font, ByVal top As Single)
        PrintReport = 0

        font = New Font("Arial", 0.9652F, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Master", "", top)
        font.Dispose()
        font = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)

        ' With no selection, SelectedValue or SelectedItem is Nothing and ToString throws, so
        ' these combos need a selection before printing.
        TextLinePrint(gr, font, "Polling Address ", CB_Polling_Address.SelectedValue.ToString, top)

        TextLinePrint(gr, font, "Master type ", CB_MasterType.SelectedItem.ToString, top)

        ' For the bound combo, Text is the displayed BaurdRate column, not the Index.
        TextLinePrint(gr, font, "Baud rate ", CB_BaudRate.Text, top)
        TextLinePrint(gr, font, "", "", top)

        font.Dispose()
        font = New Font("Arial", 0.9652F, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Scan", "", top)
        font.Dispose()
        font = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Scan mode ", CB_ScanMode.SelectedItem.ToString, top)

        TextLinePrint(gr, font, "Scan Command ", CB_Scan_Command.SelectedItem.ToString, top)
        TextLinePrint(gr, font, "", "", top)

        font.Dispose()
        font = New Font("Arial", 0.9652F, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Communication", "", top)
        font.Dispose()
        font = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Retry on busy ", TXT_RtrOnBusy.Text.Trim(), top)
        TextLinePrint(gr, font, "Retry on error ", TXT_RtrOnError.Text.Trim(), top)
        TextLinePrint(gr, font, "Search mode ", CB_Search_mode.SelectedItem.ToString, top)

        TextLinePrint(gr, font, "", "", top)

        font.Dispose()
        font = New Font("Arial", 0.9652F, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Message", "", top)
        font.Dispose()
        font = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Message ", TXT_MSG.Text.Trim(), top)
        TextLinePrint(gr, font, "", "", top)

        font.Dispose()
        font = New Font("Arial", 0.9652F, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Device", "", top)
        font.Dispose()
        font = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Tag ", TXT_TAG.Text.Trim(), top)
        TextLinePrint(gr, font, "Descriptor ", TXT_DSC.Text.Trim(), top)
        TextLinePrint(gr, font, "Last configuration day ", TXT_CFG_DAY.Text.Trim(), top)
        TextLinePrint(gr, font, "Last configuration month ", TXT_CFG_MONTH.Text.Trim(), top)
        TextLinePrint(gr, font, "Last configuration year ", TXT_CFG_YEAR.Text.Trim(), top)
        TextLinePrint(gr, font, "Device Id ", TXT_DEV_ID.Text.Trim(), top)
        TextLinePrint(gr, font, "Hardware revision ", TXT_HW_REV.Text.Trim(), top)
        TextLinePrint(gr, font, "Default Preambles to Device", TXT_preS2M.Text.Trim(), top)
        TextLinePrint(gr, font, "Assembly number ", TXT_ASY_NUMBER.Text.Trim(), top)
        TextLinePrint(gr, font, "Long Tag ", TXT_LONGTAG.Text.Trim(), top)
        font.Dispose()


    End Sub

    ''' <summary>
    ''' Runs once per job before the first page. The five fonts are sized in millimetres to match
    ''' the page scale DocPagePrint sets.
    ''' </summary>
    Private Sub DocBeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles Document.BeginPrint
        Dim doc As PrintDocument = CType(sender, PrintDocument)

        PrintFonts(0) = New Font("Arial", 2.032F, FontStyle.Bold, GraphicsUnit.Millimeter)
        PrintFonts(1) = New Font("Arial", 1.27F, FontStyle.Bold, GraphicsUnit.Millimeter)
        PrintFonts(2) = New Font("Arial", 1.016F, FontStyle.Regular, GraphicsUnit.Millimeter)
        PrintFonts(3) = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)
        PrintFonts(4) = New Font("Arial", 0.635F, FontStyle.Regular, GraphicsUnit.Millimeter)

    End Sub

    ''' <summary>
    ''' Draws the single report page: frame, logo, title, header, the footer on the last page, then
    ''' the settings table through PrintConfig. The page count is fixed at 1, so footer and data
    ''' appear only when General.CfgReport is 0. For any other value the page carries just the
    ''' frame, header and page number.
    ''' </summary>
    Private Sub DocPagePrint(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles Document.PrintPage
        Dim frmSF As New StringFormat
        Dim datepage As String
        Dim pn As New Pen(System.Drawing.Color.Black, 0.1)
        Dim totalpages As Integer = 0
        Dim section As String = ""

        section = "Model: " + General.BarrierModel
        totalpages = 1

        ' The date text is year, month name, then the day padded to two digits by the 00 format;
        ' day 7 prints as 07.
        datepage = CStr((Now.Year) & " " & GlobalVars.GetMonthName(Now.Month) & " " & Format(Now.Day, "00"))

        ' Scale page
        e.Graphics.ScaleTransform(3.937008F, 3.937008F)

        ' Draw logo
        frmSF.Alignment = StringAlignment.Center

        ' After the scale above, 3.937008 = 100 / 25.4 turns the default hundredth-of-an-inch unit
        ' into millimetres, so every coordinate on this page is in mm. The logo sits 15 mm in and
        ' is 68 by 16 mm.
        Using logo As Bitmap = My.Resources.FENDALIO_RGB_01
            e.Graphics.DrawImage(logo, 15, 15, 68, 16)
        End Using
        ' The page frame starts at (10,10) and is 180 by 265 mm, so it reaches x 190 and y 275.
        ' The rules at y 35 and 47 close the title band and the header band, and PrintConfig
        ' starts its rows at 47.
        e.Graphics.DrawRectangle(pn, 10, 10, 180, 265)
        e.Graphics.DrawLine(pn, 10, 35, 190, 35)
        e.Graphics.DrawLine(pn, 10, 47, 190, 47)

        e.Graphics.DrawString("Configuration Report", PrintFonts(0), Brushes.Black, 90, 20)

        ' Draw header
        e.Graphics.DrawString(section, PrintFonts(3), Brushes.Black, 20, 38)
        ' Serial is printed as a row of dots, not as a value from the device.
        e.Graphics.DrawString("Serial: ................", PrintFonts(3), Brushes.Black, 20, 42)
        e.Graphics.DrawString("Date: " + datepage, PrintFonts(3), Brushes.Black, 150, 42)

        ' Draw footer
        If General.CfgReport = totalpages - 1 Then
            ' The footer is drawn only on the last page, which with totalpages 1 means when
            ' CfgReport is 0. Rules at y 257, 265 and 275 and the divider at x 100 box the notes,
            ' the two signature fields and the text block.
            e.Graphics.DrawLine(pn, 10, 257, 190, 257)
            e.Graphics.DrawLine(pn, 10, 265, 190, 265)
            e.Graphics.DrawLine(pn, 10, 275, 190, 275)
            e.Graphics.DrawLine(pn, 100, 257, 100, 265)

            e.Graphics.DrawString("Notes:", PrintFonts(3), Brushes.Black, 13, 246)
            e.Graphics.DrawString("Configured by:", PrintFonts(3), Brushes.Black, 13, 259)
            e.Graphics.DrawString("Configured for:", PrintFonts(3), Brushes.Black, 103, 259)

            frmSF.Alignment = StringAlignment.Near
            ' Near alignment in a 120 by 15 mm rectangle wraps the two-line text inside the footer
            ' box. Center is restored afterwards for any later centred string.
            e.Graphics.DrawString("Sample Instruments - Example Street 1 | 00000 Example City" + vbCrLf + "phone +00 000 0000000 - fax +00 000 0000001 - web: www.sample-instruments.example", PrintFonts(4), Brushes.Black, New RectangleF(13, 267, 120, 15), frmSF)
            frmSF.Alignment = StringAlignment.Center
        End If

        ' CfgReport is zero-based, so 0 prints Page 1 of 1.
        e.Graphics.DrawString("Page " + CStr(General.CfgReport + 1) + " of " + CStr(totalpages), PrintFonts(3), Brushes.Black, 90, 278)

        ' Print data
        If General.CfgReport = 0 Then
            ' Table rows start on the header rule at y 47.
            PrintConfig(e.Graphics, PrintFonts(3), 47)

            ' Ends the job after this page. HasMorePages is False by default, so other CfgReport
            ' values also stop after one page.
            e.HasMorePages = False
        End If

        frmSF.Dispose()
        pn.Dispose()
    End Sub

    Private Sub DocEndPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles Document.EndPrint
        ' Runs after the last page, also for preview. It disposes exactly the five fonts
        ' BeginPrint made, so any new font slot needs a matching line here.
        Page.Clear()

        PrintFonts(0).Dispose()
        PrintFonts(1).Dispose()
        PrintFonts(2).Dispose()
        PrintFonts(3).Dispose()
        PrintFonts(4).Dispose()
    End Sub

    ''' <summary>
    ''' Shows the printer dialog and prints on OK. Page ranges may be entered, but a range only
    ''' bounds a job that already ends after one page.
    ''' </summary>
    Public Sub DocPrint()
        Dim dlg As New PrintDialog
        dlg.AllowSomePages = True
        dlg.AllowCurrentPage = False
        dlg.AllowPrintToFile = False
        dlg.AllowSelection = False
        dlg.ShowNetwork = True
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' A fresh PrintDocument is assigned to the WithEvents field so the three handlers fire
            ' for it.
            Document = New PrintDocument
            Document.PrinterSettings = dlg.PrinterSettings
            ' A ToPage of 0 is replaced by Int32.MaxValue so the range sets no upper limit.
            If Document.PrinterSettings.ToPage = 0 Then Document.PrinterSettings.ToPage = Int32.MaxValue
            ' Print returns only after the whole job has run through the event handlers, so the
            ' document can be disposed on the next line.
            Document.Print()
            Document.Dispose()
        End If

        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Previews the same report in a modal dialog sized 20 pixels smaller than parent and aligned
    ''' with its left edge. The preview runs the same BeginPrint, PrintPage and EndPrint handlers to
    ''' render the page.
    ''' </summary>
    Public Sub DocPreview(ByVal parent As System.Windows.Forms.Form)
        Dim ppv As New PrintPreviewDialog

        Document = New PrintDocument
        ppv.Document = Document
        ppv.Width = parent.Width - 20
        ppv.Height = parent.Height - 20
        ppv.FormBorderStyle = FormBorderStyle.FixedDialog
        ppv.Left = parent.Left
        ' ShowDialog blocks until the preview closes, so both objects are disposed only after
        ' that.
        ppv.ShowDialog()

        ppv.Dispose()
        Document.Dispose()
    End Sub

    ''' <summary>
    ''' Disables the panel while VarsToScreen reads ModuleInfo and CalibInfo from the device and
    ''' fills the controls. Finally re-enables it even when that throws. The result is True whenever
    ''' VarsToScreen returns normally; an exception passes to the caller after the panel is enabled
    ''' again.
    ''' </summary>
    Public Function ReadFromSerial() As Boolean
        Me.Enabled = False
        Try
            VarsToScreen()
        Finally
            Me.Enabled = True
        End Try

        ReadFromSerial = True
    End Function

    Public Function WriteToSerial() As Boolean
        ' Input is blocked while ModuleInfo and CalibInfo are written. A write the module does not
        ' answer returns False.
        Me.Enabled = False
        Try
            ' Return False here still runs Finally, so the panel is re-enabled. CalibInfo is not
            ' written when ModuleInfo fails.
            If Not HMux5700.ModuleInfo.Write() Then Return False
            If Not HMux5700.CalibInfo.Write() Then Return False
        Finally
            Me.Enabled = True
        End Try

        WriteToSerial = True
    End Function

    ''' <summary>
    ''' Loads nine ModuleInfo fields and then four strings in exactly the order WriteToFile stores
    ''' them. A change to one order must be made in the other, or later fields are read from the
    ''' wrong bytes. The strings go straight into the text boxes, while the numeric fields stay in
    ''' ModuleInfo until ReadFromFile() shows them.
    ''' </summary>
    Public Function ReadFromFile(ByVal br As System.IO.BinaryReader) As Boolean
        Try
            HMux5700.ModuleInfo.scanType.ReadFromFile(br)
            HMux5700.ModuleInfo.pollingAddress.ReadFromFile(br)
            HMux5700.ModuleInfo.baudRate.ReadFromFile(br)
            HMux5700.ModuleInfo.scanEnabled.ReadFromFile(br)

            HMux5700.ModuleInfo.srcType.ReadFromFile(br)
            HMux5700.ModuleInfo.retryOnBsy.ReadFromFile(br)
            HMux5700.ModuleInfo.retryOnErr.ReadFromFile(br)
            HMux5700.ModuleInfo.masterType.ReadFromFile(br)

            HMux5700.ModuleInfo.nPreamblesSlave2Master.ReadFromFile(br)
            TXT_MSG.Text = br.ReadString
            TXT_TAG.Text = br.ReadString
            TXT_DSC.Text = br.ReadString
            TXT_LONGTAG.Text = br.ReadString

        Catch ex As Exception
            ' Any read error, such as a truncated file, returns False without a message. Fields
            ' already read keep their new values.
            ReadFromFile = False

            Exit Function
        End Try

        ReadFromFile = True
    End Function

    ''' <summary>
    ''' Saves the same nine fields and four trimmed strings in the order ReadFromFile reads them,
    ''' taken from ModuleInfo as it stands. Screen edits reach the file only if they were first
    ''' copied into ModuleInfo, as VarsFromScreenFile does. Success and failure are both reported to
    ''' the user by message box.
    ''' </summary>
    Public Function WriteToFile(ByVal bw As System.IO.BinaryWriter) As Boolean
        Try
            HMux5700.ModuleInfo.scanType.WriteToFile(bw)
            HMux5700.ModuleInfo.pollingAddress.WriteToFile(bw)
            HMux5700.ModuleInfo.baudRate.WriteToFile(bw)
            HMux5700.ModuleInfo.scanEnabled.WriteToFile(bw)

            HMux5700.ModuleInfo.srcType.WriteToFile(bw)
            HMux5700.ModuleInfo.retryOnBsy.WriteToFile(bw)
            HMux5700.ModuleInfo.retryOnErr.WriteToFile(bw)
            HMux5700.ModuleInfo.masterType.WriteToFile(bw)

            HMux5700.ModuleInfo.nPreamblesSlave2Master.WriteToFile(bw)
            ' BinaryWriter.Write(String) stores a length prefix, which BinaryReader.ReadString in
            ' ReadFromFile depends on.
            bw.Write(TXT_MSG.Text.Trim())
            bw.Write(TXT_TAG.Text.Trim())
            bw.Write(TXT_DSC.Text.Trim())
            bw.Write(TXT_LONGTAG.Text.Trim())

        Catch ex As Exception
            MsgBox("Error: File not saved")

            WriteToFile = False

            Exit Function
        End Try
        MsgBox("File created successful", MsgBoxStyle.Information, "Sample Instruments " + General.BarrierModel)

        WriteToFile = True
    End Function

    ''' <summary>
    ''' Sends the screen to the device. Star and ModuleFileName are cleared first, so the title no
    ''' longer refers to a file and OnAnyChange stops marking edits. VarsFromScreen writes
    ''' ModuleInfo and EepromStore itself. ConfigWriteToSerial then writes ModuleInfo again together
    ''' with CalibInfo, and only that second step decides the result.
    ''' </summary>
    Public Function WriteToModule() As Boolean
        General.Star = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()

        VarsFromScreen()
        If Not ConfigWriteToSerial() Then
            ASCII.MsgError("Communication Error")
            WriteToModule = False

            Exit Function
        End If

        WriteToModule = True
    End Function

    ''' <summary>
    ''' Reads through General.ModbusInfo3 and then ReadFromSerial, which fills the screen.
    ''' General.ReadModule is set only when both succeed.
    ''' </summary>
    Public Function ReadFromModule() As Boolean
        General.Star = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()

        If Not ConfigReadFromSerial() Then
            ASCII.MsgError("Communication Error")
            ReadFromModule = False

            Exit Function
        End If
        General.ReadModule = True
        ReadFromModule = True
    End Function
    ''' <summary>
    ''' Only sets flags: no file name, a module counted as read, and Star on so that later edits
    ''' raise AnyChange.
    ''' </summary>
    Public Sub Load_Module()
        General.ModuleFileName = ""
        General.ReadModule = True
        General.Star = True
    End Sub
    ''' <summary>
    ''' Declared without a return type, so like the functions below it returns an Object holding the
    ''' Boolean. General.ModbusInfo3.ReadSerial must succeed before the panel reads ModuleInfo and
    ''' CalibInfo.
    ''' </summary>
    Public Function ConfigReadFromSerial()
        If Not General.ModbusInfo3.ReadSerial() Then Return False
        If Not ReadFromSerial() Then Return False



        Return True
    End Function

    Public Function ConfigWriteToSerial()
        If Not WriteToSerial() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Writes General.ModbusInfo only; nothing from this panel's controls is copied into it here.
    ''' </summary>
    Public Function ModBusWriteToSerial()
        If Not General.ModbusInfo.WriteSerial Then Return False
        Return True
    End Function

    ''' <summary>
    ''' ReadFromSerialCalibration returns True without contacting the device, so this call always
    ''' succeeds.
    ''' </summary>
    Public Function CalibReadFromSerial()
        If Not ReadFromSerialCalibration() Then Return False

        Return True
    End Function

    ''' <summary>
    ''' WriteToSerialCalibration returns True without any transfer, so this call always succeeds.
    ''' </summary>
    Public Function CalibWriteToSerial()
        If Not WriteToSerialCalibration() Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Returns True at once without writing anything.
    ''' </summary>
    Public Function DebugWriteToSerial()
        Return True
    End Function

    ''' <summary>
    ''' ReadFromSerialDebug returns True, so this returns True as well.
    ''' </summary>
    Public Function DebugReadFromSerial()
        If Not ReadFromSerialDebug() Then Return False

        Return True
    End Function

    ''' <summary>
    ''' This and the three functions below return True without doing any transfer.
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
    ''' Shows the ModuleInfo values loaded by ReadFromFile(br) and turns Star on, so edits from now
    ''' on mark the data as changed.
    ''' </summary>
    Public Sub ReadFromFile()
        VarsToScreenFile()
        MainForm.UpdateTitle()
        General.Star = True
    End Sub

#Region "EEPROM Alias Variables"

    ''' <summary>
    ''' The result of EepromStore.Write is not checked; True is returned in every case.
    ''' </summary>
    Public Function ModuleEepromStore() As Boolean
        HMux5700.EepromStore.Write()
        Return True
    End Function

#End Region

    Private Sub BT_WriteColl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BT_ReadColl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub BTN_INI_FILE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BT_TEST_RS485_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim success As Boolean = False


    End Sub

    ''' <summary>
    ''' Rebuilds both combo sources: 63 polling addresses 0 to 62 whose text and value are the
    ''' number, and one baud-rate row per RS485_BaudRates entry holding its rate and Index.
    ''' DisplayMember and ValueMember must match the column names exactly, including BaurdRate.
    ''' Other methods use SelectedIndex as the address and as the Index, so rows must stay in this
    ''' order.
    ''' </summary>
    Private Sub CB_Initialization()
        TB_Addresses = New DataTable
        TB_BaudRate = New DataTable

        CB_Polling_Address.Items.Clear()
        CB_BaudRate.Items.Clear()
        CB_Polling_Address.DisplayMember = "Text"
        CB_Polling_Address.ValueMember = "Value"

        CB_BaudRate.DisplayMember = "BaurdRate"
        CB_BaudRate.ValueMember = "Index"
        TB_Addresses.Columns.Add("Text", GetType(String))
        TB_Addresses.Columns.Add("Value", GetType(UInt16))
        TB_BaudRate.Columns.Add("BaurdRate", GetType(UInt32))
        TB_BaudRate.Columns.Add("Index", GetType(UInt16))

        Dim index As UInt16
        For index = 0 To 62
            ' index.ToString gives the shown text, so row 5 shows 5 and has Value 5.
            TB_Addresses.Rows.Add(index.ToString, index)
        Next
        For Each r As RS485_BaudRate In RS485_BaudRates
            TB_BaudRate.Rows.Add(r.BaudRate, r.Index)
        Next
        CB_Polling_Address.DataSource = TB_Addresses
        CB_BaudRate.DataSource = TB_BaudRate

    End Sub

    ''' <summary>
    ''' Feeds each line of the file at path to extractAteParameters after turning tabs into spaces,
    ''' so tab- and space-separated key;value lines read alike. The reader is closed in Finally even
    ''' when a line throws. A missing file throws from the constructor, before the Try.
    ''' </summary>
    Public Sub ReadIniFile(path As String)

        Dim line As String
        Dim myStream As Integer = -1
        Dim sr As StreamReader
        sr = New StreamReader(path)
        Try
            While Not sr.EndOfStream
                line = Replace(sr.ReadLine, vbTab, " ")
                extractAteParameters(line)
            End While
        Finally
            sr.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Applies one key;value line to a control. Text before the first semicolon is the key and text
    ''' after it is the value, both trimmed. Anything after a second semicolon is ignored, lines
    ''' without a semicolon are skipped and unknown keys do nothing; POL_ADR ; 5 selects address 5.
    ''' value is an Object holding a String, so SelectedIndex targets convert it at run time and
    ''' throw on non-numeric or out-of-range text, which ends ReadIniFile.
    ''' </summary>
    Private Sub extractAteParameters(s As String)
        Dim splited() = s.Split(";")
        If splited.Length < 2 Then Exit Sub
        Dim key As String = splited(0).Trim
        Dim value As Object = splited(1).Trim
        Select Case key
            Case "MUX_SCN_ENA"
                CB_Scan_enabled.SelectedIndex = value
            Case "MUX_SCN_TYP"
                CB_Scan_Command.SelectedIndex = value
            Case "POL_ADR"
                CB_Polling_Address.SelectedIndex = value
            Case "MUX_BAUD"
                CB_BaudRate.SelectedIndex = value
            Case "SRC_TYP"
                CB_Search_mode.SelectedIndex = value
            Case "RTR_ON_BSY"
                TXT_RtrOnBusy.Text = value
            Case "RTR_ON_ERR"
                TXT_RtrOnError.Text = value
            Case "MST_TYP"
                CB_MasterType.SelectedIndex = value
            Case "NUM_S2M_PRE"
                TXT_preS2M.Text = value
            Case "CFG_CHG_CNT"
                TXT_CFG_CHG_CNT.Text = value
            Case "PM_CFG_CHG_FLG"
                CB_PM_CFG_CHG_FLG.SelectedIndex = value
            Case "SM_CFG_CHG_FLG"
                CB_SM_CFG_CHG_FLG.SelectedIndex = value
            Case "LOP_CUR_MOD"
                CB_LOP_CUR_MOD.SelectedIndex = value
            Case "DSC"
                TXT_DSC.Text = value
            Case "TAG"
                TXT_TAG.Text = value
            Case "MSG"
                TXT_MSG.Text = value
            Case "LONGTAG"
                TXT_LONGTAG.Text = value
            Case "TRANSD_S_N"
                TXT_TRANSD_S_N.Text = value
            Case "IN_PRI_VAR"
                TXT_IN_PRI_VAR.Text = value
            Case "IN_SEC_VAR"
                TXT_IN_SEC_VAR.Text = value
            Case "IN_TER_VAR"
                TXT_IN_TER_VAR.Text = value
            Case "IN_QUA_VAR"
                TXT_IN_QUA_VAR.Text = value
            Case "OUT_1ST_EXP_DFL"
                TXT_OUT_1ST_EXP_DFL.Text = value
            Case "OUT_2ND_EXP_DFL"
                TXT_OUT_2ND_EXP_DFL.Text = value
            Case "WRT_PRT_COD"
                CB_WRT_PRT_COD.SelectedIndex = value
            Case "EXP_DEV_TYP"
                TXT_EXP_DEV_TYP.Text = value
            Case "MAN_ID_COD"
                TXT_MAN_ID_COD.Text = value
            Case "LAST_DST_COD"
                ' The file key LAST_DST_COD fills TXT_PRV_LAB_DST_COD.
                TXT_PRV_LAB_DST_COD.Text = value
            Case Else
                ' do nothing
        End Select
    End Sub
    ''' <summary>
    ''' Sets up the panel when it loads: both combo sources, the hidden tab pages and the mode.
    ''' TB_User is hidden before TB_Debug so they become ArrTab positions 0 and 1, which Objs_status
    ''' uses. A SelectedPwd other than 0 or 1 leaves ModeType as it was.
    ''' </summary>
    Private Sub Pnl_D5700_Rev0_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This is a Shared property, so the cross-thread check is turned off for every control in
        ' the process, not only for this panel.
        CheckForIllegalCrossThreadCalls = False
        MainForm.SetStatusText("Data Editing")
        CB_Initialization()

        HideTabPage(TB_User)
        HideTabPage(TB_Debug)

        Select Case SelectedPwd
            Case 0
                ModeType = ModeTypeEnum.User
            Case 1
                ModeType = ModeTypeEnum.Debug
        End Select

        Objs_status()
    End Sub
    ''' <summary>
    ''' frm is kept untyped in MainForm. Load calls into it, so it must be a working form before the
    ''' panel is shown.
    ''' </summary>
    Public Sub New(frm As System.Windows.Forms.Form)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MainForm = frm
    End Sub
    ''' <summary>
    ''' Only Administrator enables GB_Parameters. OEM and any other role leave it disabled.
    ''' </summary>
    Public Sub UserRole(role As SessionRoleEnum)
        Dim myEnable As Boolean = False
        Select Case role
            Case SessionRoleEnum.OEM
                myEnable = False
            Case SessionRoleEnum.Administrator
                myEnable = True
        End Select

        GB_Parameters.Enabled = myEnable

        Refresh()
    End Sub
    ''' <summary>
    ''' Debug shows both group boxes and both tab pages. User hides GB_Debug, shows GB_Parameters,
    ''' enables the communication and device boxes and shows only the user tab. Other modes change
    ''' nothing. Pages are added after any still in TabControl_Main, so their order follows this
    ''' call order.
    ''' </summary>
    Private Sub Objs_status()
        Select Case ModeType
            Case Is = ModeTypeEnum.Debug
                GBox_visibility(True)
                UnHideTabPage(0)
                UnHideTabPage(1)
            Case ModeTypeEnum.User
                GB_Debug.Visible = False
                GB_Parameters.Visible = True
                GB_Communication.Enabled = True
                GB_Device.Enabled = True
                UnHideTabPage(0)

        End Select
    End Sub

    ''' <summary>
    ''' rOnly is applied as the visibility of both boxes together.
    ''' </summary>
    Private Sub GBox_visibility(ByVal rOnly As Boolean)
        GB_Debug.Visible = rOnly
        GB_Parameters.Visible = rOnly
    End Sub
    ''' <summary>
    ''' Removes the page and remembers it at the next ArrTab position, which is the number later
    ''' passed to UnHideTabPage.
    ''' </summary>
    Public Sub HideTabPage(ByVal tabPage As TabPage)
        Dim oTBPage As TabPage = tabPage
        ArrTab.Add(oTBPage)
        TabControl_Main.TabPages.Remove(oTBPage)
    End Sub

    ''' <summary>
    ''' ShowTab is an ArrTab position, not a tab index. A position that was never filled throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub UnHideTabPage(ByVal ShowTab As Integer)
        TabControl_Main.TabPages.Add(ArrTab(ShowTab))
    End Sub

    ' The names SWC5090 calls late bound (ModBus_Panels.vb).
    Public Sub HideTabPageD5000(ByVal tabPage As TabPage)
        ' A page hidden here joins ArrTab after the pages hidden at load.
        HideTabPage(tabPage)
    End Sub

    Public Sub UnHideTabPageD5000(ByVal ShowTab As Integer)
        UnHideTabPage(ShowTab)
    End Sub


    ' <summary>
    ' Mapping
    ' </summary>
    Private Sub OnAnyChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_RtrOnBusy.TextChanged, TXT_preS2M.TextChanged, CB_Search_mode.SelectionChangeCommitted, TXT_RtrOnError.TextChanged, TXT_MSG.TextChanged, TXT_DSC.TextChanged, TXT_LONGTAG.TextChanged, CB_Polling_Address.SelectionChangeCommitted, CB_BaudRate.SelectionChangeCommitted, CB_BaudRate.SelectionChangeCommitted, TXT_TAG.TextChanged, CB_Scan_Command.SelectionChangeCommitted, CB_ScanMode.SelectionChangeCommitted
        ' Marks unsaved changes only while Star is on and the panel has a parent. The combo
        ' handlers use SelectionChangeCommitted, which fires only for user choices. TextChanged
        ' also fires when code fills the text boxes, so filling them with Star on also sets
        ' AnyChange.
        If General.Star Then
            If Not IsNothing(Me.Parent) Then
                General.AnyChange = True
                MainForm.UpdateTitle()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads ModuleInfo and CalibInfo from the device. VirtualMapping then unpacks Addr1000 into
    ''' the device and debug boxes before the main combos and text boxes are set. CB_Scan_enabled
    ''' and CB_ScanMode both take scanEnabled.
    ''' </summary>
    Public Sub VarsToScreen()
        HMux5700.ModuleInfo.Read()
        HMux5700.CalibInfo.Read()

        VirtualMapping()


        CB_Scan_enabled.SelectedIndex = Convert.ToInt16(HMux5700.ModuleInfo.scanEnabled.value)
        CB_ScanMode.SelectedIndex = Convert.ToInt16(HMux5700.ModuleInfo.scanEnabled.value)
        CB_Scan_Command.SelectedIndex = Convert.ToInt16(HMux5700.ModuleInfo.scanType.value)

        CB_Polling_Address.SelectedIndex = Convert.ToInt16(HMux5700.ModuleInfo.pollingAddress.value)
        ' setBaudRate turns the stored rate code into the combo Index; an unknown code selects
        ' position 0.
        CB_BaudRate.SelectedIndex = Convert.ToInt16(setBaudRate(HMux5700.ModuleInfo.baudRate.value))

        CB_Search_mode.SelectedIndex = Convert.ToInt16(HMux5700.ModuleInfo.srcType.value)
        TXT_RtrOnBusy.Text = HMux5700.ModuleInfo.retryOnBsy.value
        TXT_RtrOnError.Text = HMux5700.ModuleInfo.retryOnErr.value
        CB_MasterType.SelectedIndex = Convert.ToInt16(HMux5700.ModuleInfo.masterType.value)


        TXT_preS2M.Text = HMux5700.ModuleInfo.nPreamblesSlave2Master.value
        ' GetUshortFromBytes spreads the tag words into two entries each before DecodePackedAscii
        ' reads them.
        TXT_TAG.Text = DecodePackedAscii(GetUshortFromBytes(HMux5700.ModuleInfo.Tag.value), 6, 0)

        CB_COLL_UNIT.SelectedIndex = HMux5700.CalibInfo.control.value
    End Sub

    ''' <summary>
    ''' Shows ModuleInfo loaded from a file. It sets the same main fields as VarsToScreen, without a
    ''' device read, the Addr1000 boxes, the tag or CB_COLL_UNIT, because ReadFromFile puts the
    ''' file's strings into their boxes itself.
    ''' </summary>
    Friend Sub VarsToScreenFile()
        CB_Scan_enabled.SelectedIndex = Convert.ToInt16(HMux5700.ModuleInfo.scanEnabled.value)
        CB_ScanMode.SelectedIndex = Convert.ToInt16(HMux5700.ModuleInfo.scanEnabled.value)
        CB_Scan_Command.SelectedIndex = Convert.ToInt16(HMux5700.ModuleInfo.scanType.value)

        CB_Polling_Address.SelectedIndex = Convert.ToInt16(HMux5700.ModuleInfo.pollingAddress.value)
        CB_BaudRate.SelectedIndex = Convert.ToInt16(setBaudRate(HMux5700.ModuleInfo.baudRate.value))

        CB_Search_mode.SelectedIndex = Convert.ToInt16(HMux5700.ModuleInfo.srcType.value)
        TXT_RtrOnBusy.Text = HMux5700.ModuleInfo.retryOnBsy.value
        TXT_RtrOnError.Text = HMux5700.ModuleInfo.retryOnErr.value
        CB_MasterType.SelectedIndex = Convert.ToInt16(HMux5700.ModuleInfo.masterType.value)
        TXT_preS2M.Text = HMux5700.ModuleInfo.nPreamblesSlave2Master.value

    End Sub

    ''' <summary>
    ''' Searches from the stored rate code to the combo Index. An entry with Index 2 whose value
    ''' matches gives 2; no match gives 0.
    ''' </summary>
    Private Function setBaudRate(ByVal value As UShort) As UShort
        For Each r As RS485_BaudRate In RS485_BaudRates
            If r.value = value Then Return r.Index
        Next
        Return 0
    End Function
    ''' <summary>
    ''' Rebuilds the Addr1000 layout as 22 named variables in fixed order, with sizes adding up to
    ''' 108. It then loads the device block and fills the device and debug boxes from it. The list
    ''' and its order must match VirtualMapping2 exactly. It ends by packing the boxes back with
    ''' WriteAllVars, which needs the date and assembly boxes filled here to hold numbers.
    ''' </summary>
    Private Sub VirtualMapping()
        Dim FlgingAsyNum As Short = -1
        Dim AsyNumRev As UInteger = 0
        Dim AsyNumFin As UInteger = 0

        ' Cleared first so a repeated read does not append a second set of variables.
        MappingVars.Vars.Clear()

        MappingVars.Vars.Add(New MemoryMapping.VarType("pCFG_CHG_CNT", &H0, 2, MemoryMapping.VarType.VarTypeEnum.text)) 'pCFG_CHG_CNT 2
        MappingVars.Vars.Add(New MemoryMapping.VarType("pPM_CFG_CHG_FLG", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'pPM_CFG_CHG_FLG 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pSM_CFG_CHG_FLG", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'pSM_CFG_CHG_FLG 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pLOP_CUR_MOD", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'pLOP_CUR_MOD 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pDSC", &H0, 12, MemoryMapping.VarType.VarTypeEnum.packedAscii)) 'pDSC 12
        MappingVars.Vars.Add(New MemoryMapping.VarType("pDAT", &H0, 3, MemoryMapping.VarType.VarTypeEnum.standard)) 'pDAT 3
        MappingVars.Vars.Add(New MemoryMapping.VarType("pFIN_ASYS_NUM", &H0, 3, MemoryMapping.VarType.VarTypeEnum.text)) 'pFIN_ASYS_NUM 3
        MappingVars.Vars.Add(New MemoryMapping.VarType("pLNG_TAG", &H0, 32, MemoryMapping.VarType.VarTypeEnum.Ascii)) 'pLNG_TAG 32
        MappingVars.Vars.Add(New MemoryMapping.VarType("pMSG", &H0, 24, MemoryMapping.VarType.VarTypeEnum.packedAscii)) 'pMSG 24
        MappingVars.Vars.Add(New MemoryMapping.VarType("pUNQ_DEV_IDN", &H0, 4, MemoryMapping.VarType.VarTypeEnum.text))
        MappingVars.Vars.Add(New MemoryMapping.VarType("pTRANSD_S_N", &H0, 4, MemoryMapping.VarType.VarTypeEnum.text)) 'pTRANSD_S_N 4
        MappingVars.Vars.Add(New MemoryMapping.VarType("pIN_PRI_VAR", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'Mod.pIN_PRI_VAR 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pIN_SEC_VAR", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'Mod.pIN_SEC_VAR 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pIN_TER_VAR", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'Mod.pIN_TER_VAR 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pIN_QUAR_VAR", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'Mod.pIN_QUAR_VAR 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pOUT_1ST_EXP_DFL", &H0, 4, MemoryMapping.VarType.VarTypeEnum.standard)) 'pOUT_1ST_EXP_DFL 4
        MappingVars.Vars.Add(New MemoryMapping.VarType("pOUT_2ND_EXP_DFL", &H0, 4, MemoryMapping.VarType.VarTypeEnum.standard)) 'pOUT_2ND_EXP_DFL 4
        MappingVars.Vars.Add(New MemoryMapping.VarType("pWRT_PTR_COD", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'pWRT_PTR_COD 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pHW_REV_LEV", &H0, 2, MemoryMapping.VarType.VarTypeEnum.standard)) 'pHW_REV_LEV 2
        MappingVars.Vars.Add(New MemoryMapping.VarType("pEXP_DEV_TYP", &H0, 2, MemoryMapping.VarType.VarTypeEnum.standard)) 'pEXP_DEV_TYP 2
        MappingVars.Vars.Add(New MemoryMapping.VarType("pMAN_ID_COD", &H0, 2, MemoryMapping.VarType.VarTypeEnum.standard)) 'pMAN_ID_COD 2
        MappingVars.Vars.Add(New MemoryMapping.VarType("pPRV_LAB_DST_COD", &H0, 2, MemoryMapping.VarType.VarTypeEnum.standard)) 'pPRV_LAB_DST_COD 2

        ' SetIndex runs once the list is complete, and before setValue loads the Addr1000 words
        ' spread into two entries each.
        MappingVars.SetIndex()
        MappingVars.setValue(GetUshortFromBytes(HMux5700.ModuleInfo.Addr1000.value))

        TXT_CFG_CHG_CNT.Text = MappingVars.getValue("pCFG_CHG_CNT")

        CB_PM_CFG_CHG_FLG.SelectedIndex = MappingVars.getValue("pPM_CFG_CHG_FLG")
        CB_SM_CFG_CHG_FLG.SelectedIndex = MappingVars.getValue("pSM_CFG_CHG_FLG")
        CB_LOP_CUR_MOD.SelectedIndex = MappingVars.getValue("pLOP_CUR_MOD")

        TXT_DSC.Text = MappingVars.getValue("pDSC").ToString.Trim()

        'Retrieve the bytes from the package
        TXT_CFG_DAY.Text = (MappingVars.getValue("pDAT") And &HFF)
        ' pDAT holds the day in bits 0 to 7, the month in bits 8 to 15 and the year minus 1900 in
        ' bits 16 to 23, so the shown year ranges from 1900 to 2155. Shift binds tighter than And,
        ' so each line isolates one byte.
        TXT_CFG_MONTH.Text = (MappingVars.getValue("pDAT") >> 8) And &HFF
        TXT_CFG_YEAR.Text = (MappingVars.getValue("pDAT") >> 16 And &HFF) + 1900
        ' The low 16 bits are shown before the dash and bits 16 to 23 after it. A stored 328914 (5
        ' × 65536 + 1234) shows as 1234-5.
        AsyNumFin = MappingVars.getValue("pFIN_ASYS_NUM") And &HFFFF
        AsyNumRev = (MappingVars.getValue("pFIN_ASYS_NUM") >> 16) And &HFF
        TXT_ASY_NUMBER.Text = CStr(AsyNumFin) + "-" + CStr(AsyNumRev)

        TXT_LONGTAG.Text = MappingVars.getValue("pLNG_TAG").ToString.Trim()
        TXT_MSG.Text = MappingVars.getValue("pMSG").ToString.Trim()
        TXT_DEV_ID.Text = MappingVars.getValue("pUNQ_DEV_IDN")
        TXT_TRANSD_S_N.Text = MappingVars.getValue("pTRANSD_S_N")
        TXT_IN_PRI_VAR.Text = MappingVars.getValue("pIN_PRI_VAR")
        TXT_IN_SEC_VAR.Text = MappingVars.getValue("pIN_SEC_VAR")
        TXT_IN_TER_VAR.Text = MappingVars.getValue("pIN_TER_VAR")
        TXT_IN_QUA_VAR.Text = MappingVars.getValue("pIN_QUAR_VAR")
        TXT_OUT_1ST_EXP_DFL.Text = MappingVars.getValue("pOUT_1ST_EXP_DFL")
        TXT_OUT_2ND_EXP_DFL.Text = MappingVars.getValue("pOUT_2ND_EXP_DFL")
        CB_WRT_PRT_COD.SelectedIndex = MappingVars.getValue("pWRT_PTR_COD")
        TXT_HW_REV.Text = MappingVars.getValue("pHW_REV_LEV")
        TXT_EXP_DEV_TYP.Text = MappingVars.getValue("pEXP_DEV_TYP")
        TXT_MAN_ID_COD.Text = MappingVars.getValue("pMAN_ID_COD")
        TXT_PRV_LAB_DST_COD.Text = MappingVars.getValue("pPRV_LAB_DST_COD")

        MappingVars.resetArrValues()
        ' Packs the boxes just filled back into MappingVars, so the mapping holds the values as
        ' the boxes show them.
        WriteAllVars()
    End Sub

    ''' <summary>
    ''' Reads ModuleInfo from the device again and, in user mode, refills every debug and device box
    ''' from Addr1000. Descriptor, long tag and message are left out, so the text typed in those three
    ''' survives for WritePartialVars.
    ''' </summary>
    Private Sub VirtualMapping2()
        Dim FlgingAsyNum As Short = -1
        Dim AsyNumRev As UInteger = 0
        Dim AsyNumFin As UInteger = 0

        ' A fresh device read makes the current Addr1000 the base, so fields the screen does not
        ' set keep what the device holds.
        HMux5700.ModuleInfo.Read()

        ' Must list the same 22 variables, with the same sizes and order, as VirtualMapping.
        MappingVars.Vars.Clear()

        MappingVars.Vars.Add(New MemoryMapping.VarType("pCFG_CHG_CNT", &H0, 2, MemoryMapping.VarType.VarTypeEnum.text)) 'pCFG_CHG_CNT 2
        MappingVars.Vars.Add(New MemoryMapping.VarType("pPM_CFG_CHG_FLG", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'pPM_CFG_CHG_FLG 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pSM_CFG_CHG_FLG", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'pSM_CFG_CHG_FLG 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pLOP_CUR_MOD", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'pLOP_CUR_MOD 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pDSC", &H0, 12, MemoryMapping.VarType.VarTypeEnum.packedAscii)) 'pDSC 12
        MappingVars.Vars.Add(New MemoryMapping.VarType("pDAT", &H0, 3, MemoryMapping.VarType.VarTypeEnum.standard)) 'pDAT 3
        MappingVars.Vars.Add(New MemoryMapping.VarType("pFIN_ASYS_NUM", &H0, 3, MemoryMapping.VarType.VarTypeEnum.text)) 'pFIN_ASYS_NUM 3
        MappingVars.Vars.Add(New MemoryMapping.VarType("pLNG_TAG", &H0, 32, MemoryMapping.VarType.VarTypeEnum.Ascii)) 'pLNG_TAG 32
        MappingVars.Vars.Add(New MemoryMapping.VarType("pMSG", &H0, 24, MemoryMapping.VarType.VarTypeEnum.packedAscii)) 'pMSG 24
        MappingVars.Vars.Add(New MemoryMapping.VarType("pUNQ_DEV_IDN", &H0, 4, MemoryMapping.VarType.VarTypeEnum.text))
        MappingVars.Vars.Add(New MemoryMapping.VarType("pTRANSD_S_N", &H0, 4, MemoryMapping.VarType.VarTypeEnum.text)) 'pTRANSD_S_N 4
        MappingVars.Vars.Add(New MemoryMapping.VarType("pIN_PRI_VAR", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'Mod.pIN_PRI_VAR 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pIN_SEC_VAR", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'Mod.pIN_SEC_VAR 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pIN_TER_VAR", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'Mod.pIN_TER_VAR 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pIN_QUAR_VAR", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'Mod.pIN_QUAR_VAR 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pOUT_1ST_EXP_DFL", &H0, 4, MemoryMapping.VarType.VarTypeEnum.standard)) 'pOUT_1ST_EXP_DFL 4
        MappingVars.Vars.Add(New MemoryMapping.VarType("pOUT_2ND_EXP_DFL", &H0, 4, MemoryMapping.VarType.VarTypeEnum.standard)) 'pOUT_2ND_EXP_DFL 4
        MappingVars.Vars.Add(New MemoryMapping.VarType("pWRT_PTR_COD", &H0, 1, MemoryMapping.VarType.VarTypeEnum.standard)) 'pWRT_PTR_COD 1
        MappingVars.Vars.Add(New MemoryMapping.VarType("pHW_REV_LEV", &H0, 2, MemoryMapping.VarType.VarTypeEnum.standard)) 'pHW_REV_LEV 2
        MappingVars.Vars.Add(New MemoryMapping.VarType("pEXP_DEV_TYP", &H0, 2, MemoryMapping.VarType.VarTypeEnum.standard)) 'pEXP_DEV_TYP 2
        MappingVars.Vars.Add(New MemoryMapping.VarType("pMAN_ID_COD", &H0, 2, MemoryMapping.VarType.VarTypeEnum.standard)) 'pMAN_ID_COD 2
        MappingVars.Vars.Add(New MemoryMapping.VarType("pPRV_LAB_DST_COD", &H0, 2, MemoryMapping.VarType.VarTypeEnum.standard)) 'pPRV_LAB_DST_COD 2

        MappingVars.SetIndex()
        MappingVars.setValue(GetUshortFromBytes(HMux5700.ModuleInfo.Addr1000.value))

        ' In debug mode the boxes keep what was read and typed, so the debug edits are packed.
        If ModeType = ModeTypeEnum.User Then
            TXT_CFG_CHG_CNT.Text = MappingVars.getValue("pCFG_CHG_CNT")
            CB_PM_CFG_CHG_FLG.SelectedIndex = MappingVars.getValue("pPM_CFG_CHG_FLG")
            CB_SM_CFG_CHG_FLG.SelectedIndex = MappingVars.getValue("pSM_CFG_CHG_FLG")
            CB_LOP_CUR_MOD.SelectedIndex = MappingVars.getValue("pLOP_CUR_MOD")

            'Retrieve the bytes from the package
            TXT_CFG_DAY.Text = (MappingVars.getValue("pDAT") And &HFF)
            TXT_CFG_MONTH.Text = (MappingVars.getValue("pDAT") >> 8) And &HFF
            TXT_CFG_YEAR.Text = (MappingVars.getValue("pDAT") >> 16 And &HFF) + 1900
            AsyNumFin = MappingVars.getValue("pFIN_ASYS_NUM") And &HFFFF
            AsyNumRev = (MappingVars.getValue("pFIN_ASYS_NUM") >> 16) And &HFF
            TXT_ASY_NUMBER.Text = CStr(AsyNumFin) + "-" + CStr(AsyNumRev)

            TXT_DEV_ID.Text = MappingVars.getValue("pUNQ_DEV_IDN")
            TXT_TRANSD_S_N.Text = MappingVars.getValue("pTRANSD_S_N")
            TXT_IN_PRI_VAR.Text = MappingVars.getValue("pIN_PRI_VAR")
            TXT_IN_SEC_VAR.Text = MappingVars.getValue("pIN_SEC_VAR")
            TXT_IN_TER_VAR.Text = MappingVars.getValue("pIN_TER_VAR")
            TXT_IN_QUA_VAR.Text = MappingVars.getValue("pIN_QUAR_VAR")
            TXT_OUT_1ST_EXP_DFL.Text = MappingVars.getValue("pOUT_1ST_EXP_DFL")
            TXT_OUT_2ND_EXP_DFL.Text = MappingVars.getValue("pOUT_2ND_EXP_DFL")
            CB_WRT_PRT_COD.SelectedIndex = MappingVars.getValue("pWRT_PTR_COD")
            TXT_HW_REV.Text = MappingVars.getValue("pHW_REV_LEV")
            TXT_EXP_DEV_TYP.Text = MappingVars.getValue("pEXP_DEV_TYP")
            TXT_MAN_ID_COD.Text = MappingVars.getValue("pMAN_ID_COD")
            TXT_PRV_LAB_DST_COD.Text = MappingVars.getValue("pPRV_LAB_DST_COD")
        End If
        ' Needs the assembly box in its dashed form and numeric date boxes, or Convert throws
        ' before anything is written.
        WriteAllVars()
    End Sub

    ''' <summary>
    ''' Spreads each 16-bit word into two entries, the lowPart8 result first and the highPart8
    ''' result second, so 3 words give 6 entries at 0 to 5. ArrBytes is resized to exactly twice the
    ''' input length, keeping earlier contents, and that same field is returned on every call. An
    ''' empty input leaves an empty array.
    ''' </summary>
    Private Function GetUshortFromBytes(ByVal values() As UShort) As UShort()
        Dim hP, lP As UShort
        Dim I As UShort = 0

        ReDim Preserve ArrBytes((values.Count * 2) - 1)

        For Each val As UShort In values
            lP = lowPart8(val)
            ArrBytes.SetValue(lP, I)
            hP = highPart8(val)
            I += 1
            ArrBytes.SetValue(hP, I)
            I += 1
        Next
        Return ArrBytes
    End Function
    ''' <summary>
    ''' Copies the screen into ModuleInfo and writes it to the device. VirtualMapping2 first rereads
    ''' the module and repacks Addr1000. The main fields and the tag are then taken from the
    ''' controls, and WritePartialVars stores the descriptor, long tag and message into Addr1000.
    ''' Finally ModuleInfo and EepromStore are written, in that order.
    ''' </summary>
    Public Sub VarsFromScreen()
        VirtualMapping2()

        HMux5700.ModuleInfo.scanType.value = Convert.ToUInt16(CB_Scan_Command.SelectedIndex)
        HMux5700.ModuleInfo.pollingAddress.value = Convert.ToUInt16(CB_Polling_Address.SelectedIndex)
        ' getBaudRate maps the combo Index back to the stored code; a position without a matching
        ' entry stores 0.
        HMux5700.ModuleInfo.baudRate.value = Convert.ToUInt16(getBaudRate(CB_BaudRate.SelectedIndex))
        HMux5700.ModuleInfo.scanEnabled.value = Convert.ToUInt16(CB_ScanMode.SelectedIndex)

        HMux5700.ModuleInfo.srcType.value = Convert.ToUInt16(CB_Search_mode.SelectedIndex)
        ' A non-numeric box keeps the previous value. Numeric text is converted by CUShort, which
        ' rounds fractions and throws OverflowException below 0 or above 65535.
        HMux5700.ModuleInfo.retryOnBsy.value = If(IsNumeric(TXT_RtrOnBusy.Text), CUShort(TXT_RtrOnBusy.Text), HMux5700.ModuleInfo.retryOnBsy.value)
        HMux5700.ModuleInfo.retryOnErr.value = If(IsNumeric(TXT_RtrOnError.Text), CUShort(TXT_RtrOnError.Text), HMux5700.ModuleInfo.retryOnErr.value)
        HMux5700.ModuleInfo.masterType.value = Convert.ToUInt16(CB_MasterType.SelectedIndex)

        HMux5700.ModuleInfo.nPreamblesSlave2Master.value = If(IsNumeric(TXT_preS2M.Text), CUShort(TXT_preS2M.Text), HMux5700.ModuleInfo.nPreamblesSlave2Master.value)
        ' The tag is trimmed and upper-cased before PreparePackedAscii with 6, then turned into
        ' words by getUShort2Store.
        HMux5700.ModuleInfo.Tag.value = getUShort2Store(PreparePackedAscii(TXT_TAG.Text.Trim.ToUpper, 6))

        WritePartialVars()

        ' WriteAllVars, in VirtualMapping2, already packed the debug boxes; DebugValues reads the same.
        If ModeType <> 0 Then
            DebugValues()
            ' In any mode other than 0, the scanEnabled value set from CB_ScanMode above is
            ' overwritten from CB_Scan_enabled.
            HMux5700.ModuleInfo.scanEnabled.value = Convert.ToUInt16(CB_Scan_enabled.SelectedIndex)

        End If
        ' Written only after all ModuleInfo fields and Addr1000 are set; EepromStore.Write
        ' follows.
        HMux5700.ModuleInfo.Write()
        HMux5700.EepromStore.Write()

    End Sub
    ''' <summary>
    ''' Copies the same main fields and tag as VarsFromScreen into ModuleInfo, with the same numeric
    ''' fallbacks. It reads and writes no device and leaves Addr1000 alone. The copy stays in
    ''' memory, where WriteToFile reads it.
    ''' </summary>
    Public Sub VarsFromScreenFile()
        HMux5700.ModuleInfo.scanType.value = Convert.ToUInt16(CB_Scan_Command.SelectedIndex)
        HMux5700.ModuleInfo.pollingAddress.value = Convert.ToUInt16(CB_Polling_Address.SelectedIndex)
        HMux5700.ModuleInfo.baudRate.value = Convert.ToUInt16(getBaudRate(CB_BaudRate.SelectedIndex))
        HMux5700.ModuleInfo.scanEnabled.value = Convert.ToUInt16(CB_ScanMode.SelectedIndex)

        HMux5700.ModuleInfo.srcType.value = Convert.ToUInt16(CB_Search_mode.SelectedIndex)
        HMux5700.ModuleInfo.retryOnBsy.value = If(IsNumeric(TXT_RtrOnBusy.Text), CUShort(TXT_RtrOnBusy.Text), HMux5700.ModuleInfo.retryOnBsy.value)
        HMux5700.ModuleInfo.retryOnErr.value = If(IsNumeric(TXT_RtrOnError.Text), CUShort(TXT_RtrOnError.Text), HMux5700.ModuleInfo.retryOnErr.value)
        HMux5700.ModuleInfo.masterType.value = Convert.ToUInt16(CB_MasterType.SelectedIndex)

        HMux5700.ModuleInfo.nPreamblesSlave2Master.value = If(IsNumeric(TXT_preS2M.Text), CUShort(TXT_preS2M.Text), HMux5700.ModuleInfo.nPreamblesSlave2Master.value)
        HMux5700.ModuleInfo.Tag.value = getUShort2Store(PreparePackedAscii(TXT_TAG.Text.Trim.ToUpper, 6))

    End Sub
    ''' <summary>
    ''' Works the reverse way from setBaudRate: the entry whose Index equals rate gives its stored
    ''' value, and no match gives 0.
    ''' </summary>
    Private Function getBaudRate(ByVal rate As UInteger) As UShort
        For Each r As RS485_BaudRate In RS485_BaudRates
            If r.Index = rate Then Return r.value
        Next
        Return 0
    End Function
    ''' <summary>
    ''' Packs every device and debug box into MappingVars with the same steps as WriteAllVars, so
    ''' the two must change together.
    ''' </summary>
    Private Sub DebugValues()
        Dim datAux As UInteger = 0
        Dim dayDAT As UInteger = 0
        Dim monthDAT As UInteger = 0
        Dim yearDAT As UInteger = 0
        Dim finalAsyNum As UInteger


        ' The text before the dash goes to AsyNumRev and the text after it to AsyNumFin. Each part
        ' must fit 0 to 65535, and text without a dash throws IndexOutOfRangeException.
        Dim AsyNumRev As UInteger = Convert.ToUInt16(TXT_ASY_NUMBER.Text.Trim.Split("-")(0))
        Dim AsyNumFin As UInteger = Convert.ToUInt16(TXT_ASY_NUMBER.Text.Trim.Split("-")(1))


        ' The year box is stored as an offset from 1900 to fit the year byte of pDAT.
        yearDAT = (Convert.ToUInt32(TXT_CFG_YEAR.Text.Trim)) - 1900
        monthDAT = Convert.ToUInt32(TXT_CFG_MONTH.Text.Trim)
        dayDAT = Convert.ToUInt32(TXT_CFG_DAY.Text.Trim)

        '1
        MappingVars.updateValue("pCFG_CHG_CNT", TXT_CFG_CHG_CNT.Text.ToUpper.Trim)
        '2
        MappingVars.updateValue("pPM_CFG_CHG_FLG", CB_PM_CFG_CHG_FLG.SelectedIndex)
        '3
        MappingVars.updateValue("pSM_CFG_CHG_FLG", CB_SM_CFG_CHG_FLG.SelectedIndex)
        '4
        MappingVars.updateValue("pLOP_CUR_MOD", CB_LOP_CUR_MOD.SelectedIndex)
        '5
        MappingVars.updateValue("pDSC", TXT_DSC.Text.ToUpper)
        '6   dat [0-7] day  [8-15] month  [16-23] year
        datAux = yearDAT << 16 Or monthDAT << 8 Or dayDAT
        MappingVars.updateValue("pDAT", datAux)
        '8
        finalAsyNum = AsyNumRev + (AsyNumFin << 16)
        MappingVars.updateValue("pFIN_ASYS_NUM", finalAsyNum)
        '9
        MappingVars.updateValue("pLNG_TAG", TXT_LONGTAG.Text.ToUpper.Trim)
        '10
        MappingVars.updateValue("pMSG", TXT_MSG.Text.ToUpper.Trim)
        '11
        MappingVars.updateValue("pUNQ_DEV_IDN", TXT_DEV_ID.Text.ToUpper.Trim)
        '12
        MappingVars.updateValue("pTRANSD_S_N", TXT_TRANSD_S_N.Text.ToUpper.Trim)
        '13
        MappingVars.updateValue("pIN_PRI_VAR", TXT_IN_PRI_VAR.Text.ToUpper.Trim)
        '14
        MappingVars.updateValue("pIN_SEC_VAR", TXT_IN_SEC_VAR.Text.ToUpper.Trim)
        '15
        MappingVars.updateValue("pIN_TER_VAR", TXT_IN_TER_VAR.Text.ToUpper.Trim)
        '16
        MappingVars.updateValue("pIN_QUAR_VAR", TXT_IN_QUA_VAR.Text.ToUpper.Trim)
        '17
        MappingVars.updateValue("pOUT_1ST_EXP_DFL", TXT_OUT_1ST_EXP_DFL.Text.ToUpper.Trim)
        '18
        MappingVars.updateValue("pOUT_2ND_EXP_DFL", TXT_OUT_2ND_EXP_DFL.Text.ToUpper.Trim)
        '19
        MappingVars.updateValue("pWRT_PTR_COD", CB_WRT_PRT_COD.SelectedIndex)
        '20
        MappingVars.updateValue("pHW_REV_LEV", TXT_HW_REV.Text)
        '21
        MappingVars.updateValue("pEXP_DEV_TYP", TXT_EXP_DEV_TYP.Text)
        '22
        MappingVars.updateValue("pMAN_ID_COD", TXT_MAN_ID_COD.Text)
        '23
        MappingVars.updateValue("pPRV_LAB_DST_COD", TXT_PRV_LAB_DST_COD.Text)

    End Sub
    ''' <summary>
    ''' Updates only the descriptor, long tag and message in MappingVars, then stores the whole
    ''' mapping into Addr1000, so the other variables keep what VirtualMapping2 packed. The
    ''' descriptor is upper-cased but not trimmed, unlike the other two.
    ''' </summary>
    Private Sub WritePartialVars()

        MappingVars.updateValue("pDSC", TXT_DSC.Text.ToUpper)
        MappingVars.updateValue("pLNG_TAG", TXT_LONGTAG.Text.ToUpper.Trim)
        MappingVars.updateValue("pMSG", TXT_MSG.Text.ToUpper.Trim)
        HMux5700.ModuleInfo.Addr1000.value = getUShort2Store(MappingVars.getValues)

    End Sub

    ''' <summary>
    ''' Packs every device and debug box into MappingVars. Date and assembly number are recombined
    ''' into the bit layout VirtualMapping reads, combo boxes give their SelectedIndex, and most
    ''' text is upper-cased and trimmed.
    ''' </summary>
    Private Sub WriteAllVars()
        Dim datAux As UInteger = 0
        Dim dayDAT As UInteger = 0
        Dim monthDAT As UInteger = 0
        Dim yearDAT As UInteger = 0
        Dim finalAsyNum As UInteger


        ' These parts make a round trip with VirtualMapping. 1234-5 gives 1234 in the low 16 bits
        ' and 5 << 16 = 327680 above it, 328914 in total, which reads back as 1234-5. A part above
        ' 65535 throws OverflowException.
        Dim AsyNumRev As UInteger = Convert.ToUInt16(TXT_ASY_NUMBER.Text.Trim.Split("-")(0))
        Dim AsyNumFin As UInteger = Convert.ToUInt16(TXT_ASY_NUMBER.Text.Trim.Split("-")(1))


        yearDAT = (Convert.ToUInt32(TXT_CFG_YEAR.Text.Trim)) - 1900
        monthDAT = Convert.ToUInt32(TXT_CFG_MONTH.Text.Trim)
        dayDAT = Convert.ToUInt32(TXT_CFG_DAY.Text.Trim)

        '1
        MappingVars.updateValue("pCFG_CHG_CNT", TXT_CFG_CHG_CNT.Text.ToUpper.Trim)
        '2
        MappingVars.updateValue("pPM_CFG_CHG_FLG", CB_PM_CFG_CHG_FLG.SelectedIndex)
        '3
        MappingVars.updateValue("pSM_CFG_CHG_FLG", CB_SM_CFG_CHG_FLG.SelectedIndex)
        '4
        MappingVars.updateValue("pLOP_CUR_MOD", CB_LOP_CUR_MOD.SelectedIndex)
        '5
        MappingVars.updateValue("pDSC", TXT_DSC.Text.ToUpper)
        '6   dat [0-7] day  [8-15] month  [16-23] year
        datAux = yearDAT << 16 Or monthDAT << 8 Or dayDAT
        ' Day 7 and month 3 give 3 << 8 Or 7 = 775 in the low 16 bits, with the year offset placed
        ' above them from bit 16.
        MappingVars.updateValue("pDAT", datAux)
        '8
        finalAsyNum = AsyNumRev + (AsyNumFin << 16)
        ' AsyNumRev, the text before the dash, lands in the low bits, and AsyNumFin is shifted up
        ' to bit 16.
        MappingVars.updateValue("pFIN_ASYS_NUM", finalAsyNum)
        '9
        MappingVars.updateValue("pLNG_TAG", TXT_LONGTAG.Text.ToUpper.Trim)
        '10
        MappingVars.updateValue("pMSG", TXT_MSG.Text.ToUpper.Trim)
        '11
        MappingVars.updateValue("pUNQ_DEV_IDN", TXT_DEV_ID.Text.ToUpper.Trim)
        '12
        MappingVars.updateValue("pTRANSD_S_N", TXT_TRANSD_S_N.Text.ToUpper.Trim)
        '13
        MappingVars.updateValue("pIN_PRI_VAR", TXT_IN_PRI_VAR.Text.ToUpper.Trim)
        '14
        MappingVars.updateValue("pIN_SEC_VAR", TXT_IN_SEC_VAR.Text.ToUpper.Trim)
        '15
        MappingVars.updateValue("pIN_TER_VAR", TXT_IN_TER_VAR.Text.ToUpper.Trim)
        '16
        MappingVars.updateValue("pIN_QUAR_VAR", TXT_IN_QUA_VAR.Text.ToUpper.Trim)
        '17
        MappingVars.updateValue("pOUT_1ST_EXP_DFL", TXT_OUT_1ST_EXP_DFL.Text.ToUpper.Trim)
        '18
        MappingVars.updateValue("pOUT_2ND_EXP_DFL", TXT_OUT_2ND_EXP_DFL.Text.ToUpper.Trim)
        '19
        MappingVars.updateValue("pWRT_PTR_COD", CB_WRT_PRT_COD.SelectedIndex)
        '20
        MappingVars.updateValue("pHW_REV_LEV", TXT_HW_REV.Text)
        '21
        MappingVars.updateValue("pEXP_DEV_TYP", TXT_EXP_DEV_TYP.Text)
        '22
        MappingVars.updateValue("pMAN_ID_COD", TXT_MAN_ID_COD.Text)
        '23
        MappingVars.updateValue("pPRV_LAB_DST_COD", TXT_PRV_LAB_DST_COD.Text)

    End Sub

End Class
