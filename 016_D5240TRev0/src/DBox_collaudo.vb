''' <summary>
''' Custom dialogbox.
''' </summary>
Public Class DBox_collaudo
    ''' <summary>
    ''' Measured readings start at 0 until the text boxes are parsed.
    ''' </summary>
    Dim MeasCurr As Double = 0
    Dim MeasVolt As Double = 0

    Dim RefCurr As Double = 0
    Dim RefVolt As Double = 0

    Dim LB_Curr As String = ""
    Dim LB_Volt As String = ""
    Dim ValuesEnum As Values
    ''' <summary>
    ''' Friend limits the sequence can read or override before showing the dialog. The checks only
    ''' use Tolerance and the _Ref values.
    ''' </summary>
    Friend VOpen As Double = 23.5
    Friend Icc As Double = 35
    Friend VOutA As Double = 18.2
    Friend VOutB As Double = 16.8
    Friend VOutC As Double = 16
    Friend IOutA As Double = 30
    Friend IOutB As Double = 28
    Friend IOutC As Double = 26.7
    Friend I24V As Double = 170
    Friend I22V As Double = 185
    Friend I30V As Double = 140
    Friend IOutA_OUTA As Double = 60
    Friend IOutA_OUTA_OUTA As Double = 90
    ''' <summary>
    ''' The same absolute margin applies to volts and milliamperes. With a reference of 18.2 V a
    ''' reading below 17.7 V fails, and with 30 mA a reading below 29.5 mA fails.
    ''' </summary>
    Friend Tolerance As Double = 0.5

    ''' <summary>
    ''' Selects which group boxes are shown and which check runs. CurrentConsumption uses the
    ''' current box but tests an upper limit instead of a lower one.
    ''' </summary>
    Enum Values
        Voltage = 0
        Current = 1
        Both = 2
        CurrentConsumption = 3
    End Enum

    Private Sub DBox_collaudo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Property used to store and to retrieve the actual measured current(milliamperes).
    ''' </summary>
    Property _MeasCurr As Double
        Set(ByVal Value As Double)
            MeasCurr = Value
        End Set
        Get
            Return MeasCurr
        End Get
    End Property

    ''' <summary>
    ''' Property used to store and to retrieve the actual measured voltage(volt).
    ''' </summary>
    Property _MeasVolt As Double
        Set(ByVal Value As Double)
            MeasVolt = Value
        End Set
        Get
            Return MeasVolt
        End Get
    End Property

    ''' <summary>
    ''' Property used to store and to retrieve the expected current value(milliamperes).
    ''' </summary>
    Property _RefCurr As Double
        Set(ByVal Value As Double)
            RefCurr = Value
        End Set
        Get
            Return RefCurr
        End Get
    End Property

    ''' <summary>
    ''' Property used to store and to retrieve the expected voltage value(volt).
    ''' </summary>
    Property _RefVolt As Double
        Set(ByVal Value As Double)
            RefVolt = Value
        End Set
        Get
            Return RefVolt
        End Get
    End Property

    ''' <summary>
    ''' Property used to store and to retrieve the string that describe which value(current or consumption) we'll be measured and set by the user 
    ''' via this dialoombox
    ''' </summary>
    Property _LB_Curr As String
        Set(ByVal Value As String)
            LB_Curr = Value
        End Set
        Get
            Return LB_Curr
        End Get
    End Property

    ''' <summary>
    ''' Property used to store and to retrieve the string that describe which value(voltage) we'll be measured and set by the user 
    ''' via this dialoombox
    ''' </summary>
    Property _LB_Volt As String
        Set(ByVal Value As String)
            LB_Volt = Value
        End Set
        Get
            Return LB_Volt
        End Get
    End Property

    ''' <summary>
    ''' Property used to store and to retrieve enum used to decide which controls visualize
    ''' </summary>
    Property _ValuesEnum As Values
        Set(ByVal Value As Values)
            ' Only ever shows group boxes and never hides one. Both start hidden in the designer,
            ' so a second assignment adds to the groups already shown.
            ValuesEnum = Value
            Select Case ValuesEnum
                Case Values.Voltage
                    GB_Voltage.Visible = True
                Case Values.Current
                    GB_Current.Visible = True
                Case Values.CurrentConsumption
                    GB_Current.Visible = True
                Case Values.Both
                    GB_Voltage.Visible = True
                    GB_Current.Visible = True
            End Select
        End Set
        Get
            Return ValuesEnum
        End Get
    End Property

    ''' <summary>
    ''' Method called when the user has entered the measured current
    ''' </summary>
    Private Sub TXT_Current_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_Current.LostFocus
        Dim Value As Double
        If Double.TryParse(TXT_Current.Text.Trim, Value) Then
            _MeasCurr = Value
        End If
    End Sub

    ''' <summary>
    ''' Method executed when the user has entered the measured voltage
    ''' </summary>
    Private Sub TXT_Voltage_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_Voltage.LostFocus
        Dim Value As Double
        If Double.TryParse(TXT_Voltage.Text.Trim, Value) Then
            _MeasVolt = Value
        End If
    End Sub


    ''' <summary>
    ''' Function used to begin the check sequences (based on the dialogubox operations).
    ''' </summary>
    Private Function Check(Optional ByVal RefCurrent As Double = 0, Optional ByVal RefVoltage As Double = 0) As Boolean
        ' With Both, voltage is checked first. A voltage failure returns before the current check,
        ' so the operator sees at most one message.
        Select Case _ValuesEnum
            Case Values.Voltage
                If Not Voltage_check() Then
                    Return False
                End If
            Case Values.Current
                If Not Current_check() Then
                    Return False
                End If
            Case Values.Both
                If Not Voltage_check() Then
                    Return False
                End If

                If Not Current_check() Then
                    Return False
                End If
            Case Values.CurrentConsumption
                If Not Current_Consumption_check() Then
                    Return False
                End If
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Function used to check if the voltage check is passed or not.
    ''' </summary>
    Private Function Voltage_check() As Boolean
        ' Lower bound only: any reading at or above the reference minus Tolerance passes, however
        ' high it is.
        If _MeasVolt < _RefVolt - Tolerance Then
            MsgBox(" Test non superato." & vbCrLf & " - Il valore di tensione misurato dovrebbe essere maggiore o uguale a : " & _RefVolt & " V." & vbCrLf & " - Premere Prev per ripetere il test oppure stop per interrompere la procedura di collaudo. ", MsgBoxStyle.OkOnly, "Test interrupted")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Function used to check if the Current measure is passed or not.
    ''' </summary>
    Private Function Current_check() As Boolean
        If _MeasCurr < _RefCurr - Tolerance Then
            MsgBox(" Test non superato." & vbCrLf & " - Il valore di corrente misurato dovrebbe essere maggiore o uguale a : " & _RefCurr & " mA." & vbCrLf & " - Premere Prev per ripetere il test oppure stop per interrompere la procedura di collaudo. ", MsgBoxStyle.OkOnly, "Test interrupted")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Function used to check if the Current measure is passed or not.
    ''' </summary>
    Private Function Current_Consumption_check() As Boolean
        ' Upper bound only: a consumption reading passes when it is at most the reference plus
        ' Tolerance, e.g. up to 170.5 mA for a 170 mA reference.
        If _MeasCurr > _RefCurr + Tolerance Then
            MsgBox(" Test non superato." & vbCrLf & " - Il valore di corrente misurato dovrebbe essere minore o uguale a : " & _RefCurr & " mA." & vbCrLf & " - Premere Prev per ripetere il test oppure stop per interrompere la procedura di collaudo. ", MsgBoxStyle.OkOnly, "Test interrupted")
            Return False
        End If
        Return True
    End Function


    ''' <summary>
    ''' Method used to confirm the measured value.
    ''' </summary>
    Private Sub BT_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_OK.Click
        ' A failed check returns Abort, which the calling sequence can tell apart from an operator
        ' Cancel.
        Select Case (Check())
            Case True
                DialogResult = Windows.Forms.DialogResult.OK
            Case False
                DialogResult = wINdows.FOrms.DialogRESULT.Abort
        End Select
        Close()
    End Sub

    Private Sub BT_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Cancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
End Class
