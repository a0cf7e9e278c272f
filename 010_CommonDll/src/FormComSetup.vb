' Lets the user pick and check the serial port used to reach a device, using shared state such as
' MainComName, MainComPort, TestSerialPort, SerPort and TimOut. On load it lists the serial ports
' and preselects MainComName. The test button tries the ASCII exchange "P 0" first and then a
' Modbus register read through MBus. A port is accepted only when the reply equals 18253. The two
' InitializeComPort functions run the same checks over every port name, and OK stores the selected
' name in MainComName.
Imports System.IO.Ports

Public Class FormComSetup

    Sub FormComSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ComPortLoad()

    End Sub

    Public Sub ComPortLoad()

        ' --- populates COMs combobox -------------------------------------------------------------
        Dim comindex As Integer
        ' The list is cleared first, so calling this again does not add duplicate entries.
        ComboComs.Items.Clear()
        For Each sName As String In My.Computer.Ports.SerialPortNames
            ComboComs.Items.Add(sName)
        Next
        If ComboComs.Items.Count = 0 Then
            ' With no ports the dialog closes itself, and Exit Sub skips selecting an index in an
            ' empty list.
            MsgError("No COM ports available for setup")
            Close()
            Exit Sub
        End If
        ' --- selects possible current COM port ---------------------------------------------------
        comindex = ComboComs.FindStringExact(MainComName)

        ' FindStringExact matches the whole name. If the saved name is not listed, the first port is
        ' selected instead.
        If comindex = -1 Then comindex = 0

        ' Setting the index raises SelectedIndexChanged, which enables the test button and puts
        ' the port name in its caption.
        ComboComs.SelectedIndex = comindex

    End Sub


    Sub Com_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboComs.SelectedIndexChanged
        BT_Test.Enabled = True
        BT_Test.Text = "Test Port " & ComboComs.SelectedItem
    End Sub

    ''' <summary>
    ''' Scans the ports in order and sends "P 0" through ExchangeModuleMessage, which writes the
    ''' reply number into comindex. The first port that replies 18253 is kept open as MainComPort.
    ''' If no port matches, the function returns False.
    ''' </summary>
    Public Function ASCII_InitializeComPort() As Boolean

        Dim comindex As Integer
        comindex = 0

        ' The previous main port is closed and released before the scan, so its port name can be
        ' opened again.
        If MainComPort IsNot Nothing Then
            MainComPort.Close()
            MainComPort.Dispose()
        End If

        For Each sName As String In My.Computer.Ports.SerialPortNames
            Try
                TestSerialPort = New SerialPort
                CloseComPort(TestSerialPort)
                OpenComPort(TestSerialPort, sName)

                If ExchangeModuleMessage(TestSerialPort, "P 0", comindex) Then

                    If comindex = 18253 Then
                        MainComName = sName
                        MainComPort = TestSerialPort
                        Return True
                    End If
                End If


            Catch ex As Exception

            End Try
            ' This is reached after a port fails or does not match, including after a swallowed
            ' exception, so the test port is closed before the next name is tried.
            CloseComPort(TestSerialPort)
        Next

        Return False
    End Function

    ''' <summary>
    ''' Sets up MBus on each port at 38400 baud, even parity, one stop bit and TimOut 200. It reads
    ''' one input register at GMCodeAddr and then one at address 100, and accepts the port if either
    ''' value is 18253. MainComPort is then taken from SerPort.
    ''' </summary>
    Public Function ModBus_InitializeComPort(GMCodeAddr As UShort) As Boolean

        Dim FWCodegmi As New VarUshort(GMCodeAddr, 0, Cmd_enum.ReadInputRegisters, 0)
        Dim iocommand As New VarUshort(100, 0, Cmd_enum.ReadInputRegisters, 0)

        If MainComPort IsNot Nothing Then
            MainComPort.Close()
            MainComPort.Dispose()
        End If

        For Each sName As String In My.Computer.Ports.SerialPortNames
            Try
                ' Closes any Modbus connection from the previous port before MasterInit reopens
                ' one.
                MBus.ComPortClose()
                MBus.CommParams.BaudRate = 38400
                MBus.CommParams.Parity = Parity.Even
                MBus.CommParams.StopBits = StopBits.One
                TimOut = 200
                MBus.MasterInit(sName, ModbusMaster.Endianness.Little)


                If FWCodegmi.Read(1) Then
                    If FWCodegmi.value = 18253 Then
                        MainComName = sName
                        MainComPort = SerPort
                        Return True
                    End If

                End If

                ' --- io command --------------------------------------------------------------------------
                If iocommand.Read(1) Then
                    If iocommand.value = 18253 Then
                        MainComName = sName
                        MainComPort = SerPort
                        Return True
                    End If

                End If

            Catch ex As Exception

            End Try
            MBus.ComPortClose()
        Next

        MBus.ComPortClose()
        Return False
    End Function

    ''' <summary>
    ''' Checks only the port whose name matches comname, ignoring case. It returns False at once if
    ''' MainComPort is already assigned.
    ''' </summary>
    Public Function ASCII_ComPort_Test(comname As String) As Boolean
        Dim comindex As Integer
        comindex = 0
        If MainComPort IsNot Nothing Then Return False
        For Each sName As String In My.Computer.Ports.SerialPortNames
            If sName.ToUpper = comname.ToUpper Then
                Try
                    OpenComPort(TestSerialPort, sName)
                    ExchangeModuleMessage(TestSerialPort, "P 0", comindex)
                Catch ex As Exception
                End Try
                CloseComPort(TestSerialPort)
                ' comindex stays 0 when the exchange throws, so a failed port falls through to
                ' False. On a match, MainComPort is reopened under the same name.
                If comindex = 18253 Then
                    MainComName = sName
                    OpenComPort(MainComPort, MainComName)
                    Return True
                End If

            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Works like ModBus_InitializeComPort but for one named port, and it reads register 0 instead
    ''' of a given address. Unlike the ASCII test, it returns True at once when MainComPort is
    ''' already set.
    ''' </summary>
    Public Function MODBUS_ComPort_Test(comname As String) As Boolean
        Dim FWCodegmi As New VarUshort(0, 0, Cmd_enum.ReadInputRegisters, 0)
        Dim commandio As New VarUshort(100, 0, Cmd_enum.ReadInputRegisters, 0)

        If MainComPort IsNot Nothing Then Return True
        For Each sName As String In My.Computer.Ports.SerialPortNames
            If sName.ToUpper = comname.ToUpper Then
                Try

                    MBus.CommParams.BaudRate = 38400
                    MBus.CommParams.Parity = Parity.Even
                    MBus.CommParams.StopBits = StopBits.One
                    TimOut = 200
                    MBus.MasterInit(sName, ModbusMaster.Endianness.Little)


                    If FWCodegmi.Read(1) Then
                        If FWCodegmi.value = 18253 Then
                            MainComName = sName
                            MainComPort = SerPort
                            Return True
                        End If

                    End If

                    If commandio.Read(1) Then
                        If commandio.value = 18253 Then
                            MainComName = sName
                            MainComPort = SerPort
                            Return True
                        End If

                    End If
                Catch ex As Exception
                End Try
                MBus.ComPortClose()
            End If
        Next
        MBus.ComPortClose()
        Return False
    End Function

    Public Sub ButtonTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Test.Click
        Dim result As Boolean = False
        ' The main port is closed first, so the ASCII test is not stopped by its early return.
        CloseComPort(MainComPort)

        result = ASCII_ComPort_Test(ComboComs.SelectedItem)
        If result = False Then
            CloseComPort(MainComPort)
            result = MODBUS_ComPort_Test(ComboComs.SelectedItem)
        End If
        If result = False Then
            MsgError("No VALRABEX device connected to " & ComboComs.SelectedItem)
        Else
            MsgInfo("Test was successful")
        End If

    End Sub

    Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Only the selected name is stored here, without testing it. The caller reads DialogResult to
    ''' tell OK from Cancel.
    ''' </summary>
    Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        MainComName = ComboComs.SelectedItem
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
End Class
