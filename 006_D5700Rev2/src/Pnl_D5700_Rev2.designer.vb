<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_D5700_Rev2
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl_Main = New System.Windows.Forms.TabControl()
        Me.TB_User = New System.Windows.Forms.TabPage()
        Me.GB_Parameters = New System.Windows.Forms.GroupBox()
        Me.GB_Message = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TXT_MSG = New System.Windows.Forms.TextBox()
        Me.GB_SCAN = New System.Windows.Forms.GroupBox()
        Me.LBL_Scan_type = New System.Windows.Forms.Label()
        Me.CB_Scan_Command = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.CB_ScanMode = New System.Windows.Forms.ComboBox()
        Me.GB_Communication = New System.Windows.Forms.GroupBox()
        Me.LBL_RtrOnBusy = New System.Windows.Forms.Label()
        Me.TXT_RtrOnBusy = New System.Windows.Forms.TextBox()
        Me.LBL_SCR_TYPE = New System.Windows.Forms.Label()
        Me.LBL_RtrOnError = New System.Windows.Forms.Label()
        Me.CB_Search_mode = New System.Windows.Forms.ComboBox()
        Me.TXT_RtrOnError = New System.Windows.Forms.TextBox()
        Me.GB_Device = New System.Windows.Forms.GroupBox()
        Me.TXT_ASY_NUMBER = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TXT_HW_REV = New System.Windows.Forms.TextBox()
        Me.TXT_LONGTAG = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TXT_DEV_ID = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TXT_CFG_YEAR = New System.Windows.Forms.TextBox()
        Me.TXT_DSC = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LBL_preamblesS2M = New System.Windows.Forms.Label()
        Me.TXT_CFG_MONTH = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TXT_preS2M = New System.Windows.Forms.TextBox()
        Me.TXT_CFG_DAY = New System.Windows.Forms.TextBox()
        Me.TXT_TAG = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GB_Master = New System.Windows.Forms.GroupBox()
        Me.LBL_MasterType = New System.Windows.Forms.Label()
        Me.LBL_RS485_Addr = New System.Windows.Forms.Label()
        Me.CB_Polling_Address = New System.Windows.Forms.ComboBox()
        Me.LBL_RS485_BRate = New System.Windows.Forms.Label()
        Me.CB_BaudRate = New System.Windows.Forms.ComboBox()
        Me.CB_MasterType = New System.Windows.Forms.ComboBox()
        Me.TB_Debug = New System.Windows.Forms.TabPage()
        Me.GB_Debug = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.CB_COLL_UNIT = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CB_LOP_CUR_MOD = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LBL_Scan_enabled = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CB_SM_CFG_CHG_FLG = New System.Windows.Forms.ComboBox()
        Me.BTN_INI_FILE = New System.Windows.Forms.Button()
        Me.CB_PM_CFG_CHG_FLG = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CB_WRT_PRT_COD = New System.Windows.Forms.ComboBox()
        Me.CB_Scan_enabled = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXT_CFG_CHG_CNT = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TXT_EXP_DEV_TYP = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TXT_MAN_ID_COD = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TXT_TRANSD_S_N = New System.Windows.Forms.TextBox()
        Me.TXT_PRV_LAB_DST_COD = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TXT_IN_PRI_VAR = New System.Windows.Forms.TextBox()
        Me.TXT_IN_SEC_VAR = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TXT_IN_TER_VAR = New System.Windows.Forms.TextBox()
        Me.TXT_OUT_2ND_EXP_DFL = New System.Windows.Forms.TextBox()
        Me.TXT_IN_QUA_VAR = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TXT_OUT_1ST_EXP_DFL = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TM_Collaudo = New System.Windows.Forms.Timer(Me.components)
        Me.ClockTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl_Main.SuspendLayout()
        Me.TB_User.SuspendLayout()
        Me.GB_Parameters.SuspendLayout()
        Me.GB_Message.SuspendLayout()
        Me.GB_SCAN.SuspendLayout()
        Me.GB_Communication.SuspendLayout()
        Me.GB_Device.SuspendLayout()
        Me.GB_Master.SuspendLayout()
        Me.TB_Debug.SuspendLayout()
        Me.GB_Debug.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl_Main
        '
        Me.TabControl_Main.Controls.Add(Me.TB_User)
        Me.TabControl_Main.Controls.Add(Me.TB_Debug)
        Me.TabControl_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl_Main.Location = New System.Drawing.Point(0, 0)
        Me.TabControl_Main.MaximumSize = New System.Drawing.Size(785, 510)
        Me.TabControl_Main.MinimumSize = New System.Drawing.Size(785, 510)
        Me.TabControl_Main.Name = "TabControl_Main"
        Me.TabControl_Main.SelectedIndex = 0
        Me.TabControl_Main.Size = New System.Drawing.Size(785, 510)
        Me.TabControl_Main.TabIndex = 115
        '
        'TB_User
        '
        Me.TB_User.Controls.Add(Me.GB_Parameters)
        Me.TB_User.Location = New System.Drawing.Point(4, 22)
        Me.TB_User.Name = "TB_User"
        Me.TB_User.Padding = New System.Windows.Forms.Padding(3)
        Me.TB_User.Size = New System.Drawing.Size(777, 484)
        Me.TB_User.TabIndex = 0
        Me.TB_User.Text = "Parameters"
        Me.TB_User.UseVisualStyleBackColor = True
        '
        'GB_Parameters
        '
        Me.GB_Parameters.Controls.Add(Me.GB_Message)
        Me.GB_Parameters.Controls.Add(Me.GB_SCAN)
        Me.GB_Parameters.Controls.Add(Me.GB_Communication)
        Me.GB_Parameters.Controls.Add(Me.GB_Device)
        Me.GB_Parameters.Controls.Add(Me.GB_Master)
        Me.GB_Parameters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_Parameters.Location = New System.Drawing.Point(3, 3)
        Me.GB_Parameters.Name = "GB_Parameters"
        Me.GB_Parameters.Size = New System.Drawing.Size(771, 478)
        Me.GB_Parameters.TabIndex = 111
        Me.GB_Parameters.TabStop = False
        Me.GB_Parameters.Text = "Device parameters"
        '
        'GB_Message
        '
        Me.GB_Message.Controls.Add(Me.Label13)
        Me.GB_Message.Controls.Add(Me.TXT_MSG)
        Me.GB_Message.Location = New System.Drawing.Point(21, 386)
        Me.GB_Message.Name = "GB_Message"
        Me.GB_Message.Size = New System.Drawing.Size(310, 73)
        Me.GB_Message.TabIndex = 97
        Me.GB_Message.TabStop = False
        Me.GB_Message.Text = "Message"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(5, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 13)
        Me.Label13.TabIndex = 52
        Me.Label13.Text = "Message :   "
        '
        'TXT_MSG
        '
        Me.TXT_MSG.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_MSG.ForeColor = System.Drawing.Color.Black
        Me.TXT_MSG.Location = New System.Drawing.Point(140, 15)
        Me.TXT_MSG.MaxLength = 32
        Me.TXT_MSG.Name = "TXT_MSG"
        Me.TXT_MSG.Size = New System.Drawing.Size(150, 20)
        Me.TXT_MSG.TabIndex = 4
        Me.TXT_MSG.Text = "- - -"
        Me.TXT_MSG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GB_SCAN
        '
        Me.GB_SCAN.Controls.Add(Me.LBL_Scan_type)
        Me.GB_SCAN.Controls.Add(Me.CB_Scan_Command)
        Me.GB_SCAN.Controls.Add(Me.Label32)
        Me.GB_SCAN.Controls.Add(Me.CB_ScanMode)
        Me.GB_SCAN.Location = New System.Drawing.Point(21, 142)
        Me.GB_SCAN.Name = "GB_SCAN"
        Me.GB_SCAN.Size = New System.Drawing.Size(310, 119)
        Me.GB_SCAN.TabIndex = 96
        Me.GB_SCAN.TabStop = False
        Me.GB_SCAN.Text = "Scan"
        '
        'LBL_Scan_type
        '
        Me.LBL_Scan_type.AutoSize = True
        Me.LBL_Scan_type.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBL_Scan_type.Location = New System.Drawing.Point(5, 53)
        Me.LBL_Scan_type.Name = "LBL_Scan_type"
        Me.LBL_Scan_type.Size = New System.Drawing.Size(88, 13)
        Me.LBL_Scan_type.TabIndex = 100
        Me.LBL_Scan_type.Text = "Scan Command :"
        '
        'CB_Scan_Command
        '
        Me.CB_Scan_Command.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Scan_Command.FormattingEnabled = True
        Me.CB_Scan_Command.ItemHeight = 13
        Me.CB_Scan_Command.Items.AddRange(New Object() {"Command 1", "Command 2", "Command 3"})
        Me.CB_Scan_Command.Location = New System.Drawing.Point(140, 49)
        Me.CB_Scan_Command.Name = "CB_Scan_Command"
        Me.CB_Scan_Command.Size = New System.Drawing.Size(150, 21)
        Me.CB_Scan_Command.TabIndex = 99
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(5, 19)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(77, 13)
        Me.Label32.TabIndex = 98
        Me.Label32.Text = "Scan Mode    :"
        '
        'CB_ScanMode
        '
        Me.CB_ScanMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ScanMode.FormattingEnabled = True
        Me.CB_ScanMode.Items.AddRange(New Object() {"0", "1"})
        Me.CB_ScanMode.Location = New System.Drawing.Point(140, 12)
        Me.CB_ScanMode.Name = "CB_ScanMode"
        Me.CB_ScanMode.Size = New System.Drawing.Size(150, 21)
        Me.CB_ScanMode.TabIndex = 97
        '
        'GB_Communication
        '
        Me.GB_Communication.Controls.Add(Me.LBL_RtrOnBusy)
        Me.GB_Communication.Controls.Add(Me.TXT_RtrOnBusy)
        Me.GB_Communication.Controls.Add(Me.LBL_SCR_TYPE)
        Me.GB_Communication.Controls.Add(Me.LBL_RtrOnError)
        Me.GB_Communication.Controls.Add(Me.CB_Search_mode)
        Me.GB_Communication.Controls.Add(Me.TXT_RtrOnError)
        Me.GB_Communication.Location = New System.Drawing.Point(21, 264)
        Me.GB_Communication.Name = "GB_Communication"
        Me.GB_Communication.Size = New System.Drawing.Size(310, 119)
        Me.GB_Communication.TabIndex = 95
        Me.GB_Communication.TabStop = False
        Me.GB_Communication.Text = "Communication"
        '
        'LBL_RtrOnBusy
        '
        Me.LBL_RtrOnBusy.AutoSize = True
        Me.LBL_RtrOnBusy.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBL_RtrOnBusy.Location = New System.Drawing.Point(5, 19)
        Me.LBL_RtrOnBusy.Name = "LBL_RtrOnBusy"
        Me.LBL_RtrOnBusy.Size = New System.Drawing.Size(81, 13)
        Me.LBL_RtrOnBusy.TabIndex = 20
        Me.LBL_RtrOnBusy.Text = "Retry on busy  :"
        '
        'TXT_RtrOnBusy
        '
        Me.TXT_RtrOnBusy.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_RtrOnBusy.ForeColor = System.Drawing.Color.Black
        Me.TXT_RtrOnBusy.Location = New System.Drawing.Point(140, 15)
        Me.TXT_RtrOnBusy.MaxLength = 2
        Me.TXT_RtrOnBusy.Name = "TXT_RtrOnBusy"
        Me.TXT_RtrOnBusy.Size = New System.Drawing.Size(150, 20)
        Me.TXT_RtrOnBusy.TabIndex = 10
        Me.TXT_RtrOnBusy.Text = "- - -"
        Me.TXT_RtrOnBusy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_SCR_TYPE
        '
        Me.LBL_SCR_TYPE.AutoSize = True
        Me.LBL_SCR_TYPE.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBL_SCR_TYPE.Location = New System.Drawing.Point(5, 87)
        Me.LBL_SCR_TYPE.Name = "LBL_SCR_TYPE"
        Me.LBL_SCR_TYPE.Size = New System.Drawing.Size(80, 13)
        Me.LBL_SCR_TYPE.TabIndex = 19
        Me.LBL_SCR_TYPE.Text = "Search Mode  :"
        '
        'LBL_RtrOnError
        '
        Me.LBL_RtrOnError.AutoSize = True
        Me.LBL_RtrOnError.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBL_RtrOnError.Location = New System.Drawing.Point(5, 53)
        Me.LBL_RtrOnError.Name = "LBL_RtrOnError"
        Me.LBL_RtrOnError.Size = New System.Drawing.Size(80, 13)
        Me.LBL_RtrOnError.TabIndex = 22
        Me.LBL_RtrOnError.Text = "Retry on error  :"
        '
        'CB_Search_mode
        '
        Me.CB_Search_mode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Search_mode.FormattingEnabled = True
        Me.CB_Search_mode.ItemHeight = 13
        Me.CB_Search_mode.Items.AddRange(New Object() {"Only Channel 0", "All Channels"})
        Me.CB_Search_mode.Location = New System.Drawing.Point(140, 83)
        Me.CB_Search_mode.Name = "CB_Search_mode"
        Me.CB_Search_mode.Size = New System.Drawing.Size(150, 21)
        Me.CB_Search_mode.TabIndex = 18
        '
        'TXT_RtrOnError
        '
        Me.TXT_RtrOnError.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_RtrOnError.ForeColor = System.Drawing.Color.Black
        Me.TXT_RtrOnError.Location = New System.Drawing.Point(140, 49)
        Me.TXT_RtrOnError.MaxLength = 2
        Me.TXT_RtrOnError.Name = "TXT_RtrOnError"
        Me.TXT_RtrOnError.Size = New System.Drawing.Size(150, 20)
        Me.TXT_RtrOnError.TabIndex = 11
        Me.TXT_RtrOnError.Text = "- - -"
        Me.TXT_RtrOnError.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GB_Device
        '
        Me.GB_Device.Controls.Add(Me.TXT_ASY_NUMBER)
        Me.GB_Device.Controls.Add(Me.Label9)
        Me.GB_Device.Controls.Add(Me.TXT_HW_REV)
        Me.GB_Device.Controls.Add(Me.TXT_LONGTAG)
        Me.GB_Device.Controls.Add(Me.Label12)
        Me.GB_Device.Controls.Add(Me.Label10)
        Me.GB_Device.Controls.Add(Me.Label30)
        Me.GB_Device.Controls.Add(Me.TXT_DEV_ID)
        Me.GB_Device.Controls.Add(Me.Label6)
        Me.GB_Device.Controls.Add(Me.TXT_CFG_YEAR)
        Me.GB_Device.Controls.Add(Me.TXT_DSC)
        Me.GB_Device.Controls.Add(Me.Label8)
        Me.GB_Device.Controls.Add(Me.LBL_preamblesS2M)
        Me.GB_Device.Controls.Add(Me.TXT_CFG_MONTH)
        Me.GB_Device.Controls.Add(Me.Label5)
        Me.GB_Device.Controls.Add(Me.Label7)
        Me.GB_Device.Controls.Add(Me.TXT_preS2M)
        Me.GB_Device.Controls.Add(Me.TXT_CFG_DAY)
        Me.GB_Device.Controls.Add(Me.TXT_TAG)
        Me.GB_Device.Controls.Add(Me.Label25)
        Me.GB_Device.Location = New System.Drawing.Point(382, 20)
        Me.GB_Device.Name = "GB_Device"
        Me.GB_Device.Size = New System.Drawing.Size(367, 439)
        Me.GB_Device.TabIndex = 95
        Me.GB_Device.TabStop = False
        Me.GB_Device.Text = "Device"
        '
        'TXT_ASY_NUMBER
        '
        Me.TXT_ASY_NUMBER.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_ASY_NUMBER.Enabled = False
        Me.TXT_ASY_NUMBER.Location = New System.Drawing.Point(180, 267)
        Me.TXT_ASY_NUMBER.MaxLength = 7
        Me.TXT_ASY_NUMBER.Name = "TXT_ASY_NUMBER"
        Me.TXT_ASY_NUMBER.ReadOnly = True
        Me.TXT_ASY_NUMBER.Size = New System.Drawing.Size(150, 20)
        Me.TXT_ASY_NUMBER.TabIndex = 107
        Me.TXT_ASY_NUMBER.Text = "- - -"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(15, 304)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Long Tag :   "
        '
        'TXT_HW_REV
        '
        Me.TXT_HW_REV.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_HW_REV.Enabled = False
        Me.TXT_HW_REV.ForeColor = System.Drawing.Color.Black
        Me.TXT_HW_REV.Location = New System.Drawing.Point(180, 205)
        Me.TXT_HW_REV.MaxLength = 11
        Me.TXT_HW_REV.Name = "TXT_HW_REV"
        Me.TXT_HW_REV.ReadOnly = True
        Me.TXT_HW_REV.Size = New System.Drawing.Size(150, 20)
        Me.TXT_HW_REV.TabIndex = 98
        Me.TXT_HW_REV.Text = "- - -"
        '
        'TXT_LONGTAG
        '
        Me.TXT_LONGTAG.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_LONGTAG.ForeColor = System.Drawing.Color.Black
        Me.TXT_LONGTAG.Location = New System.Drawing.Point(180, 298)
        Me.TXT_LONGTAG.MaxLength = 32
        Me.TXT_LONGTAG.Name = "TXT_LONGTAG"
        Me.TXT_LONGTAG.Size = New System.Drawing.Size(150, 20)
        Me.TXT_LONGTAG.TabIndex = 6
        Me.TXT_LONGTAG.Text = "- - -"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(15, 274)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 13)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = "Assembly number :   "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(15, 177)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 13)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "Device Id :   "
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(15, 208)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(110, 13)
        Me.Label30.TabIndex = 99
        Me.Label30.Text = "Hardware revision  :   "
        '
        'TXT_DEV_ID
        '
        Me.TXT_DEV_ID.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_DEV_ID.Enabled = False
        Me.TXT_DEV_ID.ForeColor = System.Drawing.Color.Black
        Me.TXT_DEV_ID.Location = New System.Drawing.Point(180, 174)
        Me.TXT_DEV_ID.MaxLength = 11
        Me.TXT_DEV_ID.Name = "TXT_DEV_ID"
        Me.TXT_DEV_ID.ReadOnly = True
        Me.TXT_DEV_ID.Size = New System.Drawing.Size(150, 20)
        Me.TXT_DEV_ID.TabIndex = 47
        Me.TXT_DEV_ID.Text = "- - -"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(15, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(129, 13)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "Last configuration day  :   "
        '
        'TXT_CFG_YEAR
        '
        Me.TXT_CFG_YEAR.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_CFG_YEAR.Enabled = False
        Me.TXT_CFG_YEAR.ForeColor = System.Drawing.Color.Black
        Me.TXT_CFG_YEAR.Location = New System.Drawing.Point(180, 143)
        Me.TXT_CFG_YEAR.MaxLength = 11
        Me.TXT_CFG_YEAR.Name = "TXT_CFG_YEAR"
        Me.TXT_CFG_YEAR.ReadOnly = True
        Me.TXT_CFG_YEAR.Size = New System.Drawing.Size(150, 20)
        Me.TXT_CFG_YEAR.TabIndex = 43
        Me.TXT_CFG_YEAR.Text = "- - -"
        '
        'TXT_DSC
        '
        Me.TXT_DSC.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_DSC.ForeColor = System.Drawing.Color.Black
        Me.TXT_DSC.Location = New System.Drawing.Point(180, 50)
        Me.TXT_DSC.MaxLength = 16
        Me.TXT_DSC.Name = "TXT_DSC"
        Me.TXT_DSC.Size = New System.Drawing.Size(150, 20)
        Me.TXT_DSC.TabIndex = 5
        Me.TXT_DSC.Text = "- - -"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(15, 146)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(129, 13)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "Last configuration year :   "
        '
        'LBL_preamblesS2M
        '
        Me.LBL_preamblesS2M.AutoSize = True
        Me.LBL_preamblesS2M.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBL_preamblesS2M.Location = New System.Drawing.Point(15, 240)
        Me.LBL_preamblesS2M.Name = "LBL_preamblesS2M"
        Me.LBL_preamblesS2M.Size = New System.Drawing.Size(148, 13)
        Me.LBL_preamblesS2M.TabIndex = 26
        Me.LBL_preamblesS2M.Text = "Default Preambles to Device :"
        '
        'TXT_CFG_MONTH
        '
        Me.TXT_CFG_MONTH.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_CFG_MONTH.Enabled = False
        Me.TXT_CFG_MONTH.ForeColor = System.Drawing.Color.Black
        Me.TXT_CFG_MONTH.Location = New System.Drawing.Point(180, 112)
        Me.TXT_CFG_MONTH.MaxLength = 11
        Me.TXT_CFG_MONTH.Name = "TXT_CFG_MONTH"
        Me.TXT_CFG_MONTH.ReadOnly = True
        Me.TXT_CFG_MONTH.Size = New System.Drawing.Size(150, 20)
        Me.TXT_CFG_MONTH.TabIndex = 41
        Me.TXT_CFG_MONTH.Text = "- - -"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(15, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "Descriptor :   "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(15, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(138, 13)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "Last configuration month :   "
        '
        'TXT_preS2M
        '
        Me.TXT_preS2M.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_preS2M.ForeColor = System.Drawing.Color.Black
        Me.TXT_preS2M.Location = New System.Drawing.Point(180, 236)
        Me.TXT_preS2M.MaxLength = 2
        Me.TXT_preS2M.Name = "TXT_preS2M"
        Me.TXT_preS2M.Size = New System.Drawing.Size(150, 20)
        Me.TXT_preS2M.TabIndex = 12
        Me.TXT_preS2M.Text = "- - -"
        '
        'TXT_CFG_DAY
        '
        Me.TXT_CFG_DAY.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_CFG_DAY.Enabled = False
        Me.TXT_CFG_DAY.ForeColor = System.Drawing.Color.Black
        Me.TXT_CFG_DAY.Location = New System.Drawing.Point(180, 81)
        Me.TXT_CFG_DAY.MaxLength = 11
        Me.TXT_CFG_DAY.Name = "TXT_CFG_DAY"
        Me.TXT_CFG_DAY.ReadOnly = True
        Me.TXT_CFG_DAY.Size = New System.Drawing.Size(150, 20)
        Me.TXT_CFG_DAY.TabIndex = 39
        Me.TXT_CFG_DAY.Text = "- - -"
        '
        'TXT_TAG
        '
        Me.TXT_TAG.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_TAG.ForeColor = System.Drawing.Color.Black
        Me.TXT_TAG.Location = New System.Drawing.Point(180, 19)
        Me.TXT_TAG.MaxLength = 8
        Me.TXT_TAG.Name = "TXT_TAG"
        Me.TXT_TAG.Size = New System.Drawing.Size(150, 20)
        Me.TXT_TAG.TabIndex = 2
        Me.TXT_TAG.Text = "- - -"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(15, 25)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 13)
        Me.Label25.TabIndex = 90
        Me.Label25.Text = "Tag :   "
        '
        'GB_Master
        '
        Me.GB_Master.Controls.Add(Me.LBL_MasterType)
        Me.GB_Master.Controls.Add(Me.LBL_RS485_Addr)
        Me.GB_Master.Controls.Add(Me.CB_Polling_Address)
        Me.GB_Master.Controls.Add(Me.LBL_RS485_BRate)
        Me.GB_Master.Controls.Add(Me.CB_BaudRate)
        Me.GB_Master.Controls.Add(Me.CB_MasterType)
        Me.GB_Master.Location = New System.Drawing.Point(21, 20)
        Me.GB_Master.Name = "GB_Master"
        Me.GB_Master.Size = New System.Drawing.Size(310, 119)
        Me.GB_Master.TabIndex = 95
        Me.GB_Master.TabStop = False
        Me.GB_Master.Text = "Master"
        '
        'LBL_MasterType
        '
        Me.LBL_MasterType.AutoSize = True
        Me.LBL_MasterType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBL_MasterType.Location = New System.Drawing.Point(5, 53)
        Me.LBL_MasterType.Name = "LBL_MasterType"
        Me.LBL_MasterType.Size = New System.Drawing.Size(75, 13)
        Me.LBL_MasterType.TabIndex = 25
        Me.LBL_MasterType.Text = "Master Type  :"
        '
        'LBL_RS485_Addr
        '
        Me.LBL_RS485_Addr.AutoSize = True
        Me.LBL_RS485_Addr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBL_RS485_Addr.Location = New System.Drawing.Point(5, 19)
        Me.LBL_RS485_Addr.Name = "LBL_RS485_Addr"
        Me.LBL_RS485_Addr.Size = New System.Drawing.Size(94, 13)
        Me.LBL_RS485_Addr.TabIndex = 5
        Me.LBL_RS485_Addr.Text = "Polling Address    :"
        '
        'CB_Polling_Address
        '
        Me.CB_Polling_Address.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Polling_Address.FormattingEnabled = True
        Me.CB_Polling_Address.Location = New System.Drawing.Point(140, 15)
        Me.CB_Polling_Address.Name = "CB_Polling_Address"
        Me.CB_Polling_Address.Size = New System.Drawing.Size(150, 21)
        Me.CB_Polling_Address.TabIndex = 0
        '
        'LBL_RS485_BRate
        '
        Me.LBL_RS485_BRate.AutoSize = True
        Me.LBL_RS485_BRate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBL_RS485_BRate.Location = New System.Drawing.Point(5, 87)
        Me.LBL_RS485_BRate.Name = "LBL_RS485_BRate"
        Me.LBL_RS485_BRate.Size = New System.Drawing.Size(64, 13)
        Me.LBL_RS485_BRate.TabIndex = 6
        Me.LBL_RS485_BRate.Text = "Baud Rate :"
        '
        'CB_BaudRate
        '
        Me.CB_BaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_BaudRate.FormattingEnabled = True
        Me.CB_BaudRate.Location = New System.Drawing.Point(140, 83)
        Me.CB_BaudRate.Name = "CB_BaudRate"
        Me.CB_BaudRate.Size = New System.Drawing.Size(150, 21)
        Me.CB_BaudRate.TabIndex = 1
        '
        'CB_MasterType
        '
        Me.CB_MasterType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_MasterType.FormattingEnabled = True
        Me.CB_MasterType.ItemHeight = 13
        Me.CB_MasterType.Items.AddRange(New Object() {"0", "1"})
        Me.CB_MasterType.Location = New System.Drawing.Point(140, 49)
        Me.CB_MasterType.Name = "CB_MasterType"
        Me.CB_MasterType.Size = New System.Drawing.Size(150, 21)
        Me.CB_MasterType.TabIndex = 24
        '
        'TB_Debug
        '
        Me.TB_Debug.Controls.Add(Me.GB_Debug)
        Me.TB_Debug.Location = New System.Drawing.Point(4, 22)
        Me.TB_Debug.Name = "TB_Debug"
        Me.TB_Debug.Padding = New System.Windows.Forms.Padding(3)
        Me.TB_Debug.Size = New System.Drawing.Size(777, 484)
        Me.TB_Debug.TabIndex = 1
        Me.TB_Debug.Text = "Debug"
        Me.TB_Debug.UseVisualStyleBackColor = True
        '
        'GB_Debug
        '
        Me.GB_Debug.Controls.Add(Me.Label27)
        Me.GB_Debug.Controls.Add(Me.CB_COLL_UNIT)
        Me.GB_Debug.Controls.Add(Me.Label26)
        Me.GB_Debug.Controls.Add(Me.Label2)
        Me.GB_Debug.Controls.Add(Me.CB_LOP_CUR_MOD)
        Me.GB_Debug.Controls.Add(Me.Label4)
        Me.GB_Debug.Controls.Add(Me.LBL_Scan_enabled)
        Me.GB_Debug.Controls.Add(Me.Label3)
        Me.GB_Debug.Controls.Add(Me.CB_SM_CFG_CHG_FLG)
        Me.GB_Debug.Controls.Add(Me.BTN_INI_FILE)
        Me.GB_Debug.Controls.Add(Me.CB_PM_CFG_CHG_FLG)
        Me.GB_Debug.Controls.Add(Me.Label20)
        Me.GB_Debug.Controls.Add(Me.CB_WRT_PRT_COD)
        Me.GB_Debug.Controls.Add(Me.CB_Scan_enabled)
        Me.GB_Debug.Controls.Add(Me.Label1)
        Me.GB_Debug.Controls.Add(Me.TXT_CFG_CHG_CNT)
        Me.GB_Debug.Controls.Add(Me.Label11)
        Me.GB_Debug.Controls.Add(Me.TXT_EXP_DEV_TYP)
        Me.GB_Debug.Controls.Add(Me.Label29)
        Me.GB_Debug.Controls.Add(Me.TXT_MAN_ID_COD)
        Me.GB_Debug.Controls.Add(Me.Label28)
        Me.GB_Debug.Controls.Add(Me.TXT_TRANSD_S_N)
        Me.GB_Debug.Controls.Add(Me.TXT_PRV_LAB_DST_COD)
        Me.GB_Debug.Controls.Add(Me.Label14)
        Me.GB_Debug.Controls.Add(Me.TXT_IN_PRI_VAR)
        Me.GB_Debug.Controls.Add(Me.TXT_IN_SEC_VAR)
        Me.GB_Debug.Controls.Add(Me.Label31)
        Me.GB_Debug.Controls.Add(Me.Label19)
        Me.GB_Debug.Controls.Add(Me.TXT_IN_TER_VAR)
        Me.GB_Debug.Controls.Add(Me.TXT_OUT_2ND_EXP_DFL)
        Me.GB_Debug.Controls.Add(Me.TXT_IN_QUA_VAR)
        Me.GB_Debug.Controls.Add(Me.Label18)
        Me.GB_Debug.Controls.Add(Me.Label15)
        Me.GB_Debug.Controls.Add(Me.Label17)
        Me.GB_Debug.Controls.Add(Me.TXT_OUT_1ST_EXP_DFL)
        Me.GB_Debug.Controls.Add(Me.Label16)
        Me.GB_Debug.Location = New System.Drawing.Point(228, 8)
        Me.GB_Debug.Name = "GB_Debug"
        Me.GB_Debug.Size = New System.Drawing.Size(320, 468)
        Me.GB_Debug.TabIndex = 108
        Me.GB_Debug.TabStop = False
        Me.GB_Debug.Text = "Debug parameters"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(19, 442)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(71, 13)
        Me.Label27.TabIndex = 109
        Me.Label27.Text = "Frcd to coll   :"
        '
        'CB_COLL_UNIT
        '
        Me.CB_COLL_UNIT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_COLL_UNIT.FormattingEnabled = True
        Me.CB_COLL_UNIT.Items.AddRange(New Object() {"0", "1"})
        Me.CB_COLL_UNIT.Location = New System.Drawing.Point(182, 440)
        Me.CB_COLL_UNIT.Name = "CB_COLL_UNIT"
        Me.CB_COLL_UNIT.Size = New System.Drawing.Size(118, 21)
        Me.CB_COLL_UNIT.TabIndex = 108
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(19, 417)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(78, 13)
        Me.Label26.TabIndex = 107
        Me.Label26.Text = "Load .ini file :   "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(19, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Primary master cfg  :"
        '
        'CB_LOP_CUR_MOD
        '
        Me.CB_LOP_CUR_MOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_LOP_CUR_MOD.FormattingEnabled = True
        Me.CB_LOP_CUR_MOD.Items.AddRange(New Object() {"0", "1"})
        Me.CB_LOP_CUR_MOD.Location = New System.Drawing.Point(185, 61)
        Me.CB_LOP_CUR_MOD.Name = "CB_LOP_CUR_MOD"
        Me.CB_LOP_CUR_MOD.Size = New System.Drawing.Size(115, 21)
        Me.CB_LOP_CUR_MOD.TabIndex = 34
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(19, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Loop current mode :"
        '
        'LBL_Scan_enabled
        '
        Me.LBL_Scan_enabled.AutoSize = True
        Me.LBL_Scan_enabled.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBL_Scan_enabled.Location = New System.Drawing.Point(19, 117)
        Me.LBL_Scan_enabled.Name = "LBL_Scan_enabled"
        Me.LBL_Scan_enabled.Size = New System.Drawing.Size(85, 13)
        Me.LBL_Scan_enabled.TabIndex = 15
        Me.LBL_Scan_enabled.Text = "Scan enabled   :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(19, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Secondary master cfg  :"
        '
        'CB_SM_CFG_CHG_FLG
        '
        Me.CB_SM_CFG_CHG_FLG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_SM_CFG_CHG_FLG.FormattingEnabled = True
        Me.CB_SM_CFG_CHG_FLG.Items.AddRange(New Object() {"0", "1"})
        Me.CB_SM_CFG_CHG_FLG.Location = New System.Drawing.Point(185, 35)
        Me.CB_SM_CFG_CHG_FLG.Name = "CB_SM_CFG_CHG_FLG"
        Me.CB_SM_CFG_CHG_FLG.Size = New System.Drawing.Size(115, 21)
        Me.CB_SM_CFG_CHG_FLG.TabIndex = 32
        '
        'BTN_INI_FILE
        '
        Me.BTN_INI_FILE.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BTN_INI_FILE.Location = New System.Drawing.Point(182, 414)
        Me.BTN_INI_FILE.Name = "BTN_INI_FILE"
        Me.BTN_INI_FILE.Size = New System.Drawing.Size(118, 23)
        Me.BTN_INI_FILE.TabIndex = 106
        Me.BTN_INI_FILE.Text = ".ini"
        Me.BTN_INI_FILE.UseVisualStyleBackColor = True
        '
        'CB_PM_CFG_CHG_FLG
        '
        Me.CB_PM_CFG_CHG_FLG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_PM_CFG_CHG_FLG.FormattingEnabled = True
        Me.CB_PM_CFG_CHG_FLG.Items.AddRange(New Object() {"0", "1"})
        Me.CB_PM_CFG_CHG_FLG.Location = New System.Drawing.Point(185, 9)
        Me.CB_PM_CFG_CHG_FLG.Name = "CB_PM_CFG_CHG_FLG"
        Me.CB_PM_CFG_CHG_FLG.Size = New System.Drawing.Size(115, 21)
        Me.CB_PM_CFG_CHG_FLG.TabIndex = 30
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(19, 92)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 13)
        Me.Label20.TabIndex = 81
        Me.Label20.Text = "Write protection :"
        '
        'CB_WRT_PRT_COD
        '
        Me.CB_WRT_PRT_COD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_WRT_PRT_COD.Enabled = False
        Me.CB_WRT_PRT_COD.FormattingEnabled = True
        Me.CB_WRT_PRT_COD.Items.AddRange(New Object() {"0", "1"})
        Me.CB_WRT_PRT_COD.Location = New System.Drawing.Point(185, 87)
        Me.CB_WRT_PRT_COD.Name = "CB_WRT_PRT_COD"
        Me.CB_WRT_PRT_COD.Size = New System.Drawing.Size(115, 21)
        Me.CB_WRT_PRT_COD.TabIndex = 80
        '
        'CB_Scan_enabled
        '
        Me.CB_Scan_enabled.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Scan_enabled.FormattingEnabled = True
        Me.CB_Scan_enabled.Items.AddRange(New Object() {"0", "1"})
        Me.CB_Scan_enabled.Location = New System.Drawing.Point(185, 113)
        Me.CB_Scan_enabled.Name = "CB_Scan_enabled"
        Me.CB_Scan_enabled.Size = New System.Drawing.Size(115, 21)
        Me.CB_Scan_enabled.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(19, 142)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Configuration change counter :   "
        '
        'TXT_CFG_CHG_CNT
        '
        Me.TXT_CFG_CHG_CNT.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_CFG_CHG_CNT.ForeColor = System.Drawing.Color.Black
        Me.TXT_CFG_CHG_CNT.Location = New System.Drawing.Point(185, 139)
        Me.TXT_CFG_CHG_CNT.MaxLength = 5
        Me.TXT_CFG_CHG_CNT.Name = "TXT_CFG_CHG_CNT"
        Me.TXT_CFG_CHG_CNT.Size = New System.Drawing.Size(115, 20)
        Me.TXT_CFG_CHG_CNT.TabIndex = 29
        Me.TXT_CFG_CHG_CNT.Text = "- - -"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(19, 167)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 13)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Serial number :   "
        '
        'TXT_EXP_DEV_TYP
        '
        Me.TXT_EXP_DEV_TYP.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_EXP_DEV_TYP.ForeColor = System.Drawing.Color.Black
        Me.TXT_EXP_DEV_TYP.Location = New System.Drawing.Point(184, 339)
        Me.TXT_EXP_DEV_TYP.MaxLength = 11
        Me.TXT_EXP_DEV_TYP.Name = "TXT_EXP_DEV_TYP"
        Me.TXT_EXP_DEV_TYP.Size = New System.Drawing.Size(115, 20)
        Me.TXT_EXP_DEV_TYP.TabIndex = 100
        Me.TXT_EXP_DEV_TYP.Text = "- - -"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(19, 342)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(128, 13)
        Me.Label29.TabIndex = 101
        Me.Label29.Text = "Expanded device type :   "
        '
        'TXT_MAN_ID_COD
        '
        Me.TXT_MAN_ID_COD.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_MAN_ID_COD.ForeColor = System.Drawing.Color.Black
        Me.TXT_MAN_ID_COD.Location = New System.Drawing.Point(184, 364)
        Me.TXT_MAN_ID_COD.MaxLength = 11
        Me.TXT_MAN_ID_COD.Name = "TXT_MAN_ID_COD"
        Me.TXT_MAN_ID_COD.Size = New System.Drawing.Size(115, 20)
        Me.TXT_MAN_ID_COD.TabIndex = 102
        Me.TXT_MAN_ID_COD.Text = "- - -"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(19, 367)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(123, 13)
        Me.Label28.TabIndex = 103
        Me.Label28.Text = "Manufacturer id code :   "
        '
        'TXT_TRANSD_S_N
        '
        Me.TXT_TRANSD_S_N.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_TRANSD_S_N.ForeColor = System.Drawing.Color.Black
        Me.TXT_TRANSD_S_N.Location = New System.Drawing.Point(185, 164)
        Me.TXT_TRANSD_S_N.MaxLength = 11
        Me.TXT_TRANSD_S_N.Name = "TXT_TRANSD_S_N"
        Me.TXT_TRANSD_S_N.Size = New System.Drawing.Size(115, 20)
        Me.TXT_TRANSD_S_N.TabIndex = 49
        Me.TXT_TRANSD_S_N.Text = "- - -"
        '
        'TXT_PRV_LAB_DST_COD
        '
        Me.TXT_PRV_LAB_DST_COD.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_PRV_LAB_DST_COD.ForeColor = System.Drawing.Color.Black
        Me.TXT_PRV_LAB_DST_COD.Location = New System.Drawing.Point(184, 389)
        Me.TXT_PRV_LAB_DST_COD.MaxLength = 11
        Me.TXT_PRV_LAB_DST_COD.Name = "TXT_PRV_LAB_DST_COD"
        Me.TXT_PRV_LAB_DST_COD.Size = New System.Drawing.Size(115, 20)
        Me.TXT_PRV_LAB_DST_COD.TabIndex = 104
        Me.TXT_PRV_LAB_DST_COD.Text = "- - -"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(19, 192)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 13)
        Me.Label14.TabIndex = 68
        Me.Label14.Text = "Primary variable :   "
        '
        'TXT_IN_PRI_VAR
        '
        Me.TXT_IN_PRI_VAR.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN_PRI_VAR.ForeColor = System.Drawing.Color.Black
        Me.TXT_IN_PRI_VAR.Location = New System.Drawing.Point(185, 189)
        Me.TXT_IN_PRI_VAR.MaxLength = 11
        Me.TXT_IN_PRI_VAR.Name = "TXT_IN_PRI_VAR"
        Me.TXT_IN_PRI_VAR.Size = New System.Drawing.Size(115, 20)
        Me.TXT_IN_PRI_VAR.TabIndex = 69
        Me.TXT_IN_PRI_VAR.Text = "- - -"
        '
        'TXT_IN_SEC_VAR
        '
        Me.TXT_IN_SEC_VAR.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN_SEC_VAR.ForeColor = System.Drawing.Color.Black
        Me.TXT_IN_SEC_VAR.Location = New System.Drawing.Point(184, 214)
        Me.TXT_IN_SEC_VAR.MaxLength = 11
        Me.TXT_IN_SEC_VAR.Name = "TXT_IN_SEC_VAR"
        Me.TXT_IN_SEC_VAR.Size = New System.Drawing.Size(115, 20)
        Me.TXT_IN_SEC_VAR.TabIndex = 70
        Me.TXT_IN_SEC_VAR.Text = "- - -"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(19, 392)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(101, 13)
        Me.Label31.TabIndex = 105
        Me.Label31.Text = "Distribution code :   "
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(19, 317)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(150, 13)
        Me.Label19.TabIndex = 79
        Me.Label19.Text = "Out 2nd exp factory default :   "
        '
        'TXT_IN_TER_VAR
        '
        Me.TXT_IN_TER_VAR.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN_TER_VAR.ForeColor = System.Drawing.Color.Black
        Me.TXT_IN_TER_VAR.Location = New System.Drawing.Point(185, 239)
        Me.TXT_IN_TER_VAR.MaxLength = 11
        Me.TXT_IN_TER_VAR.Name = "TXT_IN_TER_VAR"
        Me.TXT_IN_TER_VAR.Size = New System.Drawing.Size(115, 20)
        Me.TXT_IN_TER_VAR.TabIndex = 71
        Me.TXT_IN_TER_VAR.Text = "- - -"
        '
        'TXT_OUT_2ND_EXP_DFL
        '
        Me.TXT_OUT_2ND_EXP_DFL.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT_2ND_EXP_DFL.ForeColor = System.Drawing.Color.Black
        Me.TXT_OUT_2ND_EXP_DFL.Location = New System.Drawing.Point(185, 314)
        Me.TXT_OUT_2ND_EXP_DFL.MaxLength = 11
        Me.TXT_OUT_2ND_EXP_DFL.Name = "TXT_OUT_2ND_EXP_DFL"
        Me.TXT_OUT_2ND_EXP_DFL.Size = New System.Drawing.Size(115, 20)
        Me.TXT_OUT_2ND_EXP_DFL.TabIndex = 78
        Me.TXT_OUT_2ND_EXP_DFL.Text = "- - -"
        '
        'TXT_IN_QUA_VAR
        '
        Me.TXT_IN_QUA_VAR.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN_QUA_VAR.ForeColor = System.Drawing.Color.Black
        Me.TXT_IN_QUA_VAR.Location = New System.Drawing.Point(185, 264)
        Me.TXT_IN_QUA_VAR.MaxLength = 11
        Me.TXT_IN_QUA_VAR.Name = "TXT_IN_QUA_VAR"
        Me.TXT_IN_QUA_VAR.Size = New System.Drawing.Size(115, 20)
        Me.TXT_IN_QUA_VAR.TabIndex = 72
        Me.TXT_IN_QUA_VAR.Text = "- - -"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(19, 292)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(146, 13)
        Me.Label18.TabIndex = 77
        Me.Label18.Text = "Out 1st exp factory default :   "
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(19, 217)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(113, 13)
        Me.Label15.TabIndex = 73
        Me.Label15.Text = "Secondary variable :   "
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(19, 267)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(114, 13)
        Me.Label17.TabIndex = 75
        Me.Label17.Text = "Quaternary variable :   "
        '
        'TXT_OUT_1ST_EXP_DFL
        '
        Me.TXT_OUT_1ST_EXP_DFL.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT_1ST_EXP_DFL.ForeColor = System.Drawing.Color.Black
        Me.TXT_OUT_1ST_EXP_DFL.Location = New System.Drawing.Point(185, 289)
        Me.TXT_OUT_1ST_EXP_DFL.MaxLength = 11
        Me.TXT_OUT_1ST_EXP_DFL.Name = "TXT_OUT_1ST_EXP_DFL"
        Me.TXT_OUT_1ST_EXP_DFL.Size = New System.Drawing.Size(115, 20)
        Me.TXT_OUT_1ST_EXP_DFL.TabIndex = 76
        Me.TXT_OUT_1ST_EXP_DFL.Text = "- - -"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(19, 242)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(97, 13)
        Me.Label16.TabIndex = 74
        Me.Label16.Text = "Tertiary variable :   "
        '
        'TM_Collaudo
        '
        Me.TM_Collaudo.Interval = 500
        '
        'ClockTimer
        '
        Me.ClockTimer.Enabled = True
        Me.ClockTimer.Interval = 500
        '
        'Pnl_D5700_Rev1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl_Main)
        Me.MaximumSize = New System.Drawing.Size(785, 510)
        Me.MinimumSize = New System.Drawing.Size(785, 510)
        Me.Name = "Pnl_D5700_Rev1"
        Me.Size = New System.Drawing.Size(785, 510)
        Me.TabControl_Main.ResumeLayout(False)
        Me.TB_User.ResumeLayout(False)
        Me.GB_Parameters.ResumeLayout(False)
        Me.GB_Message.ResumeLayout(False)
        Me.GB_Message.PerformLayout()
        Me.GB_SCAN.ResumeLayout(False)
        Me.GB_SCAN.PerformLayout()
        Me.GB_Communication.ResumeLayout(False)
        Me.GB_Communication.PerformLayout()
        Me.GB_Device.ResumeLayout(False)
        Me.GB_Device.PerformLayout()
        Me.GB_Master.ResumeLayout(False)
        Me.GB_Master.PerformLayout()
        Me.TB_Debug.ResumeLayout(False)
        Me.GB_Debug.ResumeLayout(False)
        Me.GB_Debug.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl_Main As System.Windows.Forms.TabControl
    Friend WithEvents TB_User As System.Windows.Forms.TabPage
    Friend WithEvents GB_Parameters As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TXT_DEV_ID As System.Windows.Forms.TextBox
    Friend WithEvents TXT_HW_REV As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TXT_ASY_NUMBER As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GB_Communication As System.Windows.Forms.GroupBox
    Friend WithEvents LBL_MasterType As System.Windows.Forms.Label
    Friend WithEvents LBL_RtrOnBusy As System.Windows.Forms.Label
    Friend WithEvents TXT_RtrOnBusy As System.Windows.Forms.TextBox
    Friend WithEvents TXT_preS2M As System.Windows.Forms.TextBox
    Friend WithEvents LBL_SCR_TYPE As System.Windows.Forms.Label
    Friend WithEvents LBL_preamblesS2M As System.Windows.Forms.Label
    Friend WithEvents LBL_RtrOnError As System.Windows.Forms.Label
    Friend WithEvents CB_Search_mode As System.Windows.Forms.ComboBox
    Friend WithEvents TXT_RtrOnError As System.Windows.Forms.TextBox
    Friend WithEvents CB_MasterType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TXT_CFG_YEAR As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TXT_CFG_MONTH As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TXT_CFG_DAY As System.Windows.Forms.TextBox
    Friend WithEvents GB_Device As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TXT_MSG As System.Windows.Forms.TextBox
    Friend WithEvents TXT_DSC As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TXT_LONGTAG As System.Windows.Forms.TextBox
    Friend WithEvents GB_Master As System.Windows.Forms.GroupBox
    Friend WithEvents LBL_RS485_Addr As System.Windows.Forms.Label
    Friend WithEvents CB_Polling_Address As System.Windows.Forms.ComboBox
    Friend WithEvents LBL_RS485_BRate As System.Windows.Forms.Label
    Friend WithEvents CB_BaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents TXT_TAG As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TB_Debug As System.Windows.Forms.TabPage
    Friend WithEvents GB_Debug As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents CB_COLL_UNIT As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CB_LOP_CUR_MOD As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LBL_Scan_enabled As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CB_SM_CFG_CHG_FLG As System.Windows.Forms.ComboBox
    Friend WithEvents BTN_INI_FILE As System.Windows.Forms.Button
    Friend WithEvents CB_PM_CFG_CHG_FLG As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CB_WRT_PRT_COD As System.Windows.Forms.ComboBox
    Public WithEvents CB_Scan_enabled As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TXT_CFG_CHG_CNT As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TXT_EXP_DEV_TYP As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TXT_MAN_ID_COD As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TXT_TRANSD_S_N As System.Windows.Forms.TextBox
    Friend WithEvents TXT_PRV_LAB_DST_COD As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TXT_IN_PRI_VAR As System.Windows.Forms.TextBox
    Friend WithEvents TXT_IN_SEC_VAR As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TXT_IN_TER_VAR As System.Windows.Forms.TextBox
    Friend WithEvents TXT_OUT_2ND_EXP_DFL As System.Windows.Forms.TextBox
    Friend WithEvents TXT_IN_QUA_VAR As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TXT_OUT_1ST_EXP_DFL As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TM_Collaudo As System.Windows.Forms.Timer
    Friend WithEvents ClockTimer As System.Windows.Forms.Timer
    Friend WithEvents GB_SCAN As System.Windows.Forms.GroupBox
    Friend WithEvents LBL_Scan_type As System.Windows.Forms.Label
    Friend WithEvents CB_Scan_Command As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents CB_ScanMode As System.Windows.Forms.ComboBox
    Friend WithEvents GB_Message As System.Windows.Forms.GroupBox

End Class
