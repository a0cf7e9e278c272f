' Backs the input-configuration panel for one measuring channel. The underscore properties are the
' main path by which both outside code and the panel's own control handlers change a setting, and
' each setter updates its backing field and the matching control together. Choosing a sensor
' family runs a cascade through SensInit, LB_Update, CJunction and PnlObjects: the combo lists are
' rebuilt, the unit label and cold-junction reference are refreshed, and only the fields that
' family uses are enabled. The parent form is held late-bound and, when it is set, is told to
' refresh its monitor parameters and its output and alarm panels. Numeric settings move between
' text and scaled integers through FromStringFormat and ToStringFormat, and every combo handler
' returns early while the shared SkipAllEvents flag is set.
Imports CommonDll.General

Public Class Pnl_Input
    Dim D5072SD As D5274SVars

    ''' <summary>
    ''' Late-bound parent form. Head1_MonitorParameters, BTN_CALLENDAR_VAN_DUSEN and the output and
    ''' alarm panels are resolved at run time, so most setters skip these calls while this is
    ''' Nothing.
    ''' </summary>
    Private Parent_pnl As Object = Nothing
    Private InputId As String = "Input"

    Private ColdJunctionSource As String
    ''' <summary>
    ''' The cold-junction reference is kept as Celsius text; the _ColdJunctionReference setter
    ''' converts it only for display.
    ''' </summary>
    Private ColdJunctionReference As String = "0"
    Private ColdJunctionExternal As String

    Private ChTag As String = "FENDALIO"
    Private SensorConnection As UShort = 0
    Private SensorType As UShort = 0
    ''' <summary>
    ''' Cable-resistance setting, held as the unsigned integer that TXT_CABLE_RESISTANCE_LostFocus
    ''' parses and that _Offset formats back into the box.
    ''' </summary>
    Private Offset As UInt32 = 0
    ''' <summary>
    ''' Reset to 1 for RTD and RES, and to 0 for every other family, each time _SensorFamily is set.
    ''' </summary>
    Private Multiplier As Single = 0
    Private ChSensorFamily As GlobalVars.FamilyEnum
    Private BurnoutType As BurnoutTypeEnum
    Friend InputConfiguration As Inpunt_config_Stru

    ''' <summary>
    ''' The numeric values must match the item positions in CB_BURNOUT, because _BurnoutType writes
    ''' the enum straight into SelectedIndex and its handler reads SelectedIndex back.
    ''' </summary>
    Public Enum BurnoutTypeEnum
        _INACTIVE = 0
        _ACTIVE = 1
    End Enum

    Public Enum InType
        CURRENT = 0
        PERCENTAGE = 1
        RESISTANCE = 2
        VOLT = 3
        TEMPERATURE = 4
    End Enum

    Private Sub Pnl_Input_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Relays edits from the listed controls as OnAnyChange. Combo entries fire only on
    ''' user-committed selections and text boxes fire on focus loss. Unlike the combo handlers, this
    ''' one ignores SkipAllEvents.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(sender As Object, e As EventArgs) Handles CB_BURNOUT.SelectionChangeCommitted, CB_ExternalCompensation.SelectionChangeCommitted, TXT_MULTIPLIER.LostFocus, TXT_CABLE_RESISTANCE.LostFocus, TXT_Tag.LostFocus, TXT_ColdJunctionReference.LostFocus, CB_SensorConnection.SelectionChangeCommitted, CB_ColdJunctionSource.SelectionChangeCommitted, CB_SensorType.SelectionChangeCommitted, CB_SensorFamily.SelectionChangeCommitted
        RaiseEvent OnAnyChange(sender, e)
    End Sub

#Region "Properties"

    Public Property _Parent() As Object
        Set(ByVal value As Object)
            Parent_pnl = value
        End Set
        Get
            Return Parent_pnl
        End Get
    End Property

    Public Property _BurnoutType() As BurnoutTypeEnum
        Get
            Return BurnoutType
        End Get
        Set(ByVal value As BurnoutTypeEnum)
            BurnoutType = value
            CB_BURNOUT.SelectedIndex = value
        End Set
    End Property

    Public Property _TemperatureScale() As GlobalVars.TemperatureEnum
        Get
            Return GlobalVars.TemperatureScale
        End Get
        Set(ByVal value As GlobalVars.TemperatureEnum)
            GlobalVars.TemperatureScale = value
            ' The flag is on only while LB_Update runs, so that on a switch to Fahrenheit the
            ' cold-junction box text is still read as the Celsius figure it shows.
            ChangeTemperatureScale = True
            LB_Update()
            ChangeTemperatureScale = False
        End Set
    End Property

    Public Property _SensorFamily() As UShort
        Get
            Return ChSensorFamily
        End Get
        Set(ByVal value As UShort)
            ' Selects by the numeric family value, so the items in CB_SensorFamily must follow
            ' FamilyEnum order.
            CB_SensorFamily.SelectedIndex = value
            ChSensorFamily = value
            ' Order matters: SensInit rebuilds the lists and resets type and connection for the
            ' new family before LB_Update, CJunction and PnlObjects read those controls.
            SensInit()
            LB_Update()
            CJunction()
            PnlObjects()
            ' This overwrites any earlier multiplier on every family change, before the parent is
            ' told to refresh.
            If ChSensorFamily = GlobalVars.FamilyEnum.RTD Or ChSensorFamily = GlobalVars.FamilyEnum.RES Then
                _Multiplier = 1
            Else
                _Multiplier = 0
            End If
            If IsNothing(Parent_pnl) Then Exit Property
            Parent_pnl.Head1_MonitorParameters()
        End Set
    End Property

    Public Property _SensorConnection() As UShort
        Get
            Return SensorConnection
        End Get
        Set(ByVal value As UShort)
            ' Setting the index raises CB_SensorConnection's SelectedIndexChanged handler unless
            ' SkipAllEvents is set. That handler re-enters this setter with the same index and
            ' rebuilds the cold-junction source list.
            CB_SensorConnection.SelectedIndex = value
            SensorConnection = value
            PnlObjects()
            If IsNothing(Parent_pnl) Then Exit Property
            Parent_pnl.Head1_MonitorParameters()
        End Set
    End Property

    Public Property _SensorType() As UShort
        Get
            Return SensorType
        End Get
        Set(ByVal value As UShort)
            ' RES, VLT and POT have no sensor-type table: the type is pinned to 0, the type combo
            ' and its label are hidden, and the Callendar-Van Dusen button is disabled. TC and RTD
            ' select the given index and publish the item text in Ch1Sens.
            If ChSensorFamily = GlobalVars.FamilyEnum.RES Or ChSensorFamily = GlobalVars.FamilyEnum.VLT Or ChSensorFamily = GlobalVars.FamilyEnum.POT Then
                SensorType = 0
                CB_SensorType.Visible = False
                lbl_Sensor_Type_A.Visible = False
                SensFamily = _SensorFamily
                If SensFamily = GlobalVars.FamilyEnum.POT Then
                    GlobalVars.Ch1Sens = "Potentiometer"
                End If
                If Not IsNothing(_Parent) Then _Parent.BTN_CALLENDAR_VAN_DUSEN.Enabled = False
            ElseIf ChSensorFamily = GlobalVars.FamilyEnum.TC Or ChSensorFamily = GlobalVars.FamilyEnum.RTD Then
                SensorType = value
                CB_SensorType.SelectedIndex = value
                GlobalVars.Ch1Sens = CB_SensorType.SelectedItem.ToString
                SensFamily = _SensorFamily
                CB_SensorType.Visible = True
                lbl_Sensor_Type_A.Visible = True
                If Not IsNothing(_Parent) Then
                    ' For TC and RTD, the parent's Callendar-Van Dusen button is enabled when that
                    ' entry is the selected sensor type and disabled otherwise.
                    If CB_SensorType.SelectedItem = "Callendar-Van Dusen" Then
                        _Parent.BTN_CALLENDAR_VAN_DUSEN.Enabled = True
                    ElseIf GlobalVars.Ch1Sens <> "Callendar-Van Dusen" Then
                        _Parent.BTN_CALLENDAR_VAN_DUSEN.Enabled = False
                    End If
                End If
            End If
            ' The parent's output and alarm panels are re-initialised after each type change, and
            ' then the unit label and reference are refreshed.
            If Not IsNothing(_Parent) Then
                _Parent.Pnl_Output1.InitializeValues()
                _Parent.Pnl_Alarm2.InitializeValues()
                _Parent.Pnl_Alarm1.InitializeValues()
            End If
            LB_Update()
        End Set
    End Property

    Public Property _Offset() As UInt32
        Get
            Return Offset
        End Get
        Set(ByVal value As UInt32)
            Offset = value
            ' Formatting here uses ToStringFormatNoSens with fixed arguments, so it does not
            ' depend on the sensor family the way ToStringFormat does.
            TXT_CABLE_RESISTANCE.Text = ToStringFormatNoSens(value, 2, 1)
        End Set
    End Property

    Public Property _Multiplier() As Single
        Get
            Return Multiplier
        End Get
        Set(ByVal value As Single)
            ' The implicit conversion from Single to String follows the current culture's decimal
            ' separator.
            TXT_MULTIPLIER.Text = value
            Multiplier = value
        End Set
    End Property

    Public Property _Tag() As String
        Get
            Return ChTag
        End Get
        Set(ByVal value As String)
            ChTag = value
            TXT_Tag.Text = ChTag
        End Set
    End Property

    Public Property _InputId() As String
        Get
            Return InputId
        End Get
        Set(ByVal value As String)
            InputId = value
            GB_Input.Text = (InputId)
        End Set
    End Property

    Public Property _ColdJunctionReference() As String
        Get
            Return ColdJunctionReference
        End Get
        Set(ByVal value As String)
            ColdJunctionReference = value
            ' Only Celsius and Fahrenheit are handled; for any other scale the box text is left as
            ' it was. Example: a stored 20 is displayed as 68 in Fahrenheit.
            If TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then
                TXT_ColdJunctionReference.Text = ToStringFormatNoSens(ColdJunctionReference, 1, 0)
            ElseIf TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit Then
                TXT_ColdJunctionReference.Text = ToStringFormatNoSens(CelsiusToFahrenheit(ColdJunctionReference), 1, 0)
            End If
        End Set
    End Property

    Public Property _ColdJunctionSource() As String
        Get
            Return ColdJunctionSource
        End Get
        Set(ByVal value As String)
            ' The combo is changed only when value is Nothing or already listed, but the field
            ' takes value in either case, so the stored source can differ from the shown one.
            If value Is Nothing OrElse CB_ColdJunctionSource.Items.Contains(value) Then CB_ColdJunctionSource.SelectedItem = value
            ColdJunctionSource = value
            PnlObjects()
        End Set
    End Property

    Public Property _ColdJunctionExternal() As String
        Get
            Return ColdJunctionExternal
        End Get
        Set(ByVal value As String)
            ' _Parent is used here without a Nothing check, so the parent must be assigned before
            ' a non-Nothing value is set. A Nothing value only resets the combo to its first entry
            ' and leaves the field unchanged.
            If Not IsNothing(value) Then
                CB_ExternalCompensation.SelectedItem = value
                ColdJunctionExternal = value
                If value.ToString = "Callendar-Van Dusen" Then
                    _Parent.BTN_CALLENDAR_VAN_DUSEN.Enabled = True
                Else
                    _Parent.BTN_CALLENDAR_VAN_DUSEN.Enabled = False
                End If
            Else
                CB_ExternalCompensation.SelectedIndex = 0
            End If
        End Set
    End Property

#End Region

#Region "Events"

#Region "Textboxes"


    Private Sub TXT_ColdJunctionReference_LostFocus(sender As Object, e As EventArgs) Handles TXT_ColdJunctionReference.LostFocus
        Dim a
        ' Commas become dots so either decimal separator is accepted, and the text is then
        ' range-checked against -60 to 100.
        Dim value = TXT_ColdJunctionReference.Text.Trim.Replace(",", ".")
        GlobalVars.Limits_check(value, -60.0, 100.0, True)

        TXT_ColdJunctionReference.Text = value
        ' The value is stored in Celsius. In Celsius mode the parsed text is stored as it is.
        ' During a scale switch the text is still Celsius, and the
        ' Celsius-to-Fahrenheit-to-Celsius round trip keeps it unchanged. Otherwise the text is
        ' Fahrenheit and is converted, so typing 32 stores 0.
        If TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then
            _ColdJunctionReference = FromStringFormatNoSens(TXT_ColdJunctionReference.Text, 0, 2)
        ElseIf TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And ChangeTemperatureScale Then
            a = CelsiusToFahrenheit(FromStringFormatNoSens(TXT_ColdJunctionReference.Text.Trim, 0, 2))
            _ColdJunctionReference = FahrenheitToCelsius(a)
        ElseIf TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And Not ChangeTemperatureScale Then
            _ColdJunctionReference = FahrenheitToCelsius(FromStringFormatNoSens(TXT_ColdJunctionReference.Text.Trim, 0, 2))
        End If

    End Sub

    Private Sub TXT_ColdJunctionReference_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TXT_ColdJunctionReference.KeyPress
        GlobalVars.TXT_Positive_Negative_Numbers(e)
    End Sub

    Private Sub TXT_CABLE_RESISTANCE_LostFocus(sender As Object, e As EventArgs) Handles TXT_CABLE_RESISTANCE.LostFocus
        Dim value = TXT_CABLE_RESISTANCE.Text.Replace(",", ".")
        ' The text is checked against 0 to 50 after comma normalisation and then parsed to the
        ' integer offset. _Offset then rewrites the box from that integer.
        GlobalVars.Limits_check(value, 0, 50.0, True)
        _Offset = FromStringFormatNoSens(value, 1, 2)

    End Sub

    Private Sub TXT_CABLE_RESISTANCE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TXT_CABLE_RESISTANCE.KeyPress
        GlobalVars.TXT_Positive_Numbers(e)
    End Sub

    Private Sub TXT_MULTIPLIER_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TXT_MULTIPLIER.KeyPress
        GlobalVars.TXT_Positive_Numbers(e)
    End Sub

    Private Sub TXT_Multiplier_LostFocus(sender As Object, e As EventArgs) Handles TXT_MULTIPLIER.LostFocus
        Dim value = TXT_MULTIPLIER.Text.Replace(",", ".")
        GlobalVars.Limits_check(value, 0, 100, True)
        ' _Multiplier receives the normalised text, which is converted implicitly to Single.
        _Multiplier = value

    End Sub

    Private Sub TXT_Tag_LostFocus(sender As Object, e As EventArgs) Handles TXT_Tag.LostFocus
        _Tag = TXT_Tag.Text.Trim
    End Sub

    ''' <summary>
    ''' Checks a box against the current sensor's range. Non-numeric text resets the box to 0 and
    ''' returns False, with a message only when MsgSwitch is set. Otherwise the limits come from
    ''' In_Extract_Ranges, the text is turned into FromStringFormat's scaled integer, that value is
    ''' checked and written back, and True is returned.
    ''' </summary>
    Public Function Txt_Box_Parser(ByRef TextBox As TextBox, ByVal MsgSwitch As Boolean) As Boolean
        Dim UpLimit As Double
        Dim LoLimit As Double
        Dim errValue As Double = 0
        Dim value As Object = Nothing
        Dim TypeSens As String = ""

        If IsNumber(TextBox.Text.ToString) = False Then
            If MsgSwitch = True Then MsgBox("Only numeric values are permitted", vbInformation, "Wrong value")
            TextBox.Text = errValue
            Return False
        End If

        If ChSensorFamily = GlobalVars.FamilyEnum.RES Or ChSensorFamily = GlobalVars.FamilyEnum.VLT Or ChSensorFamily = GlobalVars.FamilyEnum.POT Then
            TypeSens = "noTable"
        Else
            ' TC and RTD need a selected sensor type, because its name is the key that
            ' In_Extract_Ranges looks up in Sensors.
            TypeSens = CB_SensorType.SelectedItem.ToString
        End If
        In_Extract_Ranges(LoLimit, UpLimit, TypeSens)

        value = FromStringFormat(TextBox.Text.Replace(",", ".").Trim)
        GlobalVars.Limits_check(value, LoLimit, UpLimit, MsgSwitch)
        TextBox.Text = value
        Return True
    End Function



    Private Sub TXT_ColdJunctionReference_MouseEnter(sender As Object, e As EventArgs) Handles TXT_ColdJunctionReference.MouseEnter
        ToolTip.ToolTipTitle = "Allowed Values"
        ToolTip.SetToolTip(TXT_ColdJunctionReference, "-60 to 100")

    End Sub

    Private Sub TXT_CABLE_RESISTANCE_MouseEnter(sender As Object, e As EventArgs) Handles TXT_CABLE_RESISTANCE.MouseEnter
        ToolTip.ToolTipTitle = "Allowed Values"
        ToolTip.SetToolTip(TXT_CABLE_RESISTANCE, "0 to 50.000")
    End Sub

    Private Sub TXT_Multiplier_MouseEnter(sender As Object, e As EventArgs) Handles TXT_MULTIPLIER.MouseEnter
        ToolTip.ToolTipTitle = "Allowed Values"
        ToolTip.SetToolTip(TXT_MULTIPLIER, "0 to 100")

    End Sub

    Private Sub TXT_Tag_MouseEnter(sender As Object, e As EventArgs) Handles TXT_Tag.MouseEnter
        ToolTip.ToolTipTitle = "Allowed Values"
        ToolTip.SetToolTip(TXT_Tag, "Maximum numbers of characters = 16")
    End Sub

#End Region

#Region "ComboBoxs"

    Private Sub CB_SensorType_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CB_SensorType.SelectionChangeCommitted
        If SkipAllEvents = True Then Exit Sub
        _SensorType = CB_SensorType.SelectedIndex


    End Sub

    Private Sub CB_BURNOUT_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CB_BURNOUT.SelectionChangeCommitted
        If SkipAllEvents = True Then Exit Sub
        _BurnoutType = CB_BURNOUT.SelectedIndex
    End Sub

    ''' <summary>
    ''' This handles only SelectionChangeCommitted, so family changes made in code through
    ''' _SensorFamily do not re-enter it. After the cascade, the parent's output panel is
    ''' initialised once more.
    ''' </summary>
    Private Sub CB_SensorFamily_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_SensorFamily.SelectionChangeCommitted
        If SkipAllEvents = True Then Exit Sub
        _SensorFamily = CB_SensorFamily.SelectedIndex
        If IsNothing(_Parent) Then Exit Sub
        _Parent.Pnl_Output1.InitializeValues()
    End Sub

    ''' <summary>
    ''' This handler is bound to SelectedIndexChanged, so it also runs when code such as SensInit or
    ''' _SensorConnection changes the index. The TC option "External compensator" restricts the
    ''' cold-junction source to External. Every other connection offers all sources except External.
    ''' </summary>
    Private Sub CB_SensorConnection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_SensorConnection.SelectedIndexChanged
        If SkipAllEvents = True Then Exit Sub
        _SensorConnection = CB_SensorConnection.SelectedIndex
        If CB_SensorConnection.SelectedItem.ToString.Contains("External compensator") Then
            CB_ColdJunctionSource.Items.Clear()
            CB_ColdJunctionSource.Items.Add("External")
            ' Setting SelectedIndex raises CB_ColdJunctionSource's own SelectedIndexChanged
            ' handler, which stores the source and toggles the compensator controls.
            CB_ColdJunctionSource.SelectedIndex = 0
        Else
            CB_ColdJunctionSource.Items.Clear()
            For Each s In SensorColdJunction
                If s._type <> "External" Then
                    CB_ColdJunctionSource.Items.Add(s._type)
                End If
            Next
            CB_ColdJunctionSource.SelectedIndex = 0
        End If
        CB_ExternalCompensation.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' This handler is also bound to SelectedIndexChanged. The compensator combo and its label are
    ''' shown only for the External source. The source is stored through _ColdJunctionSource, which
    ''' reruns PnlObjects, and the compensator selection is reset to its first entry.
    ''' </summary>
    Private Sub CB_ColdJunctionSource_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_ColdJunctionSource.SelectedIndexChanged
        If SkipAllEvents = True Then Exit Sub
        Dim Type As String = CB_ColdJunctionSource.SelectedItem.ToString
        Select Case Type
            Case "External"
                CB_ExternalCompensation.Visible = True
                CB_ExternalCompensation.Enabled = True
                LBL_Ext_Compensator.Visible = True
                _ColdJunctionSource = (CB_ColdJunctionSource.SelectedItem)
            Case Else
                CB_ExternalCompensation.Visible = False
                CB_ExternalCompensation.Enabled = False
                LBL_Ext_Compensator.Visible = False
                _ColdJunctionSource = (CB_ColdJunctionSource.SelectedItem)
        End Select
        CB_ExternalCompensation.SelectedIndex = 0

    End Sub

    Private Sub CB_ExternalCompensation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_ExternalCompensation.SelectionChangeCommitted
        If SkipAllEvents = True Then Exit Sub
        ' The chosen compensator is copied to the shared ExtCh1Sens before it is stored. Storing
        ' it through _ColdJunctionExternal also toggles the parent's Callendar-Van Dusen button.
        ExtCh1Sens = CB_ExternalCompensation.SelectedItem
        _ColdJunctionExternal = (CB_ExternalCompensation.SelectedItem)
    End Sub

#End Region

#End Region

#Region "Routines"

    ''' <summary>
    ''' Only TC uses the cold-junction settings. Other families are forced to the source with
    ''' register value 0 ("Off", via SetCJunctSource) and a reference of 0, and both controls are
    ''' disabled.
    ''' </summary>
    Private Sub CJunction()
        Select Case _SensorFamily
            Case GlobalVars.FamilyEnum.TC

                CB_ColdJunctionSource.Enabled = True
                TXT_ColdJunctionReference.Enabled = True
            Case Else
                _ColdJunctionSource = SetCJunctSource(0)
                _ColdJunctionReference = 0
                CB_ColdJunctionSource.Enabled = False
                TXT_ColdJunctionReference.Enabled = False
        End Select
    End Sub

    Private Sub LB_Update()
        ' The unit label takes the cJunction text of the LBs_Unit entry that matches both family
        ' and current scale; if several entries match, the last one wins.
        For Each s In LBs_Unit
            If s.family = _SensorFamily Then
                If s.TScale = TemperatureScale Then
                    LB_CJRefUnit.Text = "[" & s.cJunction & "]"
                End If
            End If
        Next
        ' The reference is stored again so that its setter redisplays it. In Celsius the stored
        ' value is reused. On a switch to Fahrenheit the box still shows Celsius: 20 becomes 68
        ' and back to 20, which is then displayed as 68. Otherwise the box's Fahrenheit text is
        ' converted back to Celsius.
        If TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then
            _ColdJunctionReference = ColdJunctionReference
        ElseIf TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And ChangeTemperatureScale Then
            Dim value = CelsiusToFahrenheit(FromStringFormatNoSens(Me.TXT_ColdJunctionReference.Text.Trim, 0, 1))
            _ColdJunctionReference = FahrenheitToCelsius(value)
        ElseIf TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And Not ChangeTemperatureScale Then
            _ColdJunctionReference = FahrenheitToCelsius(FromStringFormatNoSens(Me.TXT_ColdJunctionReference.Text.Trim, 0, 1))
        End If
    End Sub

    ''' <summary>
    ''' A public entry point that rebuilds the combos for the current family without running the
    ''' rest of the _SensorFamily cascade.
    ''' </summary>
    Public Sub Initialization()
        SensInit()
    End Sub

    Private Sub PnlObjects()
        ' The TXT_Enabled arguments are: cold-junction reference, cable resistance, multiplier and
        ' external-compensator visibility. For TC the reference is enabled only with the Fixed
        ' source and is zeroed otherwise. Cable resistance is offered only for 2-wire (index 0)
        ' RTD and RES, and RTD always allows the multiplier.
        Select Case _SensorFamily
            Case GlobalVars.FamilyEnum.TC
                If CB_ColdJunctionSource.SelectedItem = "Fixed" Then
                    TXT_Enabled(True, False, False, False)
                ElseIf CB_ColdJunctionSource.SelectedItem = "External" Then
                    TXT_Enabled(False, False, False, True)
                    _ColdJunctionReference = 0
                Else
                    TXT_Enabled(False, False, False, False)
                    _ColdJunctionReference = 0
                End If
            Case GlobalVars.FamilyEnum.RTD
                If _SensorConnection = 0 Then
                    TXT_Enabled(False, True, True, False)
                Else
                    TXT_Enabled(False, False, True, False)
                End If

            Case GlobalVars.FamilyEnum.VLT
                TXT_Enabled(False, False, False, False)


            Case GlobalVars.FamilyEnum.RES
                If _SensorConnection = 0 Then
                    TXT_Enabled(False, True, False, False)
                Else
                    TXT_Enabled(False, False, False, False)
                End If

            Case GlobalVars.FamilyEnum.POT
                TXT_Enabled(False, False, False, False)
        End Select
    End Sub

    ''' <summary>
    ''' The parameters shadow the Offset and Multiplier fields; only control states change here.
    ''' </summary>
    Private Sub TXT_Enabled(ColdJunction As Boolean, Offset As Boolean, Multiplier As Boolean, ExtCompensation As Boolean)
        TXT_ColdJunctionReference.Enabled = ColdJunction
        TXT_CABLE_RESISTANCE.Enabled = Offset
        TXT_MULTIPLIER.Enabled = Multiplier
        CB_ExternalCompensation.Visible = ExtCompensation
    End Sub

#Region "Temperature"
    ''' <summary>
    ''' Returns the Tmin and Tmax of the selected sensor as X and Y. The Point built here widens to
    ''' PointF. If no sensor matches, the function falls through to the default PointF (0, 0).
    ''' </summary>
    Public Function GetThresholds() As PointF
        For Each s In Sensors
            If s.name = CStr(CB_SensorType.SelectedItem) Then
                Return New Point(s.Tmin, s.Tmax)
            End If
        Next
    End Function

    ''' <summary>
    ''' The limits are in FromStringFormat's scaled units so they compare with values parsed the
    ''' same way. For VLT, 500 becomes "50000", then 50000 times 100, which is 5000000. POT limits
    ''' are raw numbers that are not passed through FromStringFormat. An unmatched name or family
    ''' leaves Lower and Upper as the caller passed them.
    ''' </summary>
    Private Sub In_Extract_Ranges(ByRef Lower As Double, ByRef Upper As Double, ByVal SensType As String)
        If SensType = "noTable" Then
            If _SensorFamily = GlobalVars.FamilyEnum.VLT Then
                Upper = FromStringFormat(500)
                Lower = FromStringFormat(-500)
            ElseIf _SensorFamily = GlobalVars.FamilyEnum.RES Then
                Upper = FromStringFormat(5000)
                Lower = FromStringFormat(0)
            ElseIf _SensorFamily = GlobalVars.FamilyEnum.POT Then
                Upper = 1000000
                Lower = 0
            End If

            Exit Sub
        End If
        For Each s As GlobalVars.SensorStruct In Sensors
            If SensType = s.name Then
                ' TC and RTD use Tmin and Tmax; any other family found in the table uses tMinC and
                ' tMaxC.
                If _SensorFamily = GlobalVars.FamilyEnum.RTD Or _SensorFamily = GlobalVars.FamilyEnum.TC Then
                    Upper = FromStringFormat(s.Tmax)
                    Lower = FromStringFormat(s.Tmin)
                Else
                    Upper = FromStringFormat(s.tMaxC)
                    Lower = FromStringFormat(s.tMinC)
                End If
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "Initialization"

#Region "Combos"

    ''' <summary>
    ''' Adds the connection labels of the current family's SensorsConnection entry. Model index 4
    ''' drops "4 wires", which is the last label, so the remaining positions still line up with the
    ''' values array used by GetSensorConnection.
    ''' </summary>
    Private Sub CB_SensConnection_Initialization()
        For Each s As Pnl_Input.SensorConnectionStruct In SensorsConnection
            If s.family = _SensorFamily Then
                For Each s1 As String In s.connections
                    CB_SensorConnection.Items.Add(s1)
                Next
            End If
        Next
        If D5000ModelIndex = 4 Then
            CB_SensorConnection.Items.Remove("4 wires")
        End If
    End Sub

    ''' <summary>
    ''' Lists the sensors of the current family. Families whose numeric value is below 2 also list
    ''' every CUSTOM sensor.
    ''' </summary>
    Private Sub CB_SensType_Initialization()
        For Each s As GlobalVars.SensorStruct In Sensors
            If s.family = _SensorFamily Then
                CB_SensorType.Items.Add(s.name)
            ElseIf _SensorFamily < 2 And s.family = GlobalVars.FamilyEnum.CUSTOM Then
                CB_SensorType.Items.Add(s.name)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lists every cold-junction source, External included; the connection handler narrows this
    ''' list afterwards.
    ''' </summary>
    Private Sub CB_CJunction_Initialization()
        For Each s In SensorColdJunction
            CB_ColdJunctionSource.Items.Add(s._type)
        Next
    End Sub

    ''' <summary>
    ''' The compensator choices are every RTD or CUSTOM sensor name in Sensors.
    ''' </summary>
    Private Sub CB_ExternalCompensation_Initialization()
        For Each s As GlobalVars.SensorStruct In Sensors
            If s.family = GlobalVars.FamilyEnum.RTD Or s.family = GlobalVars.FamilyEnum.CUSTOM Then
                CB_ExternalCompensation.Items.Add(s.name)
            End If
        Next
    End Sub
#End Region

    Private Sub SensInit()
        ' All four lists are cleared before refilling, so no entries from the previous family
        ' remain.
        CB_SensorType.Items.Clear()
        CB_SensorConnection.Items.Clear()
        CB_ColdJunctionSource.Items.Clear()
        CB_ExternalCompensation.Items.Clear()

        CB_SensType_Initialization()
        CB_SensConnection_Initialization()
        CB_CJunction_Initialization()
        CB_ExternalCompensation_Initialization()

        ' Selecting index 0 raises the SelectedIndexChanged handlers of the connection and
        ' cold-junction combos unless SkipAllEvents is set. The closing _SensorType and
        ' _SensorConnection calls then apply visibility, the parent refresh and field enabling for
        ' the new lists.
        If CB_SensorType.Items.Count <> 0 Then CB_SensorType.SelectedIndex = 0
        If CB_SensorConnection.Items.Count <> 0 Then CB_SensorConnection.SelectedIndex = 0
        If CB_ColdJunctionSource.Items.Count <> 0 Then CB_ColdJunctionSource.SelectedIndex = 0
        If CB_ExternalCompensation.Items.Count <> 0 Then CB_ExternalCompensation.SelectedIndex = 0
        _SensorType = 0
        _SensorConnection = 0

    End Sub

#End Region

#Region "Query function"

    ''' <summary>
    ''' Looks up a register value by sensor name in ExternalSensors. Nothing becomes 0 for UInt16,
    ''' so an unknown name returns the same result as a match whose register value is 0.
    ''' </summary>
    Friend Function GetExtSensorValue(sensName As String) As UInt16
        For Each s In ExternalSensors
            If s.name = sensName Then
                Return s.regValue
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Same lookup as GetExtSensorValue but over Sensors, with the same 0 result for an unknown
    ''' name.
    ''' </summary>
    Friend Function GetSensorValue(sensName As String) As UInt16
        For Each s In Sensors
            If s.name = sensName Then
                Return s.regValue
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Maps a connection combo index to its register value for the current family; for POT, index 0
    ''' gives 1.
    ''' </summary>
    Friend Function GetSensorConnection(Index) As UInt16
        For Each s In SensorsConnection
            If s.family = _SensorFamily Then
                Return s.values(Index)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The reverse of GetSensorConnection: finds the position of a register value in the family's
    ''' values array. For POT, value 1 gives index 0, and no match gives 0.
    ''' </summary>
    Friend Function SetSensorConnection(value) As UInt16
        For Each s In SensorsConnection
            If s.family = _SensorFamily Then
                For i As UInt16 = 0 To s.values.Count - 1
                    If s.values(i) = value Then
                        Return i
                    End If
                Next
            End If
        Next

        Return Nothing
    End Function

    Private Function GetSensorUnit() As String
        For Each sens In LBs_Unit
            If sens.family = _SensorFamily Then
                If sens.TScale = TemperatureScale Then
                    Return sens.dScale
                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Translates a sensor register value to the position of its name in CB_SensorType, so the
    ''' combo must already hold the current family's list.
    ''' </summary>
    Friend Function GetSensorCbIndex(sensValue As UInt16) As UInt16
        For Each var As GlobalVars.SensorStruct In Sensors
            If var.regvalue = sensValue Then
                Return (CB_SensorType.Items.IndexOf(var.name))
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the register value of the named cold-junction source rather than a combo position;
    ''' for example, "External" gives 2.
    ''' </summary>
    Friend Function GetCJunctSourceCbIndex(CJType As String) As UInt16
        For Each s In SensorColdJunction
            If s._type = CJType Then
                Return s.regValue
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The inverse lookup, from register value to source name: 0 gives "Off", and no match returns
    ''' Nothing.
    ''' </summary>
    Friend Function SetCJunctSource(Index As UInt16) As String
        For Each s In SensorColdJunction
            If s.regValue = Index Then
                Return s._type
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the name of the RTD entry in ExternalSensors that has the given register value, or
    ''' Nothing if there is none.
    ''' </summary>
    Friend Function GetExtSensorCbIndex(sensValue As UInt16) As String
        For Each var As GlobalVars.ExternalSensorStruct In ExternalSensors
            If var.family = GlobalVars.FamilyEnum.RTD Then
                If var.regvalue = sensValue Then
                    Return var.name
                End If
            End If
        Next
        Return Nothing
    End Function

#End Region

#End Region

    ''' <summary>
    ''' Captures the panel as display text rather than register values. Every combo except the
    ''' sensor type must have a selection, because SelectedItem.Trim is called on it directly.
    ''' Burnout is True for any index other than 0. Cable resistance and multiplier are parsed from
    ''' the boxes with CDbl and CSng, which follow the current culture.
    ''' </summary>
    Public Function InputConfig() As Inpunt_config_Stru

        Dim config As New Inpunt_config_Stru

        config.SenorFamily = CB_SensorFamily.SelectedItem.Trim
        config.SensConnection = CB_SensorConnection.SelectedItem.Trim
        If CB_SensorType.Items.Count <> 0 Then config.SensType = CB_SensorType.SelectedItem.Trim
        config.Buronut = (Not (CB_BURNOUT.SelectedIndex = 0))
        config.Cjunction = CB_ColdJunctionSource.SelectedItem.Trim
        config.ExtCompensation = CB_ExternalCompensation.SelectedItem.Trim
        config.CJunctRefernce = TXT_ColdJunctionReference.Text.Trim
        config.CableResistance = CDbl(TXT_CABLE_RESISTANCE.Text.Trim)
        config.Multiplier = CSng(TXT_MULTIPLIER.Text.Trim)
        config.Tag = _Tag
        Return config

    End Function


    ''' <summary>
    ''' Plain snapshot filled by InputConfig. All fields hold display text except Buronut,
    ''' CableResistance and Multiplier.
    ''' </summary>
    Public Structure Inpunt_config_Stru

        Public SenorFamily As String
        Public SensConnection As String
        Public SensType As String
        Public Buronut As Boolean
        Public Cjunction As String
        Public ExtCompensation As String
        Public CJunctRefernce As String
        Public CableResistance As Double
        Public Multiplier As Single
        Public Tag As String

    End Structure

#Region "File Structures"
    ''' <summary>
    ''' Pairs a cold-junction source label with its register value.
    ''' </summary>
    Public Structure ColdJunctionStruct
        Public _type As String
        Public regValue As UInt16

        Public Sub New(__type As String, _regValue As UInt16)
            _type = __type
            regValue = _regValue
        End Sub

    End Structure

    ''' <summary>
    ''' connections and values are parallel arrays: the label at position i in the connection combo
    ''' maps to values(i).
    ''' </summary>
    Public Structure SensorConnectionStruct
        Public family As GlobalVars.FamilyEnum
        Public connections() As String
        Public values() As UInt16

        Public Sub New(_family As GlobalVars.FamilyEnum, _connections() As String, _values() As UInt16)
            family = _family
            connections = _connections
            values = _values
        End Sub

    End Structure
#End Region

#Region "File Init"
    ''' <summary>
    ''' The register values are Off 0, Fixed 1, External 2 and Internal 3, as used by CJunction,
    ''' SetCJunctSource and GetCJunctSourceCbIndex.
    ''' </summary>
    Public SensorColdJunction() As ColdJunctionStruct = New ColdJunctionStruct() _
        {New ColdJunctionStruct("Off", 0), New ColdJunctionStruct("Fixed", 1), New ColdJunctionStruct("External", 2), New ColdJunctionStruct("Internal", 3)}

    ''' <summary>
    ''' New UInt16(0) {} declares a one-element array holding 0, so VLT's single 2-wire entry maps
    ''' to 0. POT's only option, 3 wires, maps to 1.
    ''' </summary>
    Public SensorsConnection() As SensorConnectionStruct = New SensorConnectionStruct() _
        {New SensorConnectionStruct(GlobalVars.FamilyEnum.TC, New String() {"2 wires", "External compensator"}, New UInt16() {0, 1}), _
         New SensorConnectionStruct(GlobalVars.FamilyEnum.RTD, New String() {"2 wires", "3 wires", "4 wires"}, New UInt16() {0, 1, 2}), _
         New SensorConnectionStruct(GlobalVars.FamilyEnum.VLT, New String() {"2 wires"}, New UInt16(0) {}), _
         New SensorConnectionStruct(GlobalVars.FamilyEnum.RES, New String() {"2 wires", "3 wires", "4 wires"}, New UInt16() {0, 1, 2}), _
         New SensorConnectionStruct(GlobalVars.FamilyEnum.POT, New String() {"3 wires"}, New UInt16() {1})}

#End Region

#Region "Events Variables"

    ''' <summary>
    ''' Raised by Pnl_OnAnyChange for any committed edit, so the owner can react without wiring each
    ''' control.
    ''' </summary>
    Public Event OnAnyChange(sender As Object, e As EventArgs)
#End Region

    ''' <summary>
    ''' The inverse of FromStringFormat. It divides by 10^maxDp, drops the fraction, left-pads with
    ''' zeros to at least decPlaces+1 digits, inserts the point decPlaces digits from the right, and
    ''' restores the sign. For VLT (maxDp 2, decPlaces 2), 15000 becomes 150 and then "1.50"; digits
    ''' below 10^maxDp are discarded.
    ''' </summary>
    Public Function ToStringFormat(value As Double) As String

        Dim maxDp As UShort
        ' The per-family maxDp and decPlaces must stay identical to those in FromStringFormat, or
        ' values will not round-trip.
        Select Case ChSensorFamily
            Case GlobalVars.FamilyEnum.TC
                maxDp = 0
            Case GlobalVars.FamilyEnum.RTD
                maxDp = 0
            Case GlobalVars.FamilyEnum.POT
                maxDp = 3
            Case GlobalVars.FamilyEnum.VLT
                maxDp = 2
            Case GlobalVars.FamilyEnum.RES
                maxDp = 1
        End Select
        Dim decPlaces As UShort
        Select Case ChSensorFamily
            Case GlobalVars.FamilyEnum.TC
                decPlaces = 2
            Case GlobalVars.FamilyEnum.RTD
                decPlaces = 2
            Case GlobalVars.FamilyEnum.POT
                decPlaces = 1
            Case GlobalVars.FamilyEnum.VLT
                decPlaces = 2
            Case GlobalVars.FamilyEnum.RES
                decPlaces = 2
        End Select

        value /= 10 ^ maxDp
        Dim sign As Double = Math.Sign(value)
        Dim temp = Math.Abs(value)
        Dim myVal = Convert.ToString(temp, System.Globalization.CultureInfo.InvariantCulture).Split(".")(0)
        If decPlaces > 0 Then
            Do While myVal.Length < decPlaces + 1
                myVal = "0" + myVal
            Loop
            myVal = Microsoft.VisualBasic.Left(myVal, myVal.Length - decPlaces) + "." + Microsoft.VisualBasic.Mid(myVal, myVal.Length - decPlaces + 1, decPlaces)
        End If
        If sign < 0 Then
            myVal = "-" + myVal
        End If
        Return myVal

    End Function

    ''' <summary>
    ''' Parses decimal text into a scaled integer. It keeps exactly decPlaces fractional digits,
    ''' joins them to the integer part and multiplies by 10^maxDp. For VLT, "1.5" becomes "1" plus
    ''' "50", so 150, then 15000. There is no declared return type, so callers receive an Int64 as
    ''' Object.
    ''' </summary>
    Public Function FromStringFormat(s As String)
        Dim value As Int64
        Dim maxDp As UShort
        Select Case ChSensorFamily
            Case GlobalVars.FamilyEnum.TC
                maxDp = 0
            Case GlobalVars.FamilyEnum.RTD
                maxDp = 0
            Case GlobalVars.FamilyEnum.POT
                maxDp = 3
            Case GlobalVars.FamilyEnum.VLT
                maxDp = 2
            Case GlobalVars.FamilyEnum.RES
                maxDp = 1
        End Select
        Dim decPlaces As UShort
        Select Case ChSensorFamily
            Case GlobalVars.FamilyEnum.TC
                decPlaces = 2
            Case GlobalVars.FamilyEnum.RTD
                decPlaces = 2
            Case GlobalVars.FamilyEnum.POT
                decPlaces = 1
            Case GlobalVars.FamilyEnum.VLT
                decPlaces = 2
            Case GlobalVars.FamilyEnum.RES
                decPlaces = 2
        End Select
        Try
            s = s.Replace(",", ".")
            Dim s_res = s.Split(".")
            ' An empty integer part, as in ".5", is read as 0.
            If s_res(0) = "" Then s_res(0) = "0"
            If s_res.Length > 1 Then
                ' Padding with zeros and then cutting to decPlaces truncates rather than rounds:
                ' "1.567" keeps "56".
                s_res(1) = s_res(1) + "000000000000"
                s_res(1) = Mid(s_res(1), 1, decPlaces)
                s = s_res(0) & s_res(1)
            Else
                s = s_res(0)
                For i As Integer = 0 To decPlaces - 1
                    s = s & "0"
                Next
            End If
            value = Convert.ToInt64(s)
            ' 10 ^ maxDp is a Double, so the product is converted back to Int64 on assignment.
            ' Text that cannot be parsed, or a result that overflows Int64, lands in the Catch and
            ' gives 0.
            value = value * 10 ^ maxDp
        Catch ex As Exception
            value = 0
        End Try

        ' The result is clamped to the Int32 range even though parsing used Int64.
        If value > Int32.MaxValue Then value = Int32.MaxValue
        If value < Int32.MinValue Then value = Int32.MinValue
        Return value

    End Function

End Class
