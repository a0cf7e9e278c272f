Public Class Pnl_Input
#Region "Constructors & Destructors"
    Public Sub New()
        '------------------------------------------------------------------------------------------------
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
#End Region
#Region "Events"
    Private Sub Pnl_Input_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '------------------------------------------------------------------------------------------------
        ' Name:        Pnl_Input_Load
        ' Inputs:      sender, e
        ' Outputs:     none
        ' Process:
        ' Description: Pnl_Input Control Load Event
        ' Notes:       none
        ' Date:        November 23, 2020
        '------------------------------------------------------------------------------------------------
        CB_InOut_FUNCTION.Items.Clear()
        ' Items come from the global tables at Load and replace the designer items. Combo indices
        ' follow the order of Sensors and SensorColdJunction.
        CB_SensType_Initialization()
        CB_ColdJunctionSource.Items.Clear()
        CB_CJunction_Initialization()
    End Sub
#End Region
#Region "OnAnyChange"
    Public Event OnAnyChange(ByVal sender As System.Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' OnAnyChange fires only on user commits and LostFocus. Setting properties from code never
    ''' raises it. The original sender is passed on so the host can tell which control changed.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CB_InOut_FUNCTION.SelectionChangeCommitted,
        CB_BURNOUT.SelectionChangeCommitted,
        CB_ColdJunctionSource.SelectionChangeCommitted,
        TXT_Tag.LostFocus, TXT_ColdJunctionReference.LostFocus
    '------------------------------------------------------------------------------------------------
    ' Name:        Pnl_OnAnyChange
    ' Inputs:      sender, e
    ' Outputs:     none
    ' Process:
    ' Description: Pnl_Input Custom OnAnyChange Event   
    ' Notes:       none
    ' Date:        November 23, 2020
    '------------------------------------------------------------------------------------------------
        RaiseEvent OnAnyChange(sender, e)
    End Sub
#End Region
#Region "Methods"
    Friend Function GetSensorValue(ByVal sensName As String) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------
        ' Name:        GetSensorValue
        ' Inputs:      sensName
        ' Outputs:     Sensor Value
        ' Description: Return Sensor Value from sensName
        ' Notes:       none
        ' Date:        November 27, 2020
        '----------------------------------------------------------------------------------------------------------------------------------------
        For Each sens As SensorStruct In Sensors
            ' The first entry with a matching name wins. If no name matches, Nothing returns 0,
            ' which looks the same as a real register value of 0.
            If (sens.name = sensName) Then Return sens.regValue
        Next
        Return Nothing
    End Function
    Friend Function GetSensorFamily(ByVal sensName As String) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------
        ' Name:        GetSensorFamily
        ' Inputs:      sensName
        ' Outputs:     Sensor Value
        ' Description: Return Sensor family from sensName
        ' Notes:       none
        ' Date:        November 27, 2020
        '----------------------------------------------------------------------------------------------------------------------------------------
        For Each sens As SensorStruct In Sensors
            ' If no name matches, the result is 0, the same as a family whose value is 0.
            If (sens.name = sensName) Then Return sens.family
        Next
        Return Nothing
    End Function
    Friend Function GetSensorCbIndex(ByVal sensValue As UShort) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------
        ' Name:        GetSensorCbIndex
        ' Inputs:      sensValue
        ' Outputs:     Sensor index in the combobox list
        ' Description: Return Sensor index from InOutFunction (CB_InOut_FUNCTION)
        ' Notes:       none
        ' Date:        November 27, 2020
        '----------------------------------------------------------------------------------------------------------------------------------------
        For Each sens As SensorStruct In Sensors
            ' The match is on register value, and the result is that sensor's position in the
            ' function list. A miss returns 0, the same as the first item.
            If (sens.regValue = sensValue) Then Return CB_InOut_FUNCTION.Items.IndexOf(sens.name)
        Next
        Return Nothing
    End Function
    Public Function InputConfig() As Inpunt_config_Stru
        '------------------------------------------------------------------------------------------------
        ' Name:        InputConfig
        ' Inputs:      none
        ' Outputs:     none
        ' Process:
        ' Description: 
        ' Notes:       none
        ' Date:        September 05, 2013
        '------------------------------------------------------------------------------------------------
        Dim config As New Inpunt_config_Stru
        '--------------------------------------------------------------------------------------------------
        config.InOutFunction = CB_InOut_FUNCTION.SelectedItem.Trim
        ' Index 0 ("Active") gives False. "Inactive" gives True, and no selection (-1) also gives
        ' True.
        config.Buronut = CBool(CB_BURNOUT.SelectedIndex)
        config.Cjunction = CB_ColdJunctionSource.SelectedItem.Trim
        config.CJunctRefernce = TXT_ColdJunctionReference.Text.Trim

        ' Tag comes from the stored field, which the text box updates only on LostFocus.
        config.Tag = _Tag
        Return config
    End Function
    Private Sub PnlObjects()
        ' The reference box is editable only for a TC family with the "Fixed" source. Every other
        ' case resets the reference to 0 through the property, which also rewrites the text box.
        If (_SensorFamily = FamilyEnum.TC) Then
            If (CB_ColdJunctionSource.SelectedItem = "Fixed") Then
                TXT_ColdJunctionReference.Enabled = True
            Else
                TXT_ColdJunctionReference.Enabled = False
                _ColdJunctionReference = 0.0
            End If
        Else
            TXT_ColdJunctionReference.Enabled = False
            _ColdJunctionReference = 0.0
        End If
    End Sub
#End Region
#Region "Properties"

#Region "Enumerations"
    ''' <summary>
    ''' The values equal the CB_BURNOUT item indices.
    ''' </summary>
    Public Enum BurnoutTypeEnum
        _ACTIVE = 0
        _INACTIVE = 1
    End Enum
    Public Enum InType
        CURRENT
        PERCENTAGE
        RESISTANCE
        VOLT
        TEMPERATURE
    End Enum
#End Region
    Public Structure SensorConnectionStruct
        Public family As FamilyEnum
        Public connections() As String
        Public values() As UShort
        Public Sub New(ByVal _family As FamilyEnum, ByVal _connections() As String, ByVal _values() As UShort)
            '----------------------------------------------------------------------------------------------------------------------------------------
            ' Name:        SensorConnectionStruct
            ' Inputs:      _family, _connections(), _values()
            ' Outputs:     none
            ' Description: Sensor connection structure and methods
            ' Notes:       none
            ' Date:        November 23, 2020
            '----------------------------------------------------------------------------------------------------------------------------------------
            family = _family
            ' Arrays are stored by reference, so later changes to the caller's arrays show through
            ' here.
            connections = _connections
            values = _values
        End Sub
    End Structure
    Public Structure ColdJunctionStruct
        Public _type As String
        Public regValue As UShort
        Public Sub New(ByVal __type As String, ByVal _regValue As UShort)
            '----------------------------------------------------------------------------------------------------------------------------------------
            ' Name:        ColdJunctionStruct
            ' Inputs:      __type, _regValue
            ' Outputs:     none
            ' Description: Cold junction structure and methods
            ' Notes:       none
            ' Date:        November 23, 2020
            '----------------------------------------------------------------------------------------------------------------------------------------
            _type = __type
            regValue = _regValue
        End Sub
    End Structure
    'NEW PARAMETERS CONFIGURATION
    Public Structure Inpunt_config_Stru
        Dim InOutFunction As String
        Dim Buronut As Boolean
        Dim Cjunction As String
        Dim CJunctRefernce As String
        Dim Tag As String
    End Structure

#Region "Declarations"

    Private D5072SD As D5072Vars
    Private Parent_pnl As Object = Nothing
    Private InputId As String = "Input"
    Private ChTag As String = "TAG"
    ''' <summary>
    ''' The field is stored as FamilyEnum while _SensorFamily exposes it as UShort.
    ''' </summary>
    Private ChSensorFamily As FamilyEnum 'Sensor Family
    Private BurnoutType As BurnoutTypeEnum
    Private SensorType As UShort = 0 'In/Out Type 'Select among 'Current','Percentuale','Resistenza','Tension','Temperatura'
    Private InputConfiguration As Inpunt_config_Stru
    Private ColdJunctionSource As String 'Select among 'Internal','Fixed','Other','External'
    Private ColdJunctionExternal As String
    Private ColdJunctionReference As String = "0"
#End Region

    Public Property _Parent() As Object
        '--------------------------------------------------------------------------------------------------------
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            '----------------------------------------------------------------------------------------------------------------------------------------
            ' Name:        _Parent
            ' Inputs:      value
            ' Outputs:     none
            ' Description: Panel sender input
            ' Notes:       none
            ' Date:        September 19, 2013
            '----------------------------------------------------------------------------------------------------------------------------------------
            Parent_pnl = value
        End Set
        '--------------------------------------------------------------------------------------------------------
    End Property
    Public Property _BurnoutType() As BurnoutTypeEnum
        '----------------------------------------------------------------------------------------------------------------------------------------
        ' Name:        _BurnoutType
        ' Inputs:      value
        ' Outputs:     none
        ' Description: Set the Input Burnout type
        ' Notes:       none
        ' Date:        September 26, 2013
        '----------------------------------------------------------------------------------------------------------------------------------------
        Get
            Return BurnoutType
        End Get
        Set(ByVal value As BurnoutTypeEnum)
            BurnoutType = value
            ' Enum values 0 and 1 match the item order "Active", "Inactive". Setting the index
            ' from code does not raise SelectionChangeCommitted, so the handler does not re-enter.
            CB_BURNOUT.SelectedIndex = value
        End Set
    End Property
    Public Property _SensorFamily() As UShort
        Get
            Return ChSensorFamily
        End Get
        Set(ByVal value As UShort)
            '----------------------------------------------------------------------------------------------------------------------------------------
            ' Name:        _SensorFamily
            ' Inputs:      value
            ' Outputs:     none
            ' Description: Set the Input Family
            ' Notes:       none
            ' Date:        November 24, 2020
            '----------------------------------------------------------------------------------------------------------------------------------------
            ChSensorFamily = value
            ' Changing the family can reset the cold junction reference to 0 through PnlObjects.
            PnlObjects()
        End Set
    End Property
    Public Property _Tag() As String
        Get
            Return ChTag
        End Get
        Set(ByVal value As String)
            '----------------------------------------------------------------------------------------------------------------------------------------
            ' Name:        _Tag
            ' Inputs:      value
            ' Outputs:     none
            ' Description: Set the Input Tag
            ' Notes:       none
            ' Date:        September 26, 2013
            '----------------------------------------------------------------------------------------------------------------------------------------
            ChTag = value
            TXT_Tag.Text = ChTag
            '---------------------------------------------------------------------------------------------------------------------------------------
        End Set
    End Property
    Public Property _InputId() As String
        Get
            Return InputId
        End Get
        Set(ByVal value As String)
            InputId = value
            GB_Input.Text = InputId
        End Set
    End Property
    Public Property _SensorType() As UShort
        Get
            Return SensorType
        End Get
        Set(ByVal value As UShort)
            SensorType = value

            ' The value is a list index, not a register value. It must be valid for the list that
            ' Load fills from Sensors without RTD entries.
            CB_InOut_FUNCTION.SelectedIndex = value

            'CB_InOut_FUNCTION MUST be initialized (i.e. CB_SensType_Initialization()) before Get SensorFamily! 
            'i.e. when the sensor programming is managed via files '.D5072SD', this event can be triggered before CB_SensType_Initialization() as it is
            'done when the control is created, causing the Get SensorFamily to return a null reference
            If Not (IsNothing(CB_InOut_FUNCTION.SelectedItem)) Then
                _SensorFamily = GetSensorFamily(CB_InOut_FUNCTION.SelectedItem.ToString)
            End If
            'INIT GLOBAL SENSOR ARRAYS
            If (GB_Input.Text = "Input 1") Then Ch1Sens = CB_InOut_FUNCTION.SelectedItem.ToString Else If (GB_Input.Text = "Input 2") Then Ch2Sens = CB_InOut_FUNCTION.SelectedItem.ToString
            ' This runs after PnlObjects was called through _SensorFamily. Indices below 16 enable
            ' the source box and keep the TC/"Fixed" rule for the reference box; others disable
            ' both cold junction controls.
            If SensorType < 16 Then
                CB_ColdJunctionSource.Enabled = True
                TXT_ColdJunctionReference.Enabled = (_SensorFamily = FamilyEnum.TC) AndAlso (CStr(CB_ColdJunctionSource.SelectedItem) = "Fixed")
            Else
                CB_ColdJunctionSource.Enabled = False
                TXT_ColdJunctionReference.Enabled = False
            End If
            'Custom Sensor Management 
            If Not (IsNothing(_Parent)) Then
                ' _Parent is late bound, so the assigned object must expose BTN_CUSTOM_SENSOR, or
                ' this fails at run time.
                If CB_InOut_FUNCTION.SelectedItem.ToString.Contains("Custom") Then
                    _Parent.BTN_CUSTOM_SENSOR.Enabled = True
                Else
                    ' The button is left as it is while either channel global equals "CUSTOM", so
                    ' this panel does not disable it for the other channel.
                    If (Ch1Sens = "CUSTOM") Or (Ch2Sens = "CUSTOM") Then
                        Exit Property
                    End If
                    _Parent.BTN_CUSTOM_SENSOR.Enabled = False
                End If
            End If
        End Set
    End Property
    Public Property _ColdJunctionSource() As String
        Get
            Return ColdJunctionSource
        End Get
        Set(ByVal value As String)
            ' Assigning SelectedItem raises SelectedIndexChanged, and its handler calls this
            ' setter again with the same item. The second assignment changes nothing, so the loop
            ' ends after one pass.
            CB_ColdJunctionSource.SelectedItem = value
            ColdJunctionSource = value
            PnlObjects()
        End Set
    End Property
    Public Property _ColdJunctionExternal() As String
        Get
            Return ColdJunctionExternal
        End Get
        Set(ByVal value As String)
            ' Nothing is ignored and the previous value is kept.
            If Not IsNothing(value) Then ColdJunctionExternal = value
        End Set
    End Property
    Public Property _ColdJunctionReference() As String
        '----------------------------------------------------------------------------------------------------------------------------------------
        ' Name:        _ColdJunctionReference
        ' Inputs:      value
        ' Outputs:     none
        ' Description: Set the  Cold junction reference
        ' Notes:       none
        ' Date:        September 26, 2013
        '----------------------------------------------------------------------------------------------------------------------------------------
        Get
            Return ColdJunctionReference
        End Get
        Set(ByVal value As String)
            Dim dValue As Double
            ColdJunctionReference = value
            ' Parsing uses the current culture. Text that does not parse throws, and Nothing
            ' converts to 0.
            dValue = Convert.ToDouble(ColdJunctionReference)
            TXT_ColdJunctionReference.Text = ToStringFormatNoSens(dValue, 1, 0)
        End Set
    End Property
#End Region
#Region "Textboxes Events"
    Private Sub TXT_Tag_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_Tag.LostFocus
        '------------------------------------------------------------------------------------------------
        ' Name:        TXT_Tag_LostFocus
        ' Inputs:      sender , e
        ' Outputs:     none
        ' Process:
        ' Description: TXT_Tag LostFocus Method
        ' Notes:       none
        ' Date:        September 05, 2013
        '------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------
        _Tag = TXT_Tag.Text.Trim
    End Sub

    Private Sub TXT_ColdJunctionReference_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_ColdJunctionReference.LostFocus
        '------------------------------------------------------------------------------------------------
        ' Name:        TXT_ColdJunctionReference_LostFocus
        ' Inputs:      sender , e
        ' Outputs:     none
        ' Process:
        ' Description: TXT_ColdJunctionReference LostFocus Method
        ' Notes:       none
        ' Date:        September 05, 2013
        '------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------
        Dim Value As String = TXT_ColdJunctionReference.Text.Trim.Replace(",", ".")
        ' This range must match the tooltip text set on mouse enter.
        Limits_check(Value, -60.0, 100.0, True)
        TXT_ColdJunctionReference.Text = Value
        _ColdJunctionReference = FromStringFormatNoSens(TXT_ColdJunctionReference.Text, 0, 1)
    End Sub


    Private Sub TXT_ColdJunctionReference_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_ColdJunctionReference.KeyPress
        '------------------------------------------------------------------------------------------------
        ' Name:        TXT_ColdJunctionReference_KeyPress
        ' Inputs:      sender , e
        ' Outputs:     none
        ' Process:
        ' Description: TXT_ColdJunctionReference Limit keypress method for allowing only positive and negative numeric values
        ' Notes:       none
        ' Date:        September 09, 2013
        '------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------
        TXT_Positive_Negative_Numbers(e)
    End Sub
    Private Sub TXT_Tag_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_Tag.MouseEnter
        '------------------------------------------------------------------------------------------------
        ' Name:        TXT_Tag_MouseEnter
        ' Inputs:      sender , e
        ' Outputs:     none
        ' Process:
        ' Description: TXT_Tag_MouseEnter, shows the allowed values tooltip when the mouse enter the txt_tag textbox
        ' Notes:       none
        ' Date:        September 30, 2013
        '------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------
        ToolTip.ToolTipTitle = "Allowed Values"
        ' The tooltip text must match the MaxLength of 16 set on TXT_Tag.
        ToolTip.SetToolTip(TXT_Tag, "Maximum numbers of characters = 16")
    End Sub
    Private Sub TXT_ColdJunctionReference_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_ColdJunctionReference.MouseEnter
        '------------------------------------------------------------------------------------------------
        ' Name:        TXT_ColdJunctionReference_MouseEnter
        ' Inputs:      sender , e
        ' Outputs:     none
        ' Process:
        ' Description: TXT_ColdJunctionReference_MouseEnter, shows the allowed values tooltip when the mouse enter the TXT_ColdJunctionReference textbox
        ' Notes:       none
        ' Date:        September 30, 2013
        '------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------
        ToolTip.ToolTipTitle = "Allowed Values"
        ToolTip.SetToolTip(TXT_ColdJunctionReference, "-60 to 100")
    End Sub
#End Region
#Region "Functions"
    Public Function ToStringFormat(ByVal value As Double) As String
        '------------------------------------------------------------------------------------------------
        ' This method allows the passage from the real value to the integer value for the programming
        ' within the D5073. The input parameter value is the real value, while the returned value is
        ' the integer value. ES: with value=20.567 the return value is 2056. With value=-12.4 the
        ' returned value is -1240.
        ' PARAMETERS:
        '   -value: the real value to be converted (10,9999  )
        ' RETURNS:
        '   -a string containing the converted value as string
        ' REVISIONS:
        ' V1_00   10-hen-2013     Iniial Version
        Dim v As Double
        Dim s As Double
        Dim retVal As String
        Dim decimals As UShort
        Dim dec As UShort
        ' There is no Case Else. Any other family leaves decimals and dec at 0, so the result is
        ' the plain integer text with no decimal point.
        Select Case ChSensorFamily

            Case FamilyEnum.TC, FamilyEnum.RTD
                decimals = 0 'TC AND RTD DOES NOT REQUIRE A FRACTIONAL PART
                dec = 1
            Case FamilyEnum.POT
                decimals = 3
                dec = 1
            Case FamilyEnum.VLT
                decimals = 1
                dec = 2
            Case FamilyEnum.RES
                decimals = 1
                dec = 2
        End Select
        ' For TC and RTD the value passes through unchanged and the last digit becomes the single
        ' decimal, so 205 gives "20.5" and -12 gives "-1.2". For VLT and RES one digit is dropped
        ' first, so 2056 gives 205.6, truncated to "205", shown as "2.05". For POT three digits
        ' are dropped, so 20567 gives "2.0".
        value = value / (10 ^ decimals)
        '------------------------------------------------------------------------------------------------
        ' takes the sign of the number and keeps the number around
        s = Math.Sign(value)
        v = Math.Abs(value)
        '------------------------------------------------------------------------------------------------
        ' index 0 returns the int part of the number
        retVal = Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture).Split(".")(0)
        '------------------------------------------------------------------------------------------------
        ' if the number needs the decimal part, adds it with the need zeroes
        If dec > 0 Then
            ' Pads with leading zeros so there is always at least one digit before the point, so 5
            ' with dec=1 becomes "05" and then "0.5".
            While retVal.Length < dec + 1
                retVal = "0" & retVal
            End While
            retVal = Strings.Left(retVal, retVal.Length - dec) & "." & Mid(retVal, retVal.Length - dec + 1, dec)
        End If
        '------------------------------------------------------------------------------------------------
        ' if the number was negative, adds the - sign
        If s < 0 Then
            retVal = "-" & retVal
        End If
        Return retVal
    End Function

    Public Function FromStringFormat(ByVal s As String) As Object
        '------------------------------------------------------------------------------------------------
        ' This method allows the passage from the integer value for the programming within the D5073
        ' to the real value.
        ' The integer value used as a parameter is a string, while the correspondent real value is 
        ' returned as an integer value (type Int32). PARAMETERS:
        '   -s: the string containing the integer value to be converted (2056 )
        ' RETURNS:
        '   -a string containing the converted value as integer
        ' REVISIONS:
        ' V1_00   10-hen-2013     Iniial Version
        Dim v As Int64
        Dim ss() As String
        Dim decimals As UShort
        Dim dec As UShort
        Select Case ChSensorFamily
            Case FamilyEnum.TC, FamilyEnum.RTD
                decimals = 0
                dec = 1
            Case FamilyEnum.POT
                decimals = 3
                dec = 1
            Case FamilyEnum.VLT, FamilyEnum.RES
                decimals = 1
                dec = 2
        End Select
        Try
            '===================================================================
            ' DELETE A COMMA SIMBEL, IF ANY
            '===================================================================
            s = s.Replace(",", ".")
            ss = s.Split(".")
            '===================================================================
            ' if the string contains a decimal value in the second block (ss(1))
            If ss(0) = "" Then ss(0) = "0"
            If ss.Length > 1 Then
                ss(1) = ss(1) + "000000000000"
                ss(1) = Mid(ss(1), 1, dec)
                ' Digits beyond dec are dropped and missing ones are padded with zeros. For TC,
                ' "20.57" gives "205" and "20" gives "200". For VLT, "2.05" gives 205, times 10 is
                ' 2050. The digit that ToStringFormat dropped from 2056 does not come back.
                s = ss(0) & ss(1)
                ' otherwise add as many zeroes as the need decimals
            Else
                s = ss(0)
                For i As Integer = 0 To dec - 1
                    s = s & "0"
                Next
            End If
            v = Convert.ToInt64(s)
            v = v * (10 ^ decimals)
        Catch ex As Exception
            ' Text that does not parse, including an empty string, yields 0 and no exception.
            v = 0
        End Try
        ' The result is clamped to the Int32 range but returned boxed as Int64.
        If (v > &H7FFFFFFF) Then v = &H7FFFFFFF
        If (v < -&H80000000L) Then v = -&H80000000L
        Return v
    End Function
#End Region
#Region "ComboBoxes"

    Private Sub CB_InOut_FUNCTION_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_InOut_FUNCTION.SelectionChangeCommitted
        '------------------------------------------------------------------------------------------------
        ' Name:        CB_InOut_FUNCTION_SelectedIndexChanged
        ' Inputs:      sender , e
        ' Outputs:     none
        ' Process:
        ' Description: CB_InOut_FUNCTION Selection Change Commited
        '------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------
        If SkipAllEvents Then Exit Sub
        ' SkipAllEvents suppresses this while the host loads settings.
        _SensorType = CB_InOut_FUNCTION.SelectedIndex
    End Sub
    Private Sub CB_BURNOUT_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_BURNOUT.SelectionChangeCommitted
        '------------------------------------------------------------------------------------------------
        ' Name:        CB_BURNOUT_SelectionChangeCommitted
        ' Inputs:      sender , e
        ' Outputs:     none
        ' Process:
        ' Description: CB_BURNOUT Selection Change Commited
        '------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------
        If SkipAllEvents Then Exit Sub
        _BurnoutType = CB_BURNOUT.SelectedIndex
    End Sub

    Private Sub CB_ColdJunctionSource_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_ColdJunctionSource.SelectedIndexChanged
        '------------------------------------------------------------------------------------------------
        ' Name:        CB_ColdJunctionSource_SelectedIndexChanged
        ' Inputs:      sender , e
        ' Outputs:     none
        ' Process:
        ' Description: CB_ColdJunctionSource SelectedIndexChanged
        '------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------
        If SkipAllEvents Then Exit Sub
        ' This handler uses SelectedIndexChanged, unlike the others, so it also runs on
        ' programmatic changes unless SkipAllEvents is set.
        _ColdJunctionSource = CB_ColdJunctionSource.SelectedItem
    End Sub
    Private Sub CB_CJunction_Initialization()
        '------------------------------------------------------------------------------------------------
        ' Name:        CB_CJunction_Initialization
        ' Inputs:      none
        ' Outputs:     none
        ' Process:
        ' Description: Initialize Cold Junction ComboBoxes
        ' Notes:       none
        ' Date:        November 23, 2020
        '------------------------------------------------------------------------------------------------
        For Each CJunction As GlobalVars.ColdJunctionStruct In SensorColdJunction
            CB_ColdJunctionSource.Items.Add(CJunction._type)
        Next
    End Sub
    Private Sub CB_SensType_Initialization()
        '------------------------------------------------------------------------------------------------
        ' Name:        CB_SensType_Initialization
        ' Inputs:      none
        ' Outputs:     none
        ' Process:
        ' Description: Initialize Sensor Type ComboBoxes
        ' Notes:       none
        ' Date:        November 23, 2020
        '------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------
        For Each sens As SensorStruct In Sensors
            ' RTD entries are kept out of this list. GetExtSensorCbIndex looks them up by register
            ' value instead.
            If (sens.family <> FamilyEnum.RTD) Then CB_InOut_FUNCTION.Items.Add(sens.name)
        Next
    End Sub
    Friend Function GetCJunctSourceCbIndex(ByVal CJType As String) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------
        ' Name:        GetCJunctSourceCbIndex
        ' Inputs:      CJType
        ' Outputs:     Cold Junction Type value
        ' Description: Return Cold Junction register value
        ' Notes:       none
        ' Date:        November 24, 2020
        '----------------------------------------------------------------------------------------------------------------------------------------
        For Each CJunction As GlobalVars.ColdJunctionStruct In SensorColdJunction
            ' This returns the register value of the first type that matches. A miss gives 0.
            If CJunction._type = CJType Then Return CJunction.regValue
        Next
        Return Nothing
    End Function
    Friend Function GetExtSensorCbIndex(ByVal sensValue As UShort) As String
        '----------------------------------------------------------------------------------------------------------------------------------------
        ' Name:        GetExtSensorCbIndex
        ' Inputs:      sensValue
        ' Outputs:     Ext. sensor type
        ' Description: Return Ext. sensor type
        ' Notes:       none
        ' Date:        November 23, 2020
        '----------------------------------------------------------------------------------------------------------------------------------------
        For Each sens As SensorStruct In Sensors
            If sens.family = FamilyEnum.RTD Then
                ' Only RTD entries are searched. A miss returns Nothing.
                If (sens.regValue = sensValue) Then Return sens.name
            End If
        Next
        Return Nothing
    End Function
    Friend Function SetCJunctSource(ByVal Index As UShort) As String
        '----------------------------------------------------------------------------------------------------------------------------------------
        ' Name:        SetCJunctSource
        ' Inputs:      Index
        ' Outputs:     CJunction string
        ' Description: Set Cold Junction Source 
        ' Notes:       none
        ' Date:        November 24, 2020
        '----------------------------------------------------------------------------------------------------------------------------------------
        For Each CJunction As GlobalVars.ColdJunctionStruct In SensorColdJunction
            ' This returns the type name for a register value, or Nothing when no entry matches.
            If (CJunction.regValue = Index) Then Return CJunction._type
        Next
        Return Nothing
    End Function
#End Region
End Class
