Imports System.Drawing.Printing

''' <summary>
''' The one-page configuration report of the panels that print their settings as rows of label and
''' value (007, 016 and SWC5090's D5231E and D5293S panels): a heading with the model and the date,
''' then the rows. Their DocPreview and DocPrint hand the rows here.
''' </summary>
Public Class ReportPrint

    Private WithEvents Document As New PrintDocument
    Private ReadOnly Rows As IList(Of String())

    Public Sub New(ByVal rows As IList(Of String()))
        Me.Rows = rows
    End Sub

    Public Sub Preview(ByVal parent As Form)
        Using dlg As New PrintPreviewDialog
            dlg.Document = Document
            dlg.Width = parent.Width - 20
            dlg.Height = parent.Height - 20
            dlg.ShowDialog()
        End Using
    End Sub

    Public Sub Print()
        Using dlg As New PrintDialog
            dlg.Document = Document
            If dlg.ShowDialog() = DialogResult.OK Then Document.Print()
        End Using
    End Sub

    Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles Document.PrintPage
        Dim top As Single = 40
        Using title As New Font("Arial", 14, FontStyle.Bold), font As New Font("Arial", 10)
            e.Graphics.DrawString("Configuration Report", title, Brushes.Black, 40, top)
            e.Graphics.DrawString("Model: " & General.BarrierModel & "    Date: " & Now.ToString("yyyy MMM dd"), font, Brushes.Black, 40, top + 30)
            top += 70
            For Each row In Rows
                e.Graphics.DrawString(row(0), font, Brushes.Black, 40, top)
                e.Graphics.DrawString(row(1), font, Brushes.Black, 320, top)
                top += 18
            Next
        End Using
    End Sub

End Class

''' <summary>
''' The common members of the ASCII panels that hold little of their own (016's D5240T, SWC5090's
''' D5231E and D5293S), as SWC5090 calls them late bound. A read and a write take the module's
''' Modbus settings with the panel's own values (ReadOwn, WriteOwn), a write ends with the store
''' through the command word 464 of the ASCII models, and the report lists ReportRows.
''' </summary>
Public Class AsciiPanel
    Inherits UserControl

    ''' <summary>
    ''' SWC5090's main form, set by the panel; late bound (UpdateTitle).
    ''' </summary>
    Protected MainForm As Object

    Private ReadOnly Hidden As New List(Of TabPage)
    Private TabHost As TabControl

    ''' <summary>
    ''' The module's Modbus settings: ModbusInfo, those of the ASCII link.
    ''' </summary>
    Protected Overridable ReadOnly Property Settings As Object
        Get
            Return General.ModbusInfo
        End Get
    End Property

    Public Sub Load_Module()
        General.ModuleFileName = ""
        General.ReadModule = True
        General.Star = True
    End Sub

    Public Overridable Sub VarsToScreen()
    End Sub

    ''' <summary>
    ''' Nothing to take from the screen where the panel edits nothing.
    ''' </summary>
    Public Overridable Sub VarsFromScreen()
    End Sub

    Protected Overridable Function ReadOwn() As Boolean
        Return True
    End Function

    Protected Overridable Function WriteOwn() As Boolean
        Return True
    End Function

    Public Function ReadFromModule() As Boolean
        General.Star = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()
        If Not Settings.ReadSerial() OrElse Not ReadOwn() Then
            ASCII.MsgError("Communication Error")
            Return False
        End If
        VarsToScreen()
        General.ReadModule = True
        Return True
    End Function

    Public Function WriteToModule() As Boolean
        General.Star = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()
        VarsFromScreen()
        If Not WriteOwn() OrElse Not ModBusWriteToSerial() OrElse Not ModuleEepromStore() Then
            ASCII.MsgError("Communication Error")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The panel's part of the configuration file, after the Modbus settings SWC5090 writes.
    ''' </summary>
    Public Overridable Function WriteToFile(ByVal bw As IO.BinaryWriter) As Boolean
        Return True
    End Function

    Public Overridable Function ReadFromFile(ByVal br As IO.BinaryReader) As Boolean
        Return True
    End Function

    Public Sub ReadFromFile()
        VarsToScreen()
        MainForm.UpdateTitle()
        General.Star = True
    End Sub

    ''' <summary>
    ''' Maintenance mode (2), store configuration (8), run the store (1), with their pauses.
    ''' </summary>
    Public Overridable Function ModuleEepromStore() As Boolean
        For Each cmd In {2, 8, 1}
            If Not ASCII.SerialWriteInt16(464, cmd) Then Return False
            Threading.Thread.Sleep(If(cmd = 1, 1000, 200))
        Next
        Return True
    End Function

    Public Function ModBusWriteToSerial() As Boolean
        Return Settings.WriteSerial()
    End Function

    ''' <summary>
    ''' SWC5090 resets an ASCII module's Modbus link itself; these panels give no Modbus command.
    ''' </summary>
    Public Function MBus_initializtion() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' These panels have no data logger, so there is no record to save.
    ''' </summary>
    Public Function SaveCsvFile(ByVal FName As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' The Modbus settings as FormModbus names them: "address 1, 38400 baud, even parity 1 stop bit".
    ''' </summary>
    Protected Function ModbusText() As String
        Dim bauds() As String = {"4800", "9600", "19200", "38400", "57600", "115200"}
        Dim formats() As String = {"no parity", "even parity", "odd parity"}
        Return "address " & Settings.address.value & ", " & bauds(Math.Min(CInt(Settings.baudrate.value), 5)) & " baud, " &
            formats(Math.Min(CInt(Settings.format.value And 3), 2)) & " 1 stop bit"
    End Function

    Protected Overridable Function ReportRows() As List(Of String())
        Return New List(Of String()) From {New String() {"Modbus", ModbusText()}}
    End Function

    Public Sub DocPreview(ByVal parent As Form)
        Call New ReportPrint(ReportRows()).Preview(parent)
    End Sub

    Public Sub DocPrint()
        Call New ReportPrint(ReportRows()).Print()
    End Sub

    ''' <summary>
    ''' Takes the page off its tab control until UnHideTab puts it back (the debug tabs).
    ''' </summary>
    Protected Sub HideTab(ByVal Page As TabPage)
        TabHost = Page.Parent
        Hidden.Add(Page)
        TabHost.TabPages.Remove(Page)
    End Sub

    Protected Sub UnHideTab(ByVal ShowTab As Integer)
        If Not TabHost.TabPages.Contains(Hidden(ShowTab)) Then TabHost.TabPages.Add(Hidden(ShowTab))
    End Sub

End Class
