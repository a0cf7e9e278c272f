''' <summary>
''' Panel for one output, built from a name-to-code table with lookups in both directions, fixed
''' range limits for each kind of output value, and a configuration read from the
''' Pnl_IntegrationSpeed and Pnl_Faults sub-panels. Initialization must run after the control's Name
''' is set, because the output id is taken from that Name and shown as the group box caption.
''' Changes raised by Pnl_Faults are passed on through this panel's own OnAnyChange event, keeping
''' the original sender. OutConfiguration builds a new snapshot from the sub-panels on every call.
''' </summary>
Public Class Pnl_Output

    Private OutputId As String
    ''' <summary>
    ''' Fields are declared Upper before Lower, but the constructor takes lower first, so New(kind,
    ''' 0, 24000) gives Lower = 0 and Upper = 24000.
    ''' </summary>
    Public Structure Out_I_RangesStru
        Dim Type As OutputValueEnum
        Dim Upper As Long
        Dim Lower As Long
        'costruttore
        Sub New(ByVal _type As OutputValueEnum, ByVal _lower As Long, ByVal _upper As Long)
            Type = _type
            Lower = _lower
            Upper = _upper
        End Sub
    End Structure

    Public Structure OutFunctionStruct
        Dim type As String
        Dim value As UShort
        'costruttore
        Sub New(ByVal _type As String, ByVal _value As UShort)
            type = _type
            value = _value
        End Sub
    End Structure

    ''' <summary>
    ''' Members after Downscale number on from 0, so Flt_Value = 4.
    ''' </summary>
    Enum OutputValueEnum As Integer
        Downscale = 0
        Upscale
        Underrange
        Overrange
        Flt_Value
    End Enum

    Public Structure Output_config_Stru
        Dim intSpeed As UShort
        Dim FltMask As Short
    End Structure

    Dim Out_Flt_Value As String

    Dim Parent_pnl As Object = Nothing
    Dim HeadId As String = 1

    ''' <summary>
    ''' Each of the five value kinds starts with the same range, 0 to 24000.
    ''' </summary>
    Public OUT_I_ranges() As Out_I_RangesStru = {New Out_I_RangesStru(OutputValueEnum.Downscale, 0, 24000), _
                                                 New Out_I_RangesStru(OutputValueEnum.Upscale, 0, 24000), _
                                                 New Out_I_RangesStru(OutputValueEnum.Underrange, 0, 24000), _
                                                 New Out_I_RangesStru(OutputValueEnum.Overrange, 0, 24000), _
                                                 New Out_I_RangesStru(OutputValueEnum.Flt_Value, 0, 24000)}


    ''' <summary>
    ''' Each name maps to a distinct code from 0 to 9, so the lookups below work both ways.
    ''' </summary>
    Public OutFunction() As OutFunctionStruct = {New OutFunctionStruct("Temp1", 0), _
                                                 New OutFunctionStruct("Temp2", 1), _
                                                 New OutFunctionStruct("TempMean", 2), _
                                                 New OutFunctionStruct("Temp1-Temp2", 3), _
                                                 New OutFunctionStruct("Temp2-Temp1", 4), _
                                                 New OutFunctionStruct("Maximum", 5), _
                                                 New OutFunctionStruct("Minimum", 6), _
                                                 New OutFunctionStruct("Redundancy", 7), _
                                                 New OutFunctionStruct("Value1", 8), _
                                                 New OutFunctionStruct("Value2", 9)}

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CustomEvents()

    End Sub

    Public Sub Initialization()
        ' The id is the second piece of Name split on "_": "Pnl_Out_1" gives "Out". A Name with no
        ' underscore throws, because index 1 does not exist.
        _OutputId = Name.ToString.Split("_")(1)

    End Sub

    ''' <summary>
    ''' Scans the table in order and returns the code of the first matching name. For an unknown
    ''' name, Nothing becomes 0, which is the same code as "Temp1".
    ''' </summary>
    Friend Function Get_AO_Function(ByVal _type As String) As UShort
        For Each _Function As OutFunctionStruct In OutFunction
            If _Function.type = _type Then
                Return _Function.value
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Reverse of Get_AO_Function: code 3 gives "Temp1-Temp2". A code with no entry returns
    ''' Nothing.
    ''' </summary>
    Friend Function Set_AO_Function(ByVal value As UShort) As String
        For Each _Function As OutFunctionStruct In OutFunction
            If _Function.value = value Then
                Return _Function.type
            End If
        Next
        Return Nothing
    End Function

    Public Function OutConfiguration() As Output_config_Stru
        Dim full As New Output_config_Stru
        full.intSpeed = Pnl_IntegrationSpeed._IntegrationSpeed
        full.FltMask = Pnl_Faults._FaultMask
        Return full
    End Function

    Public Event OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Passes the original sender through, so listeners see the sub-panel that changed, not this
    ''' panel.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As EventArgs) Handles Pnl_Faults.OnAnyChange
        RaiseEvent OnAnyChange(sender, e)
    End Sub

    Private Sub CustomEvents()
        AddHandler Pnl_Faults.OnAnyChange, AddressOf Pnl_Faults.Pnl_OnAnyChange
        RemoveHandler Pnl_Faults.OnAnyChange, AddressOf Pnl_Faults.Pnl_OnAnyChange
        AddHandler Pnl_IntegrationSpeed.OnAnyChange, AddressOf Pnl_IntegrationSpeed.Pnl_OnAnyChange
        RemoveHandler Pnl_IntegrationSpeed.OnAnyChange, AddressOf Pnl_IntegrationSpeed.Pnl_OnAnyChange

    End Sub

#Region "Property"

    Public Property _Parent() As Object
        Set(ByVal value As Object)
            Parent_pnl = value
        End Set
        Get
            Return Parent_pnl
        End Get
    End Property

    Public Property _OutputId() As String
        Set(ByVal value As String)
            OutputId = value
            ' The setter also updates the caption, so assigning the id keeps the displayed text in
            ' step.
            GB_Output.Text = OutputId
        End Set
        Get
            Return OutputId
        End Get
    End Property


    Public Property _OutputFaultValue() As String
        Set(ByVal value As String)
        End Set
        Get
            ' Converts the stored string to Long before formatting, so the text must hold a
            ' numeric value.
            Return ToStringFormatNoSens(CLng(Out_Flt_Value), 1, 0)
        End Get
    End Property
#End Region

End Class
