Imports System.Security.Cryptography
Imports CommonDll
Imports CommonDll.General

''' <summary>
''' SWC5090's own state: the panel shown, how the module is reached, the password, and the checks
''' the start, the read and the write make. A bare General.X in this program is this module;
''' CommonDll.General.X is the library's.
''' </summary>
Public Module General

    Public Enum CommunicationEnum
        None
        ASCII
        ModBus_Group1
        ModBus_Group2
    End Enum

    ''' <summary>
    ''' The load types, polarities and input impedance modes the Module > Advanced options menu hands
    ''' to the D5293S family panels.
    ''' </summary>
    Public Enum LoadType
        AUTO
        GENERIC_LOAD
        SOLENOID
    End Enum

    Public Enum polarity
        unipolar
        bipolar
    End Enum

    Public Enum InputImpedanceEnum
        ALWAYSON
        ALWAYSOFF
        MIRRORON
    End Enum

    ''' <summary>
    ''' The panel of the model shown, called late bound (each panel part has its own class).
    ''' </summary>
    Public CurrentPanel As Object = Nothing
    Public CommunicationType As CommunicationEnum = CommunicationEnum.None
    Public ASCII_Item As New ASCII_MenuItems
    Public MODBUS_Item As New ModBus_MenuItems
    Public ASCII_Panel As New ASCII_Panels
    Public MODBUS_Panel As New ModBus_Panels
    Public ASCII_Communication As New ASCII_Communication
    Public MODBUS_Communication As New ModBus
    Public Mform As FormMain

    Public DefaultSettings As Boolean = False
    Public Option_Code As Integer = 0
    Public CurrentSoftCode As Integer = 0
    Public ShowConfigurator As Boolean = True
    Public _099 As Boolean = False

    ''' <summary>
    ''' The password state: pwd holds Cyber.Encrypt of the text typed, AdminPwd the hash kept in
    ''' app.ini; retry counts the failed logins (3 locks the login for a minute); FormTimeout is the
    ''' inactivity logout in minutes.
    ''' </summary>
    Public pwdEnabled As Boolean = False
    Public pwd As Byte()
    Public retry As Integer = 1
    Public retryActive As Boolean = False
    Public timeOut As Boolean = False
    Public FormTimeout As Integer = 5
    Public AdminPwd As String = ""
    Public HashedIniFilePwd As String = ""
    Public HashedInsertedPwd As String = ""

    ''' <summary>
    ''' The hash app.ini keeps: SHA-256 of the text, in hexadecimal.
    ''' </summary>
    Public Function GetHash(ByVal text As String) As String
        Using sha As SHA256 = SHA256.Create()
            Return BitConverter.ToString(sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(text))).Replace("-", "")
        End Using
    End Function

    ''' <summary>
    ''' Shows the session role: the administrator label while a password guards the program, and the
    ''' panel's editing rights on the panels that limit them by role (those with UserRole).
    ''' </summary>
    Public Sub UpdateRole()
        Mform.LBL_ADMIN_MODE.Visible = pwdEnabled And SessionRole = SessionRoleEnum.Administrator
        If CurrentPanel IsNot Nothing AndAlso CurrentPanel.GetType().GetMethod("UserRole") IsNot Nothing Then CurrentPanel.UserRole(SessionRole)
    End Sub

    ''' <summary>
    ''' Adds the panel chosen to the main window, with its 3D border. The border is set before the
    ''' panel joins the window: Mono creates a shown UserControl anew when its border changes and
    ''' raises its Load again, which hides again the debug tabs debug mode has just shown.
    ''' </summary>
    Public Sub AddPanel()
        CurrentPanel.BorderStyle = BorderStyle.Fixed3D
        FormMain.Controls.Add(CurrentPanel)
    End Sub

    Public Function AskModuleReload(ByVal Message As String) As Boolean
        Return ASCII.MsgYesNo(Message & vbCrLf & " Proceed?")
    End Function

    ''' <summary>
    ''' The instrument codes each protocol's panel chooser serves (ASCII_Panels.Pnl_Revision,
    ''' ModBus_Panels.Pnl_Revision_Group1 / Group2).
    ''' </summary>
    Public Function ASCII_SupportedModelType() As Boolean
        Return ModuleInfo.instcode.value >= ModelTypes.D5293S And ModuleInfo.instcode.value <= ModelTypes.D5212Q
    End Function

    Public Function MODBUS_SupportedModelType_Group1() As Boolean
        Select Case ModbusInfo2.instCode.value
            Case ModelTypes.D5072S, ModelTypes.D5072D, ModelTypes.D5273S, ModelTypes.D5231E, ModelTypes.D5263S, ModelTypes.D5264S, ModelTypes.D5232Q, ModelTypes.D5233Q, ModelTypes.D5274S, ModelTypes.D5060S
                Return True
        End Select
        Return False
    End Function

    Public Function MODBUS_SupportedModelType_Group2() As Boolean
        Return ModbusInfo3.instCode.value = ModelTypes.HartMux5700
    End Function

    ''' <summary>
    ''' A module's software revision is refused when it is newer than the most recent one this
    ''' release knows for the model (CommonDll.General.MostRecentVersions, by model index); a model
    ''' with no entry there is accepted. RevisionCheck guards a write, Read_RevisionCheck a read.
    ''' </summary>
    Public Function RevisionCheck(ByVal SoftCode As Integer) As Boolean
        Return RevisionKnown(SoftCode, "written to")
    End Function

    Public Function Read_RevisionCheck(ByVal SoftCode As Integer) As Boolean
        Return RevisionKnown(SoftCode, "read from")
    End Function

    Private Function RevisionKnown(ByVal SoftCode As Integer, ByVal Action As String) As Boolean
        If D5000ModelIndex >= MostRecentVersions.Length OrElse SoftCode <= MostRecentVersions(D5000ModelIndex) Then Return True
        ASCII.MsgError("Software revision " & SoftCode & " of this " & BarrierModel & " is newer than this SWC5090 release." & vbCrLf &
                       "The configuration can't be " & Action & " the module: please check ? > Updates.")
        Return False
    End Function

    ''' <summary>
    ''' The write-side twin of FormMain.FromSource: "Module" writes the panel to the module; for
    ''' "File" the caller writes the file (ConfigFileSave / ConfigFileSaveAs).
    ''' </summary>
    Public Function FileSource(ByVal WriteTo As String) As Boolean
        If WriteTo = "Module" AndAlso Not CurrentPanel.WriteToModule() Then Return False
        Return True
    End Function

End Module
