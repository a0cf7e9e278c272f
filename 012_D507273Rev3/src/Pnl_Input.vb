''' <summary>
''' Edits the configuration of one measuring input: sensor family, connection, sensor type, burnout,
''' cold-junction source and reference, external compensator, cable resistance, multiplier and tag.
''' Code sets values through the underscore-prefixed properties, whose setters select the matching
''' combo-box entries, rebuild dependent lists and refresh which controls are enabled. The combo and
''' text handlers send user edits back through the same setters. Combo indexes line up with the
''' lookup tables below and with GlobalVars.Sensors, so list order is part of the stored values. The
''' family must be set before connection and type, because its setter clears and refills the lists
''' and resets their indexes to 0. Changes reach the late-bound parent, the GlobalVars channel
''' fields and the sibling input, output and alarm panels according to
''' CommonDll.General.D5000ModelIndex, and ToStringFormat and FromStringFormat convert between
''' scaled integers and decimal text for each family.
''' </summary>
Public Class Pnl_Input

    Private D5072SD As D5072Vars
    Private Parent_pnl As Object = Nothing
    Private InputId As String = "Input"
    Private ColdJunctionSource As String
    ''' <summary>
    ''' Cold-junction reference kept as a string in Celsius units; the property setter converts it
    ''' for display when Fahrenheit is active, and LB_Update converts edits back before storing.
    ''' </summary>
    Private ColdJunctionReference As String = "0"
    Private ColdJunctionExternal As String
    Private ChTag As String = "FENDALIO"
    ''' <summary>
    ''' Holds the CB_SensorConnection index, not the register code; GetSensorConnection maps the
    ''' index to the code for the current family.
    ''' </summary>
    Private SensorConnection As UInt16 = 0
    ''' <summary>
    ''' Index into CB_SensorType, whose entries follow the order of GlobalVars.Sensors filtered by
    ''' family.
    ''' </summary>
    Private SensorType As UInt16 = 0
    ''' <summary>
    ''' Cable resistance in the integer form produced by FromStringFormatNoSens; the setter renders
    ''' it back into the text box.
    ''' </summary>
    Private Offset As UInt32 = 0
    ''' <summary>
    ''' Reset to 1.0 for the RTD and RES families and to 0.0 for the others whenever the family is
    ''' set.
    ''' </summary>
    Private Multiplier As Single = 0.0
    ''' <summary>
    ''' Stored as the family enum but assigned from a CB_SensorFamily index, so the combo order must
    ''' match the enum values.
    ''' </summary>
    Private ChSensorFamily As GlobalVars.FamilyEnum
    ''' <summary>
    ''' Kept equal to the CB_BURNOUT index by the _BurnoutType setter.
    ''' </summary>
    Private BurnoutType As BurnoutTypeEnum
    Friend InputConfiguration As Inpunt_config_Stru

    Private Sub Pnl_Input_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
#Region " Local Types variables "

    ''' <summary>
    ''' The member values 0 and 1 are used directly as CB_BURNOUT indexes.
    ''' </summary>
    Enum BurnoutTypeEnum
        _ACTIVE
        _INACTIVE
    End Enum
    Enum InType
        CURRENT
        PERCENTAGE
        RESISTANCE
        VOLT
        TEMPERATURE
    End Enum

    ''' <summary>
    ''' Snapshot of the panel filled by InputConfig; most fields hold the text shown in the controls
    ''' rather than register codes.
    ''' </summary>
    Structure Inpunt_config_Stru
        Dim SenorFamily As String
        Dim SensConnection As String
        Dim SensType As String
        Dim Buronut As Boolean
        Dim Cjunction As String
        Dim ExtCompensation As String
        Dim CJunctRefernce As String
        Dim CableResistance As Double
        Dim Multiplier As Single
        Dim Tag As String
    End Structure
    ''' <summary>
    ''' Parallel arrays: connections(i) is the label placed at combo index i, and values(i) is the
    ''' code for that choice.
    ''' </summary>
    Structure SensorConnectionStruct
        Dim family As GlobalVars.FamilyEnum
        Dim connections() As String
        Dim values() As UInt16
        Public Sub New(ByVal _family As GlobalVars.FamilyEnum, ByVal _connections() As String, ByVal _values() As UInt16)
            family = _family
            connections = _connections
            values = _values
        End Sub
    End Structure
    ''' <summary>
    ''' Pairs a cold-junction source label with its register code.
    ''' </summary>
    Structure ColdJunctionStruct
        Dim _type As String
        Dim regValue As UInt16
        Public Sub New(ByVal __type As String, ByVal _regValue As UInt16)
            _type = __type
            regValue = _regValue
        End Sub
    End Structure

#End Region
#Region " Event Section "

    Public Event OnAnyChange(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Raised for the same commit and lost-focus events that the specific handlers process, with
    ''' the original sender passed on, so a listener can react to any edit in one place.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As EventArgs) Handles CB_SensorFamily.SelectionChangeCommitted, _
         CB_SensorType.SelectionChangeCommitted, CB_SensorConnection.SelectionChangeCommitted, _
         CB_ColdJunctionSource.SelectionChangeCommitted, CB_ExternalCompensation.SelectionChangeCommitted, _
         CB_BURNOUT.SelectionChangeCommitted, TXT_CABLE_RESISTANCE.LostFocus, TXT_MULTIPLIER.LostFocus, TXT_Tag.LostFocus, TXT_ColdJunctionReference.LostFocus
        RaiseEvent OnAnyChange(sender, e)
    End Sub

#End Region
#Region "Arrays"
#Region "LBs_Struct Array"

    ''' <summary>
    ''' Entries are added to CB_ColdJunctionSource in this order, so the combo index equals regValue
    ''' until an entry is removed. For example, when model index 3 drops "Other", "External" sits at
    ''' index 2 while its code stays 3.
    ''' </summary>
    Public SensorColdJunction() As ColdJunctionStruct = { _
  New ColdJunctionStruct("Internal", CUShort(0)), _
  New ColdJunctionStruct("Fixed", CUShort(1)), _
  New ColdJunctionStruct("Other", CUShort(2)), _
  New ColdJunctionStruct("External", CUShort(3))}

    ''' <summary>
    ''' One entry per family. For RTD, combo index 1 ("3 wires") maps to code 3. Only the TC entry
    ''' offers "External compensator", and CB_SensorConnection_SelectedIndexChanged tests for it by
    ''' label.
    ''' </summary>
    Public SensorsConnection() As SensorConnectionStruct = { _
   New SensorConnectionStruct(GlobalVars.FamilyEnum.TC, {"2 wires", "External compensator"}, {0, 1}), _
   New SensorConnectionStruct(GlobalVars.FamilyEnum.RTD, {"2 wires", "3 wires", "4 wires"}, {2, 3, 4}), _
   New SensorConnectionStruct(GlobalVars.FamilyEnum.VLT, {"2 wires"}, {0}), _
   New SensorConnectionStruct(GlobalVars.FamilyEnum.RES, {"2 wires", "3 wires", "4 wires"}, {2, 3, 4}), _
   New SensorConnectionStruct(GlobalVars.FamilyEnum.POT, {"3 wires"}, {5})}

#End Region
#End Region
#Region " Common Functions"

    ''' <summary>
    ''' Searches GlobalVars.Sensors by name and returns the code of the first match. When nothing
    ''' matches, False converts to 0, which cannot be told apart from a sensor whose code is 0.
    ''' </summary>
    Friend Function GetSensorValue(ByVal sensName As String) As UInt16
        For Each S As GlobalVars.SensorStruct In GlobalVars.Sensors
            If S.name = sensName Then
                Return S.regValue
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Maps a connection combo index to its code for the current family, e.g. RTD index 2 gives 4.
    ''' An Index past the end of that family's values array raises IndexOutOfRangeException, and a
    ''' family with no entry yields 0.
    ''' </summary>
    Friend Function GetSensorConnection(ByVal Index As Object) As UInt16
        For Each C As SensorConnectionStruct In SensorsConnection
            If C.family = _SensorFamily Then
                Return C.values(Index)
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Inverse of GetSensorConnection: finds the position of a code in the current family's values,
    ''' e.g. RTD code 3 gives 1. An unknown code yields 0, the first position.
    ''' </summary>
    Friend Function SetSensorConnection(ByVal value As Object) As UInt16
        For Each C As SensorConnectionStruct In SensorsConnection
            If C.family = _SensorFamily Then
                For i As UInt16 = 0 To C.values.Count - 1
                    If C.values(i) = value Then
                        Return i
                    End If
                Next
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Returns the unit text for the current family under the active temperature scale, or Nothing
    ''' when LBs_Unit has no entry for that pair.
    ''' </summary>
    Private Function GetSensorUnit() As String

        For Each CV As GlobalVars.UnitStruct In GlobalVars.LBs_Unit
            If CV.family = _SensorFamily Then
                If CV.TScale = GlobalVars.TemperatureScale Then
                    Return CV.dScale
                End If
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Finds the sensor name for a code and returns its position in CB_SensorType. If the name is
    ''' not in the current list, IndexOf returns -1, which cannot convert to UInt16 and raises
    ''' OverflowException under default overflow checks. When no sensor has the code, the result is
    ''' 0.
    ''' </summary>
    Friend Function GetSensorCbIndex(ByVal sensValue As UInt16) As UInt16
        For Each S As GlobalVars.SensorStruct In GlobalVars.Sensors
            If S.regValue = sensValue Then
                Return CB_SensorType.Items.IndexOf(S.name)
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Returns the regValue for a source label, e.g. "External" gives 3. An unknown label gives 0,
    ''' the code of "Internal".
    ''' </summary>
    Friend Function GetCJunctSourceCbIndex(ByVal CJType As String) As UInt16
        For Each CT As ColdJunctionStruct In SensorColdJunction
            If CT._type = CJType Then
                Return CT.regValue
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Inverse lookup from code to source label, e.g. 1 gives "Fixed"; returns Nothing when no
    ''' entry has the code.
    ''' </summary>
    Friend Function SetCJunctSource(ByVal Index As UInt16) As String
        For Each CT As ColdJunctionStruct In SensorColdJunction
            If CT.regValue = Index Then
                Return CT._type
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the name of the sensor that has family value 1 and the given code, or Nothing when
    ''' none matches.
    ''' </summary>
    Friend Function GetExtSensorCbIndex(ByVal sensValue As UInt16) As String
        For Each S As GlobalVars.SensorStruct In GlobalVars.Sensors
            If S.family = 1 Then
                If S.regValue = sensValue Then
                    Return S.name
                End If
            End If
        Next
        Return Nothing
    End Function
#End Region
#Region "Used Functions"

    ''' <summary>
    ''' Only TC enables the cold-junction controls here. For every other family, the source is
    ''' forced to the code-0 label and the reference to zero before the controls are disabled, so
    ''' earlier TC settings do not remain.
    ''' </summary>
    Private Sub CJunction()
        Select Case _SensorFamily
            Case GlobalVars.FamilyEnum.TC
                CB_ColdJunctionSource.Enabled = True
                TXT_ColdJunctionReference.Enabled = True
            Case Else
                _ColdJunctionSource = SetCJunctSource(0)
                ' The Double converts to the string "0"; the property setter reformats the text
                ' box from it.
                _ColdJunctionReference = 0.0
                CB_ColdJunctionSource.Enabled = False
                TXT_ColdJunctionReference.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Refreshes the cold-junction unit label and re-derives the stored reference for the active
    ''' scale. The label loop does not stop at the first match, so if LBs_Unit holds several entries
    ''' for the same family and scale, the last one wins.
    ''' </summary>
    Private Sub LB_Update()
        'LB_CJRef_Update
        For Each M As GlobalVars.UnitStruct In GlobalVars.LBs_Unit
            If M.family = _SensorFamily Then
                If M.TScale = GlobalVars.TemperatureScale Then
                    LB_CJRefUnit.Text = "[" & M.cJunction & "]"
                End If
            End If
        Next

        ' Under Celsius the stored value (tenths of a degree Celsius) is shown again. Under
        ' Fahrenheit it is recomputed from the text box and converted to Celsius.
        If GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then
            ' Assigning the property to itself re-runs its setter, which rewrites the text box in
            ' Celsius from the stored value.
            _ColdJunctionReference = ColdJunctionReference
        ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = True Then
            ' ChangeTemperatureScale is True only while _TemperatureScale runs this method, when
            ' the box still shows the old Celsius text. Converting to Fahrenheit and back leaves
            ' the Celsius reading, which the setter then displays in Fahrenheit.
            Dim tmp As Object = GlobalVars.CelsiusToFahrenheit(Convert.ToDouble(GlobalVars.FromStringFormatNoSens(TXT_ColdJunctionReference.Text.Trim, 0, 1)))
            _ColdJunctionReference = GlobalVars.FahrenheitToCelsius(Convert.ToDouble(tmp))
        ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = False Then
            ' In normal Fahrenheit editing the box holds Fahrenheit, so the text is converted to
            ' Celsius before it is stored.
            _ColdJunctionReference = GlobalVars.FahrenheitToCelsius(Convert.ToDouble(GlobalVars.FromStringFormatNoSens(TXT_ColdJunctionReference.Text.Trim, 0, 1)))
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the lists and resets the selections for the current family without changing the
    ''' family itself.
    ''' </summary>
    Public Sub Initialization()
        SensInit()
    End Sub
    ''' <summary>
    ''' Decides which fields can be edited. TC enables the reference box only for "Fixed" and shows
    ''' the compensator list only for "External", and it zeroes the reference in both other cases.
    ''' For RTD and RES, connection index 0 ("2 wires") also enables cable resistance, and RTD keeps
    ''' the multiplier enabled for every connection.
    ''' </summary>
    Private Sub PnlObjects()
        Select Case _SensorFamily
            Case GlobalVars.FamilyEnum.TC
                If CB_ColdJunctionSource.SelectedItem = "Fixed" Then
                    TXT_Enabled(True, False, False, False)
                ElseIf CB_ColdJunctionSource.SelectedItem = "External" Then
                    TXT_Enabled(False, False, False, True)
                    _ColdJunctionReference = 0.0
                Else
                    TXT_Enabled(False, False, False, False)
                    _ColdJunctionReference = 0.0
                End If
            Case GlobalVars.FamilyEnum.RTD
                ' _SensorConnection is the combo index, so 0 is the first entry, "2 wires", in the
                ' RTD list.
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
    ''' The Offset and Multiplier parameters shadow the fields of the same names, and Offset
    ''' controls the cable-resistance box. ExtCompensation changes visibility, not the enabled
    ''' state.
    ''' </summary>
    Private Sub TXT_Enabled(ByVal ColdJunction As Boolean, ByVal Offset As Boolean, _
                           ByVal Multiplier As Boolean, ByVal ExtCompensation As Boolean)
        TXT_ColdJunctionReference.Enabled = ColdJunction
        TXT_CABLE_RESISTANCE.Enabled = Offset
        TXT_MULTIPLIER.Enabled = Multiplier
        CB_ExternalCompensation.Visible = ExtCompensation
    End Sub

    ''' <summary>
    ''' Returns the selected sensor's Tmin and Tmax, each rounded by CInt to the nearest integer
    ''' with halves going to even. The Point widens to PointF on return, and when the selection is
    ''' not found, Nothing gives a PointF of (0, 0).
    ''' </summary>
    Public Function GetThresholds() As PointF
        Dim pnt As New Point
        For Each sens As GlobalVars.SensorStruct In GlobalVars.Sensors
            If sens.name = CStr(CB_SensorType.SelectedItem) Then
                pnt.X = CInt(sens.Tmin)
                pnt.Y = CInt(sens.Tmax)
                Return pnt
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Reads the sensor's Celsius limits through FromStringFormat, so the bounds are scaled
    ''' integers for the current family. When no sensor matches, Lower and Upper keep the values the
    ''' caller passed in.
    ''' </summary>
    Private Sub In_Extract_Ranges(ByRef Lower As Double, ByRef Upper As Double, ByVal SensType As String)
        For Each M As GlobalVars.SensorStruct In Sensors
            If SensType = M.name Then
                Upper = FromStringFormat(M.tMaxC)
                Lower = FromStringFormat(M.tMinC)
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Labels are added in table order so that the combo index matches the values array. Model
    ''' index 4 removes "4 wires", which is the last entry, so the remaining indexes still map
    ''' correctly.
    ''' </summary>
    Private Sub CB_SensConnection_Initialization()
        For Each SC As SensorConnectionStruct In SensorsConnection
            If SC.family = _SensorFamily Then
                For Each connection As String In SC.connections
                    CB_SensorConnection.Items.Add(connection)
                Next
            End If
        Next
        If CommonDll.General.D5000ModelIndex = 4 Then
            CB_SensorConnection.Items.Remove("4 wires")
        End If
    End Sub
    ''' <summary>
    ''' Families with value 0 or 1 also list every CUSTOM sensor. Entries keep the
    ''' GlobalVars.Sensors order, which the _SensorType indexes depend on.
    ''' </summary>
    Private Sub CB_SensType_Initialization()
        For Each sensor As GlobalVars.SensorStruct In GlobalVars.Sensors
            If sensor.family = _SensorFamily Then
                CB_SensorType.Items.Add(sensor.name)
            ElseIf _SensorFamily <= 1 And sensor.family = GlobalVars.FamilyEnum.CUSTOM Then
                CB_SensorType.Items.Add(sensor.name)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Model index 3 drops the "Other" source; the Contains check keeps the removal harmless if the
    ''' entry is already gone.
    ''' </summary>
    Private Sub CB_CJunction_Initialization()
        For Each CJ As ColdJunctionStruct In SensorColdJunction
            CB_ColdJunctionSource.Items.Add(CJ._type)
        Next
        Select Case CommonDll.General.D5000ModelIndex
            Case 3
                If CB_ColdJunctionSource.Items.Contains("Other") Then
                    CB_ColdJunctionSource.Items.Remove("Other")
                End If
        End Select
    End Sub
    ''' <summary>
    ''' The compensator choices are every RTD or CUSTOM sensor, in GlobalVars.Sensors order.
    ''' </summary>
    Private Sub CB_ExternalCompensation_Initialization()
        For Each sens As GlobalVars.SensorStruct In GlobalVars.Sensors
            If (sens.family = GlobalVars.FamilyEnum.RTD Or sens.family = GlobalVars.FamilyEnum.CUSTOM) Then
                CB_ExternalCompensation.Items.Add(sens.name)
            End If
        Next
    End Sub
    ''' <summary>
    ''' The lists are cleared first because each _Initialization routine only adds entries. Setting
    ''' SelectedIndex to 0 throws ArgumentOutOfRangeException if a list ends up empty.
    ''' </summary>
    Private Sub SensInit()
        CB_SensorType.Items.Clear()
        CB_SensorConnection.Items.Clear()
        CB_ColdJunctionSource.Items.Clear()
        CB_ExternalCompensation.Items.Clear()
        CB_SensType_Initialization()
        CB_SensConnection_Initialization()
        CB_CJunction_Initialization()
        CB_ExternalCompensation_Initialization()
        ' Setting SelectedIndex in code raises SelectedIndexChanged. Unless SkipAllEvents is set,
        ' the connection and cold-junction handlers run here and replace the cold-junction list;
        ' the SelectionChangeCommitted handlers do not fire.
        CB_SensorType.SelectedIndex = 0
        CB_SensorConnection.SelectedIndex = 0
        CB_ColdJunctionSource.SelectedIndex = 0
        CB_ExternalCompensation.SelectedIndex = 0
        ' Assigning through the setters instead of the fields updates the channel globals, the
        ' parent's buttons and the dependent panels for the new lists.
        _SensorType = 0
        _SensorConnection = 0
    End Sub

    ''' <summary>
    ''' Builds the snapshot in the function's implicit return variable. SelectedItem members are
    ''' late-bound, so an empty selection throws. The cable-resistance and multiplier text is
    ''' converted implicitly, and non-numeric text raises InvalidCastException. The tag comes from
    ''' the stored _Tag, not straight from the text box.
    ''' </summary>
    Public Function InputConfig() As Inpunt_config_Stru

        With InputConfig
            .SenorFamily = CB_SensorFamily.SelectedItem.Trim
            .SensConnection = CB_SensorConnection.SelectedItem.Trim
            .SensType = CB_SensorType.SelectedItem.Trim
            ' Buronut is True for any CB_BURNOUT index other than 0.
            .Buronut = Not CB_BURNOUT.SelectedIndex = 0
            .Cjunction = CB_ColdJunctionSource.SelectedItem.Trim
            .ExtCompensation = CB_ExternalCompensation.SelectedItem.Trim
            .CJunctRefernce = TXT_ColdJunctionReference.Text.Trim
            .CableResistance = TXT_CABLE_RESISTANCE.Text.Trim
            .Multiplier = TXT_MULTIPLIER.Text.Trim
            .Tag = _Tag
        End With
        Return InputConfig
    End Function
#End Region
#Region "Properties"

    ''' <summary>
    ''' Typed as Object, so the parent's panels, buttons and methods are reached through late
    ''' binding.
    ''' </summary>
    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get

        Set(ByVal value As Object)
            Parent_pnl = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning the enum to SelectedIndex relies on its member values matching the CB_BURNOUT
    ''' order.
    ''' </summary>
    Public Property _BurnoutType() As BurnoutTypeEnum
        Get
            Return BurnoutType
        End Get
        Set(ByVal value As BurnoutTypeEnum)
            BurnoutType = value
            CB_BURNOUT.SelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' The shared ChangeTemperatureScale flag is raised only around LB_Update, so that LB_Update
    ''' reads the reference text as belonging to the previous scale.
    ''' </summary>
    Public Property _TemperatureScale() As GlobalVars.TemperatureEnum
        Get
            Return GlobalVars.TemperatureScale
        End Get
        Set(ByVal value As GlobalVars.TemperatureEnum)
            GlobalVars.TemperatureScale = value
            CommonDll.General.ChangeTemperatureScale = True
            LB_Update()
            CommonDll.General.ChangeTemperatureScale = False
        End Set
    End Property

    ''' <summary>
    ''' The field is set before SensInit because the list builders filter on it, and LB_Update,
    ''' CJunction and PnlObjects then work on the refilled lists.
    ''' </summary>
    Public Property _SensorFamily() As UInt16
        Get

            Return ChSensorFamily
        End Get

        Set(ByVal value As UInt16)
            ' SelectionChangeCommitted is raised only by user action, so selecting the family here
            ' does not re-enter this setter.
            CB_SensorFamily.SelectedIndex = value
            ChSensorFamily = value
            SensInit()
            LB_Update()
            CJunction()
            PnlObjects()
            If ChSensorFamily = GlobalVars.FamilyEnum.RTD Or _
                ChSensorFamily = GlobalVars.FamilyEnum.RES Then
                _Multiplier = 1.0
            Else
                _Multiplier = 0.0
            End If
            ' Without a parent only the local controls change. An _InputId other than "Input 1" or
            ' "Input 2" also skips the parent refresh.
            If IsNothing(Parent_pnl) Then Exit Property
            Select Case _InputId
                Case "Input 1" : Parent_pnl.Head1_MonitorParameters()
                Case "Input 2" : Parent_pnl.Head2_MonitorParameters()
            End Select
        End Set
    End Property

    ''' <summary>
    ''' When the index differs from the current one, SelectedIndexChanged runs
    ''' CB_SensorConnection_SelectedIndexChanged, which calls this setter again with the same index
    ''' unless SkipAllEvents is set. The inner call does not re-raise because the index is
    ''' unchanged, so the body runs twice and the parent is notified twice.
    ''' </summary>
    Public Property _SensorConnection() As UInt16
        Get
            Return SensorConnection
        End Get

        Set(ByVal value As UInt16)
            CB_SensorConnection.SelectedIndex = value
            SensorConnection = value
            PnlObjects()
            If Not IsNothing(Parent_pnl) Then
                Select Case _InputId
                    Case "Input 1" : Parent_pnl.Head1_MonitorParameters()
                    Case "Input 2" : Parent_pnl.Head2_MonitorParameters()
                End Select
            End If

            If Not IsNothing(_Parent) Then
                ' Dependent function lists are rebuilt per model: models 3 and 5 refresh Output1
                ' only, and model 4 also refreshes Output2 and Alarm2.
                Select Case CommonDll.General.D5000ModelIndex

                    Case 3
                        _Parent.Pnl_Output1.CB_Function_Initialization()

                    Case 4
                        _Parent.Pnl_Output1.CB_Function_Initialization()
                        _Parent.Pnl_Output2.CB_Function_Initialization()
                        _Parent.Pnl_Alarm2.CB_Function_Initialization()
                    Case 5
                        _Parent.Pnl_Output1.CB_Function_Initialization()

                End Select
            End If

        End Set
    End Property

    ''' <summary>
    ''' Besides selecting the entry, the setter publishes this channel's sensor name and family to
    ''' the shared Ch1 or Ch2 globals, toggles the parent's special-sensor buttons and reinitialises
    ''' dependent panels.
    ''' </summary>
    Public Property _SensorType() As UInt16
        Get
            Return SensorType
        End Get

        Set(ByVal value As UInt16)
            SensorType = value
            CB_SensorType.SelectedIndex = value
            ' GB_Input.Text mirrors _InputId through its setter; with the default "Input", neither
            ' channel global is written.
            If GB_Input.Text = "Input 1" Then
                Ch1Sens = CB_SensorType.SelectedItem.ToString
                Ch1SensFamiliy = _SensorFamily
            End If

            If GB_Input.Text = "Input 2" Then
                Ch2Sens = CB_SensorType.SelectedItem.ToString
                Ch2SensFamiliy = _SensorFamily
            End If
            ' Enables the button if this input selects the sensor. Otherwise it leaves the button
            ' as it is when either channel global still holds the name, and disables it only when
            ' neither does. Because this channel's global was just updated, the middle test
            ' effectively checks the other input.
            If Not IsNothing(_Parent) Then
                If CB_SensorType.SelectedItem = "Callendar-Van Dusen" Then
                    _Parent.BTN_CALLENDAR_VAN_DUSEN.Enabled = True
                ElseIf _
                        Ch1Sens = "Callendar-Van Dusen" Or Ch2Sens = "Callendar-Van Dusen" Then
                Else
                    _Parent.BTN_CALLENDAR_VAN_DUSEN.Enabled = False
                End If
            End If
            If Not IsNothing(_Parent) Then
                ' This input is tested with Contains("Custom"), while the channel globals are
                ' compared for exact equality.
                If CB_SensorType.SelectedItem.ToString.Contains("Custom") Then
                    _Parent.BTN_CUSTOM_SENSOR.Enabled = True
                ElseIf Ch1Sens = "Custom" Or Ch2Sens = "Custom" Then

                Else
                    _Parent.BTN_CUSTOM_SENSOR.Enabled = False
                End If
            End If
            If Not IsNothing(_Parent) Then
                Select Case CommonDll.General.D5000ModelIndex

                    Case 3
                        _Parent.Pnl_Output1.InitializeValues()
                        _Parent.Pnl_Output1.CB_Function_Initialization()
                        _Parent.Pnl_Alarm2.InitializeValues()
                        _Parent.Pnl_Alarm2.CB_Function_Initialization()
                    Case 4
                        _Parent.Pnl_Output1.InitializeValues()
                        _Parent.Pnl_Output2.InitializeValues()
                        _Parent.Pnl_Output1.CB_Function_Initialization()
                        _Parent.Pnl_Output2.CB_Function_Initialization()
                        _Parent.Pnl_Alarm2.InitializeValues()
                        _Parent.Pnl_Alarm2.CB_Function_Initialization()
                    Case 5
                        _Parent.Pnl_Output1.InitializeValues()
                End Select
            End If

            ' Refreshes the cold-junction unit label and the stored reference after the type
            ' change.
            LB_Update()

        End Set
    End Property

    ''' <summary>
    ''' The setter stores the integer and renders it with ToStringFormatNoSens(value, 2, 1), while
    ''' the LostFocus handler produces it with FromStringFormatNoSens(..., 1, 2).
    ''' </summary>
    Public Property _Offset() As UInt32
        Get
            Return Offset
        End Get

        Set(ByVal value As UInt32)
            Offset = value
            TXT_CABLE_RESISTANCE.Text = GlobalVars.ToStringFormatNoSens(value, 2, 1)
        End Set
    End Property

    ''' <summary>
    ''' The Single is converted to text using the current culture's number formatting.
    ''' </summary>
    Public Property _Multiplier() As Single
        Get
            Return Multiplier
        End Get

        Set(ByVal value As Single)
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

    ''' <summary>
    ''' Only "Input 1" and "Input 2" tie this panel to a channel in the parent and the globals. The
    ''' value is also shown as the group box caption, which _SensorType reads back.
    ''' </summary>
    Public Property _InputId() As String
        Get
            Return InputId
        End Get

        Set(ByVal value As String)
            InputId = value
            GB_Input.Text = InputId
        End Set
    End Property

    Public Property _ColdJunctionReference() As String
        Get
            Return ColdJunctionReference
        End Get

        Set(ByVal value As String)
            ColdJunctionReference = value
            If GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then TXT_ColdJunctionReference.Text = _
                ToStringFormatNoSens(CLng(Convert.ToDouble(ColdJunctionReference)), 1, 0)
            If GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit Then TXT_ColdJunctionReference.Text = _
                ToStringFormatNoSens(CLng(CelsiusToFahrenheit(Convert.ToDouble(ColdJunctionReference))), 1, 0)

        End Set
    End Property

    ''' <summary>
    ''' The combo changes only for Nothing or a listed label; any other value is still stored while
    ''' the combo keeps its previous selection. Selecting a different listed label raises
    ''' SelectedIndexChanged, whose handler calls this setter once more with that label.
    ''' </summary>
    Public Property _ColdJunctionSource() As String
        Get
            Return ColdJunctionSource
        End Get

        Set(ByVal value As String)
            If value Is Nothing OrElse CB_ColdJunctionSource.Items.Contains(value) Then CB_ColdJunctionSource.SelectedItem = value
            ColdJunctionSource = value
            PnlObjects()
        End Set
    End Property

    ''' <summary>
    ''' Nothing resets the compensator list to its first entry and leaves the stored value
    ''' unchanged. Any other value selects the entry and applies the same enable rule as _SensorType
    ''' to the parent's buttons, testing the sensor type here for uppercase "CUSTOM".
    ''' </summary>
    Public Property _ColdJunctionExternal() As String
        Get
            Return ColdJunctionExternal
        End Get

        Set(ByVal value As String)
            If Not IsNothing(value) Then
                CB_ExternalCompensation.SelectedItem = value
                ColdJunctionExternal = value
                If value.ToString = "Custom" Or CB_SensorType.SelectedItem.ToString.Contains("CUSTOM") Then
                    _Parent.BTN_CUSTOM_SENSOR.Enabled = True
                ElseIf Ch1Sens = "Custom" Or Ch2Sens = "Custom" Then
                Else
                    _Parent.BTN_CUSTOM_SENSOR.Enabled = False
                End If
                If value.ToString = "Callendar-Van Dusen" Then
                    _Parent.BTN_CALLENDAR_VAN_DUSEN.Enabled = True
                ElseIf Ch1Sens = "Callendar-Van Dusen" Or Ch2Sens = "Callendar-Van Dusen" Then
                Else
                    _Parent.BTN_CALLENDAR_VAN_DUSEN.Enabled = False
                End If
            Else
                CB_ExternalCompensation.SelectedIndex = 0
            End If

        End Set
    End Property
#End Region
#Region "Object Handlers"

    ''' <summary>
    ''' Commas become points before Limits_check bounds the number to -60..100 as typed, whichever
    ''' scale is shown. The checked value is written back to the box, then converted and stored the
    ''' same way LB_Update does it.
    ''' </summary>
    Private Sub TXT_ColdJunctionReference_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TXT_ColdJunctionReference.LostFocus
        Dim s As Object = TXT_ColdJunctionReference.Text.Trim.Replace(",", ".")
        Call Limits_check(s, -60.0, 100.0, True)
        TXT_ColdJunctionReference.Text = CStr(s)
        Dim tmp As Object
        If GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then
            _ColdJunctionReference = GlobalVars.FromStringFormatNoSens(TXT_ColdJunctionReference.Text, 0, 1)
        ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = True Then
            tmp = GlobalVars.CelsiusToFahrenheit(Convert.ToDouble(GlobalVars.FromStringFormatNoSens(TXT_ColdJunctionReference.Text.Trim, 0, 1)))
            _ColdJunctionReference = GlobalVars.FahrenheitToCelsius(Convert.ToDouble(tmp))
        ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = False Then
            _ColdJunctionReference = GlobalVars.FahrenheitToCelsius(Convert.ToDouble(GlobalVars.FromStringFormatNoSens(TXT_ColdJunctionReference.Text.Trim, 0, 1)))
        End If
    End Sub

    Private Sub TXT_ColdJunctionReference_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
         Handles TXT_ColdJunctionReference.KeyPress
        Call TXT_Positive_Negative_Numbers(e)
    End Sub

    ''' <summary>
    ''' Val reads only a leading number and accepts only a point as the decimal separator, so "12,5"
    ''' becomes 12.5 after the replace and text such as "abc" becomes 0. The _Offset setter then
    ''' re-renders the stored integer, which normalises the box text.
    ''' </summary>
    Private Sub TXT_CABLE_RESISTANCE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles TXT_CABLE_RESISTANCE.LostFocus
        Dim Value As Object = Val(TXT_CABLE_RESISTANCE.Text.Replace(",", "."))
        Call Limits_check(Value, 0, 50.0, True)
        _Offset = GlobalVars.FromStringFormatNoSens(Value, 1, 2)
    End Sub

    Private Sub TXT_CABLE_RESISTANCE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles TXT_CABLE_RESISTANCE.KeyPress
        Call TXT_Positive_Numbers(e)
    End Sub

    Private Sub TXT_MULTIPLIER_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
       Handles TXT_MULTIPLIER.KeyPress
        Call TXT_Positive_Numbers(e)
    End Sub

    ''' <summary>
    ''' Parsed the same way as the cable resistance and bounded to 0..100; the _Multiplier setter
    ''' rewrites the text.
    ''' </summary>
    Private Sub TXT_Multiplier_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles TXT_MULTIPLIER.LostFocus
        Dim Value As Object = Val(TXT_MULTIPLIER.Text.Replace(",", "."))
        Call Limits_check(Value, 0, 100, True)
        _Multiplier = CSng(Value)
    End Sub

    ''' <summary>
    ''' The trimmed text goes through the setter, which writes the trimmed value back to the box.
    ''' </summary>
    Private Sub TXT_Tag_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles TXT_Tag.LostFocus
        _Tag = TXT_Tag.Text.Trim
    End Sub

    ''' <summary>
    ''' Validates a text box against the selected sensor's Celsius limits. Non-numeric text resets
    ''' the box to 0 and returns False, showing a message only when MsgSwitch is set. Numeric text
    ''' is parsed with FromStringFormat, bounded, and written back in that integer form; under TC,
    ''' "25.3" becomes "253".
    ''' </summary>
    Public Function Txt_Box_Parser(ByRef TextBox As TextBox, ByVal MsgSwitch As Boolean) As Boolean
        Dim Upper_lim = 0.0
        Dim Lower_Lim = 0.0
        Dim DefValue = 0.0
        Dim Value As Object = Nothing

        If Not CommonDll.General.IsNumber(TextBox.Text.ToString) Then

            If MsgSwitch Then MsgBox("Only numeric values are permitted", MsgBoxStyle.Information, "Wrong value")
            TextBox.Text = DefValue
            Return False
        Else
            ' If the selected sensor is not found, both limits stay 0.
            In_Extract_Ranges(Lower_Lim, Upper_lim, CB_SensorType.SelectedItem.ToString)
            Value = FromStringFormat(TextBox.Text.Replace(",", ".").Trim)
            GlobalVars.Limits_check(Value, Lower_Lim, Upper_lim, MsgSwitch)
            TextBox.Text = Value
            Return True

        End If
    End Function

#End Region
#Region "Mouse Hover"

    ''' <summary>
    ''' The tooltip ranges restate the bounds that the matching LostFocus handlers apply.
    ''' </summary>
    Private Sub TXT_ColdJunctionReference_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
          Handles TXT_ColdJunctionReference.MouseEnter
        ToolTip.ToolTipTitle = "Allowed Values"
        ToolTip.SetToolTip(Me.TXT_ColdJunctionReference, "-60 to 100")
    End Sub
    Private Sub TXT_CABLE_RESISTANCE_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
         Handles TXT_CABLE_RESISTANCE.MouseEnter
        ToolTip.ToolTipTitle = "Allowed Values"
        ToolTip.SetToolTip(Me.TXT_CABLE_RESISTANCE, "0 to 50.000")
    End Sub
    Private Sub TXT_Multiplier_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
         Handles TXT_MULTIPLIER.MouseEnter
        ToolTip.ToolTipTitle = "Allowed Values"
        ToolTip.SetToolTip(Me.TXT_MULTIPLIER, "0 to 100")
    End Sub
    Private Sub TXT_Tag_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
         Handles TXT_Tag.MouseEnter
        ToolTip.ToolTipTitle = "Allowed Values"
        ToolTip.SetToolTip(Me.TXT_Tag, "Maximum numbers of characters = 16")
    End Sub
#End Region
#Region "Combobox Handlers"

    ''' <summary>
    ''' A user selection is routed through _SensorType so the globals, the parent's buttons and the
    ''' dependent panels update; the handler does nothing while SkipAllEvents is set.
    ''' </summary>
    Private Sub CB_SensorType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CB_SensorType.SelectionChangeCommitted
        If SkipAllEvents Then Exit Sub
        _SensorType = CB_SensorType.SelectedIndex
    End Sub

    ''' <summary>
    ''' The selected index is cast to BurnoutTypeEnum through the property.
    ''' </summary>
    Private Sub CB_BURNOUT_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles CB_BURNOUT.SelectionChangeCommitted
        If SkipAllEvents Then Exit Sub
        _BurnoutType = CB_BURNOUT.SelectedIndex
    End Sub

    ''' <summary>
    ''' After applying the family, the handler refreshes dependent panels per model and then
    ''' maintains the "Other" source. Model 3 removes it from this input. Otherwise, when this input
    ''' has family value 1, "Other" is added to the other input's list if that input has family
    ''' value 0, and it is removed from that list in every other case. Both inputs are reached
    ''' through _Parent.
    ''' </summary>
    Private Sub CB_SensorFamily_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles CB_SensorFamily.SelectionChangeCommitted
        If SkipAllEvents Then Exit Sub
        _SensorFamily = CB_SensorFamily.SelectedIndex
        If Not IsNothing(_Parent) Then
            Select Case CommonDll.General.D5000ModelIndex
                Case 3
                    _Parent.Pnl_Output1.CB_Function_Initialization()
                    _Parent.Pnl_Alarm2.InitializeValues()
                Case 4
                    _Parent.Pnl_Output1.CB_Function_Initialization()
                    _Parent.Pnl_Output2.CB_Function_Initialization()
                    _Parent.Pnl_Output1.InitializeValues()
                    _Parent.Pnl_Output2.InitializeValues()
                    _Parent.Pnl_Alarm2.InitializeValues()
                    _Parent.Pnl_Alarm2.CB_Function_Initialization()
                Case 5
                    _Parent.Pnl_Output1.InitializeValues()
            End Select
        End If
        Select Case CommonDll.General.D5000ModelIndex
            Case 3

                If CB_ColdJunctionSource.Items.Contains("Other") Then
                    CB_ColdJunctionSource.Items.Remove("Other")

                End If

            Case Else
                If _InputId = "Input 1" Then
                    If _Parent.Pnl_Input1._SensorFamily = 1 Then
                        If Not _Parent.Pnl_Input2.CB_ColdJunctionSource.Items.Contains("Other") And _
                            _Parent.Pnl_Input2._SensorFamily = 0 Then
                            _Parent.Pnl_Input2.CB_ColdJunctionSource.Items.Add("Other")
                        End If
                    Else
                        If _Parent.Pnl_Input2.CB_ColdJunctionSource.Items.Contains("Other") Then
                            _Parent.Pnl_Input2.CB_ColdJunctionSource.Items.Remove("Other")
                        End If
                    End If
                ElseIf _
                        _InputId = "Input 2" Then

                    If _Parent.Pnl_Input2._SensorFamily = 1 Then
                        If Not _Parent.Pnl_Input1.CB_ColdJunctionSource.Items.Contains("Other") And _
                            _Parent.Pnl_Input1._SensorFamily = 0 Then
                            _Parent.Pnl_Input1.CB_ColdJunctionSource.Items.Add("Other")
                        End If
                    Else
                        If _Parent.Pnl_Input1.CB_ColdJunctionSource.Items.Contains("Other") Then
                            _Parent.Pnl_Input1.CB_ColdJunctionSource.Items.Remove("Other")
                        End If
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Handles SelectedIndexChanged, so it also runs when code sets the index, including from
    ''' SensInit and the _SensorConnection setter. "External compensator" leaves "External" as the
    ''' only source, and any other connection lists every source except "External". Selecting index
    ''' 0 of the rebuilt source list runs that list's handler.
    ''' </summary>
    Private Sub CB_SensorConnection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles CB_SensorConnection.SelectedIndexChanged
        If SkipAllEvents Then Exit Sub
        _SensorConnection = CB_SensorConnection.SelectedIndex
        If CB_SensorConnection.SelectedItem.ToString.Contains("External compensator") = True Then
            CB_ColdJunctionSource.Items.Clear()
            CB_ColdJunctionSource.Items.Add("External")
            CB_ColdJunctionSource.SelectedIndex = 0
        Else
            CB_ColdJunctionSource.Items.Clear()
            For Each T As ColdJunctionStruct In SensorColdJunction
                If T._type <> "External" Then CB_ColdJunctionSource.Items.Add(T._type)
            Next
            CB_ColdJunctionSource.SelectedIndex = 0
        End If
        CB_ExternalCompensation.SelectedIndex = 0
        Select Case CommonDll.General.D5000ModelIndex
            Case 3
                If CB_ColdJunctionSource.Items.Contains("Other") Then
                    CB_ColdJunctionSource.Items.Remove("Other")
                End If
            Case Else
                ' Unlike the family handler, this branch checks the other input: "Other" stays in
                ' this input's list only while the other input has family value 1.
                If _InputId = "Input 1" Then
                    If _Parent.Pnl_Input2._SensorFamily = 1 Then
                        If Not CB_ColdJunctionSource.Items.Contains("Other") Then CB_ColdJunctionSource.Items.Add("Other")
                    Else
                        If CB_ColdJunctionSource.Items.Contains("Other") Then
                            CB_ColdJunctionSource.Items.Remove("Other")
                        End If
                    End If
                Else
                    If _InputId = "Input 2" Then
                        If _Parent.Pnl_Input1._SensorFamily = 1 Then
                            If Not CB_ColdJunctionSource.Items.Contains("Other") Then CB_ColdJunctionSource.Items.Add("Other")
                        Else
                            If CB_ColdJunctionSource.Items.Contains("Other") Then
                                CB_ColdJunctionSource.Items.Remove("Other")
                            End If
                        End If
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The compensator list and its label are shown only for the "External" source. Both branches
    ''' store the selection through _ColdJunctionSource, which reruns PnlObjects. Resetting the
    ''' compensator to index 0 does not raise SelectionChangeCommitted, so ExtCh1Sens and ExtCh2Sens
    ''' keep their previous values.
    ''' </summary>
    Private Sub CB_ColdJunctionSource_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CB_ColdJunctionSource.SelectedIndexChanged
        If SkipAllEvents Then Exit Sub
        Select Case CB_ColdJunctionSource.SelectedItem.ToString
            Case "External"
                CB_ExternalCompensation.Visible = True
                CB_ExternalCompensation.Enabled = True
                LBL_Ext_Compensator.Visible = True
                _ColdJunctionSource = CB_ColdJunctionSource.SelectedItem
            Case Else
                CB_ExternalCompensation.Visible = False
                CB_ExternalCompensation.Enabled = False
                LBL_Ext_Compensator.Visible = False
                _ColdJunctionSource = CB_ColdJunctionSource.SelectedItem
        End Select

        CB_ExternalCompensation.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Records the compensator name in the channel global for this input before storing it through
    ''' the property.
    ''' </summary>
    Private Sub CB_ExternalCompensation_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles CB_ExternalCompensation.SelectionChangeCommitted
        If SkipAllEvents Then Exit Sub
        If _InputId = "Input 1" Then ExtCh1Sens = CB_ExternalCompensation.SelectedItem
        If _InputId = "Input 2" Then ExtCh2Sens = CB_ExternalCompensation.SelectedItem
        _ColdJunctionExternal = CB_ExternalCompensation.SelectedItem

    End Sub

#End Region
#Region "Input format functions"

    ''' <summary>
    ''' Turns a scaled integer into decimal text. The family sets Ndecimal, the powers of ten
    ''' divided out first, and Nmantissa, the digits placed after the point; families not listed
    ''' leave both at 0. The fraction left after the division is dropped, not rounded. Example for
    ''' VLT: 12345 / 10 = 1234.5, whose integer part "1234" becomes "12.34".
    ''' </summary>
    Public Function ToStringFormat(ByVal value As Double) As String
        Dim Ndecimal As UInt16
        Dim Nmantissa As UInt16
        Select Case ChSensorFamily
            Case GlobalVars.FamilyEnum.TC
                Ndecimal = 0
                Nmantissa = 1
            Case GlobalVars.FamilyEnum.RTD
                Ndecimal = 0
                Nmantissa = 1
            Case GlobalVars.FamilyEnum.POT
                Ndecimal = 3
                Nmantissa = 1
            Case GlobalVars.FamilyEnum.VLT
                Ndecimal = 1
                Nmantissa = 2
            Case GlobalVars.FamilyEnum.RES
                Ndecimal = 1
                Nmantissa = 2
        End Select
        Dim F, ABS_value, sign As Double
        Dim integer_part As String
        value = value / 10 ^ Ndecimal

        sign = Math.Sign(value)
        ABS_value = Math.Abs(value)

        ' The sign is removed so that padding and splitting work on digits only; e.g. TC -5 pads
        ' to "05" and becomes "-0.5".
        integer_part = Convert.ToString(ABS_value, System.Globalization.CultureInfo.InvariantCulture).Split(".")(0)
        If Nmantissa > 0 Then
            ' Padding to Nmantissa + 1 digits leaves at least one digit before the point.
            Do Until integer_part.Length >= Nmantissa + 1
                integer_part = "0" & integer_part
            Loop
            integer_part = CStr((Strings.Left(integer_part, integer_part.Length - Nmantissa) & "." & _
             Strings.Mid(integer_part, integer_part.Length - Nmantissa + 1, Nmantissa)))
        End If


        If sign < 0 Then integer_part = "-" & integer_part
        Return integer_part
    End Function

    ''' <summary>
    ''' Inverse of ToStringFormat. It keeps exactly Nmantissa fraction digits, cutting extra ones
    ''' and padding short ones with zeros, then multiplies by 10^Ndecimal. Example for VLT: "12.3"
    ''' gives "1230", which times 10 is 12300, and ToStringFormat renders that as "12.30".
    ''' </summary>
    Public Function FromStringFormat(ByVal s As String)

        Dim Ndecimal As UInt16
        Dim Nmantissa As UInt16
        Select Case ChSensorFamily

            Case GlobalVars.FamilyEnum.TC
                Ndecimal = 0
                Nmantissa = 1
            Case GlobalVars.FamilyEnum.RTD
                Ndecimal = 0
                Nmantissa = 1
            Case GlobalVars.FamilyEnum.POT
                Ndecimal = 3
                Nmantissa = 1
            Case GlobalVars.FamilyEnum.VLT
                Ndecimal = 1
                Nmantissa = 2
            Case GlobalVars.FamilyEnum.RES
                Ndecimal = 1
                Nmantissa = 2
        End Select

        Dim value As Long
        Dim ParArray() As String
        Try
            s = s.Replace(",", ".")
            ParArray = s.Split(".")
            ' An input such as ".5" has an empty integer part, which is treated as 0. Under TC,
            ' "-0.5" keeps its "-0" prefix, joins to "-05" and parses as -5.
            If ParArray(0) = "" Then ParArray(0) = "0"
            If ParArray.Length > 1 Then
                ParArray(1) = ParArray(1) & "000000000000"
                ParArray(1) = Strings.Mid(ParArray(1), 1, Nmantissa)
                s = ParArray(0) & ParArray(1)
            Else
                s = ParArray(0)
                For i As Integer = 0 To Nmantissa - 1
                    s = s & "0"
                Next

            End If
            value = Convert.ToInt64(s)
            value = value * 10 ^ Ndecimal
        Catch ex As Exception
            ' Any parse or conversion failure, including non-digit text, gives 0.
            value = 0
        End Try

        ' Clamps to the Int32 range; &H80000000 is the Integer literal -2147483648.
        If value > &H7FFFFFFF Then value = &H7FFFFFFF
        If value < &H80000000 Then value = &H80000000
        Return CLng(value)
    End Function
#End Region

End Class
