Imports System.IO
Imports CommonDll

Namespace D5293S_D5294S_Rev0

    Public Module General

        ''' <summary>
        ''' The tag of the D5293S family module on the panel, for SWC5090's title.
        ''' </summary>
        Public ModuleTag As String = ""

    End Module

End Namespace

Namespace D5293S_94S_95S_Rev2

    ''' <summary>
    ''' The D5293S, D5294S and D5295S panel, every revision. It shows the values Module > Advanced
    ''' options sets (load type, load interruption, input impedance, hysteresis) and the module's
    ''' tag, keeps them in the configuration file and reads and writes them over the ASCII protocol,
    ''' with the module's Modbus settings. No file of the first commit gives their codes: the panel
    ''' puts the four values at the configuration codes 102 to 105 and the tag at 548, where the other
    ''' ASCII models of the first commit keep their configuration and tag.
    ''' </summary>
    Public Class Pnl_D5293S_94S_95S_rev2

        Private HysteresisShown As Boolean = True
        Friend LoadTypeVar As New VarUInt16(102, 102, General.LoadType.AUTO)
        Friend PolarityVar As New VarUInt16(103, 103, General.polarity.unipolar)
        Friend ImpedanceVar As New VarUInt16(104, 104, General.InputImpedanceEnum.ALWAYSON)
        Friend HysteresisVar As New VarUInt16(105, 105, 0)
        Friend TagVar As New VarTag(548, 548, "")

        Private ReadOnly LoadTypeText() As String = {"Auto", "Generic load", "Solenoid"}
        Private ReadOnly PolarityText() As String = {"Unipolar", "Bipolar"}
        Private ReadOnly ImpedanceText() As String = {"Always ON", "Always OFF", "Mirror"}
        ''' <summary>
        ''' Mode 2, which SWC5090 sets for revision 1 once the factory defaults are read, is neither
        ''' menu item.
        ''' </summary>
        Private ReadOnly HysteresisText() As String = {"OFF", "ON", "Default"}

        Public Sub New(ByVal frm As Form)
            InitializeComponent()
            MainForm = frm
            HideTab(Tab_Debug)
            ShowAdvanced()
        End Sub

        Private ReadOnly Property Vars As VarUInt16()
            Get
                Return {LoadTypeVar, PolarityVar, ImpedanceVar, HysteresisVar}
            End Get
        End Property

        ''' <summary>
        ''' Sets the panel up for the model (D5293S, D5294S or D5295S); the setters below take the
        ''' same model from SWC5090.
        ''' </summary>
        Public Sub Pnl_Cfg(ByVal Model As Integer)
            LB_Model.Text = CType(Model, CommonDll.General.ModelTypes).ToString()
        End Sub

        ''' <summary>
        ''' The model's hysteresis is not an option (SWC5090 hides its menu): nor is it shown here.
        ''' </summary>
        Public Sub _Hysteresis(ByVal Model As Integer)
            HysteresisShown = False
            ShowAdvanced()
        End Sub

        Public Sub _Hysteresis(ByVal Mode As Integer, ByVal Model As Integer)
            HysteresisVar.value = Mode
            HysteresisShown = True
            ShowAdvanced()
        End Sub

        Public Sub _LoadType(ByVal Load As Integer, ByVal Model As Integer)
            LoadTypeVar.value = Load
            ShowAdvanced()
        End Sub

        Public Sub _PloarityLoad(ByVal Polarity As Integer, ByVal Model As Integer)
            PolarityVar.value = Polarity
            ShowAdvanced()
        End Sub

        Public Sub _InputImpedance(ByVal Impedance As Integer, ByVal Model As Integer)
            ImpedanceVar.value = Impedance
            ShowAdvanced()
        End Sub

        Private Function OptionText(ByVal Names() As String, ByVal Value As UInt32) As String
            Return If(Value < Names.Length, Names(Value), CStr(Value))
        End Function

        Private Sub ShowAdvanced()
            LB_LoadType.Text = "Load type: " & OptionText(LoadTypeText, LoadTypeVar.value)
            LB_Polarity.Text = "Load interruption: " & OptionText(PolarityText, PolarityVar.value)
            LB_Impedance.Text = "Input impedance: " & OptionText(ImpedanceText, ImpedanceVar.value)
            LB_Hysteresis.Text = "Hysteresis: " & OptionText(HysteresisText, HysteresisVar.value)
            LB_Hysteresis.Visible = HysteresisShown
            LB_Codes.Text = String.Join(vbCrLf, Vars.Select(Function(v) v.serialcode & ": " & v.value)) & vbCrLf & TagVar.serialcode & ": " & TagVar.value
        End Sub

        Public Overrides Sub VarsToScreen()
            ShowAdvanced()
            TB_Tag.Text = TagVar.value
            D5293S_D5294S_Rev0.General.ModuleTag = TagVar.value
            LB_Modbus.Text = "Modbus: " & ModbusText()
        End Sub

        Public Overrides Sub VarsFromScreen()
            TagVar.value = TB_Tag.Text
            D5293S_D5294S_Rev0.General.ModuleTag = TagVar.value
        End Sub

        Private Sub TB_Tag_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TB_Tag.TextChanged
            If CommonDll.General.Star Then
                CommonDll.General.AnyChange = True
                MainForm.UpdateTitle()
            End If
        End Sub

        Public Sub UnHideTabPageD5200(ByVal ShowTab As Integer)
            UnHideTab(ShowTab)
        End Sub

        Protected Overrides Function ReadOwn() As Boolean
            Return Vars.All(Function(v) v.ReadFromSerial()) AndAlso TagVar.ReadFromSerial()
        End Function

        Protected Overrides Function WriteOwn() As Boolean
            Return Vars.All(Function(v) v.WriteToSerial()) AndAlso TagVar.WriteToSerial()
        End Function

        ''' <summary>
        ''' The file holds the four values, then the tag.
        ''' </summary>
        Public Overrides Function WriteToFile(ByVal bw As BinaryWriter) As Boolean
            Try
                For Each v In Vars
                    v.WriteToFile(bw)
                Next
                TagVar.WriteToFile(bw)
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function

        Public Overrides Function ReadFromFile(ByVal br As BinaryReader) As Boolean
            Try
                For Each v In Vars
                    v.ReadFromFile(br)
                Next
                TagVar.ReadFromFile(br)
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function

        Protected Overrides Function ReportRows() As List(Of String())
            Dim rows As New List(Of String()) From {
                New String() {"Model", LB_Model.Text}, New String() {"Load type", OptionText(LoadTypeText, LoadTypeVar.value)},
                New String() {"Load interruption", OptionText(PolarityText, PolarityVar.value)},
                New String() {"Input impedance", OptionText(ImpedanceText, ImpedanceVar.value)}}
            If HysteresisShown Then rows.Add({"Hysteresis", OptionText(HysteresisText, HysteresisVar.value)})
            rows.Add({"Tag", TagVar.value})
            rows.AddRange(MyBase.ReportRows())
            Return rows
        End Function

    End Class

End Namespace
