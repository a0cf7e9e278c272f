''' <summary>
''' Runs the offline (ASCII) module menu commands of the main form. Each model entry goes through
''' OffLine_Cfg, which swaps in a new configuration panel and sets the model index. It then calls
''' Load_Settings, which dispatches on that index to a per-family routine. Each routine picks a
''' default .cfg file by model and software revision, calls ReloadFromFile, checks
''' ModuleInfo.instcode and pushes the values onto the panel. State is shared through
''' CommonDll.General and General, chiefly D5000ModelIndex, ModuleInfo, FileName, CurrentPanel and
''' the AnyChange, Star and ReadModule flags. The option handlers further down assume CurrentPanel
''' already holds a loaded panel, and most of them mark the configuration as changed.
''' </summary>
Public Class ASCII_MenuItems

    Public Sub ASCII_D5072S(ByVal sender As Object)

        ' Star and AnyChange are cleared once the user accepts the reset, so a declined reset keeps
        ' the unsaved-change mark.
        If OffLine_Cfg("D5072S\D6072S", sender, CommonDll.General.ModelTypes.D5072S, New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain), 2) Then
            CommonDll.General.Star = False
            CommonDll.General.AnyChange = False
            General.CurrentPanel.Load_ModuleD5072S()
            CommonDll.General.ReadModule = True
            ' The trailing 2 here is the same value passed as softCode to OffLine_Cfg for this
            ' family.
            FormMain.ModuleInfo_Standard(CommonDll.General.ModelTypes.D5072S, 2, 0, 2)
            General.Option_Code = 0
            CommonDll.General.ClickCloseBtn = False
            CommonDll.General.Star = True
            ' The panel joins the form's Controls only here, after it has been loaded and
            ' described; OffLine_Cfg only creates and sizes it and removes the previous one.
            FormMain.Controls.Add(General.CurrentPanel)
            FormMain.MainPanelSetup()
            ' DefaultSettings is True only for the duration of Load_Settings. This makes
            ' ReloadFromFile skip its reload prompt, even though D5000ModelIndex is already above
            ' zero, because the user has just confirmed the reset in OffLine_Cfg.
            General.DefaultSettings = True
            Load_Settings()
            General.DefaultSettings = False
        End If

    End Sub

    Public Sub ASCII_D5072D(ByVal sender As Object)

        ' Same sequence as ASCII_D5072S on the same rev3 panel class, differing only in the model
        ' value and the Load_ModuleD5072D call.
        If OffLine_Cfg("D5072D\D6072D", sender, CommonDll.General.ModelTypes.D5072D, New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain), 2) Then
            CommonDll.General.Star = False
            CommonDll.General.AnyChange = False
            General.CurrentPanel.Load_ModuleD5072D()
            CommonDll.General.ReadModule = True
            FormMain.ModuleInfo_Standard(CommonDll.General.ModelTypes.D5072D, 2, 0, 2)
            General.Option_Code = 0
            CommonDll.General.ClickCloseBtn = False
            CommonDll.General.Star = True
            FormMain.Controls.Add(General.CurrentPanel)
            FormMain.MainPanelSetup()
            General.DefaultSettings = True
            Load_Settings()
            General.DefaultSettings = False
        End If

    End Sub

    Public Sub ASCII_D5273S(ByVal sender As Object)

        ' Same sequence again for D5273S. D5072Settings has no Rev0 default file for this model,
        ' so with softcode 0 FileName keeps its previous value there.
        If OffLine_Cfg("D5273S\D6273S", sender, CommonDll.General.ModelTypes.D5273S, New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain), 2) Then
            CommonDll.General.Star = False
            CommonDll.General.AnyChange = False
            General.CurrentPanel.Load_ModuleD5273S()
            CommonDll.General.ReadModule = True
            FormMain.ModuleInfo_Standard(CommonDll.General.ModelTypes.D5273S, 2, 0, 2)
            General.Option_Code = 0
            CommonDll.General.ClickCloseBtn = False
            CommonDll.General.Star = True
            FormMain.Controls.Add(General.CurrentPanel)
            FormMain.MainPanelSetup()
            General.DefaultSettings = True
            Load_Settings()
            General.DefaultSettings = False
        End If

    End Sub

    Public Sub ASCII_D5293S(ByVal sender As Object)

        ' These three entries call D5293S_94S_95S_Settings directly, not Load_Settings. As a
        ' result, the Btn_Read, ReadModule and Star handling, the BT_Write enabling and the title
        ' update done there are not run. Pnl_Cfg receives the model before any file is read.
        If OffLine_Cfg("D5293S", sender, CommonDll.General.ModelTypes.D5293S, New D5293S_94S_95S_Rev2.Pnl_D5293S_94S_95S_rev2(FormMain), 2) Then
            General.CurrentPanel.Load_Module()
            General.CurrentPanel.Pnl_Cfg(CommonDll.General.ModelTypes.D5293S)
            FormMain.ModuleInfo_Standard(CommonDll.General.ModelTypes.D5293S, 0, 0, 2)
            General.Option_Code = 0
            FormMain.Controls.Add(General.CurrentPanel)
            ' The hysteresis menu is hidden for this family, and the panel gets _Hysteresis with
            ' only the model index, unlike the two-argument calls made by the hysteresis menu
            ' handlers.
            FormMain.MN_Hysteresis.Visible = False
            General.CurrentPanel._Hysteresis(CommonDll.General.D5000ModelIndex)
            FormMain.MainPanelSetup()
            General.DefaultSettings = True
            D5293S_94S_95S_Settings()
            General.DefaultSettings = False
        End If

    End Sub

    Public Sub ASCII_D5294S(ByVal sender As Object)

        ' Same sequence as ASCII_D5293S, for D5294S.
        If OffLine_Cfg("D5294S", sender, CommonDll.General.ModelTypes.D5294S, New D5293S_94S_95S_Rev2.Pnl_D5293S_94S_95S_rev2(FormMain), 2) Then
            General.CurrentPanel.Load_Module()
            General.CurrentPanel.Pnl_Cfg(CommonDll.General.ModelTypes.D5294S)
            FormMain.ModuleInfo_Standard(CommonDll.General.ModelTypes.D5294S, 0, 0, 2)
            General.Option_Code = 0
            FormMain.Controls.Add(General.CurrentPanel)
            FormMain.MN_Hysteresis.Visible = False
            General.CurrentPanel._Hysteresis(CommonDll.General.D5000ModelIndex)
            FormMain.MainPanelSetup()
            General.DefaultSettings = True
            D5293S_94S_95S_Settings()
            General.DefaultSettings = False
        End If

    End Sub

    Public Sub ASCII_D5295S(ByVal sender As Object)

        ' Same sequence as ASCII_D5293S, for D5295S; the settings routine has no Rev0 default file
        ' for this model.
        If OffLine_Cfg("D5295S", sender, CommonDll.General.ModelTypes.D5295S, New D5293S_94S_95S_Rev2.Pnl_D5293S_94S_95S_rev2(FormMain), 2) Then
            General.CurrentPanel.Load_Module()
            General.CurrentPanel.Pnl_Cfg(CommonDll.General.ModelTypes.D5295S)
            FormMain.ModuleInfo_Standard(CommonDll.General.ModelTypes.D5295S, 0, 0, 2)
            General.Option_Code = 0
            FormMain.Controls.Add(General.CurrentPanel)
            FormMain.MN_Hysteresis.Visible = False
            General.CurrentPanel._Hysteresis(CommonDll.General.D5000ModelIndex)
            FormMain.MainPanelSetup()
            General.DefaultSettings = True
            D5293S_94S_95S_Settings()
            General.DefaultSettings = False
        End If

    End Sub

    Public Sub ASCII_D5231E(ByVal sender As Object)

        ' D5231E uses softCode 0 and sets no Star, AnyChange or ReadModule flags here;
        ' Load_Settings sets and restores those itself.
        If OffLine_Cfg("D5231E\D6231E", sender, CommonDll.General.ModelTypes.D5231E, New D5231_Rev6.Pnl_5231(FormMain), 0) Then
            General.CurrentPanel.Load_ModuleD5231E()
            FormMain.ModuleInfo_Standard(CommonDll.General.ModelTypes.D5231E, 2, 0, 0)
            General.Option_Code = 0
            FormMain.Controls.Add(General.CurrentPanel)
            FormMain.MainPanelSetup()
            General.DefaultSettings = True
            Load_Settings()
            General.DefaultSettings = False
        End If

    End Sub

    Public Sub ASCII_D5264S(ByVal sender As Object)

        ' D5264S loads its own panel class through the generic Load_Module; the D5264S_Settings
        ' routine reached from Load_Settings also turns on the input range menu.
        If OffLine_Cfg("D5264S", sender, CommonDll.General.ModelTypes.D5264S, New D5264S_Rev1_2.Pnl_5264_Rev1_2(FormMain), 0) Then
            General.CurrentPanel.Load_Module()
            FormMain.ModuleInfo_Standard(CommonDll.General.ModelTypes.D5264S, 2, 0, 3)
            General.Option_Code = 0
            FormMain.Controls.Add(General.CurrentPanel)
            FormMain.MainPanelSetup()
            General.DefaultSettings = True
            Load_Settings()
            General.DefaultSettings = False
        End If

    End Sub

    Public Sub ASCII_D5240T(ByVal sender As Object)

        ' D5240T follows the common pattern with its own panel and Load_ModuleD5240T.
        If OffLine_Cfg("D5240T", sender, CommonDll.General.ModelTypes.D5240T, New D5240T_Rev0.Pnl_5240T(FormMain), 0) Then
            General.CurrentPanel.Load_ModuleD5240T()
            FormMain.ModuleInfo_Standard(CommonDll.General.ModelTypes.D5240T, 2, 0, 0)
            General.Option_Code = 0
            FormMain.Controls.Add(General.CurrentPanel)
            FormMain.MainPanelSetup()
            General.DefaultSettings = True
            Load_Settings()
            General.DefaultSettings = False
        End If

    End Sub

    Public Sub ASCII_D5254S(ByVal sender As Object)

        ' D5254S prepares its panel with _Load, and ModuleInfo_Standard gets zeros for both outer
        ' arguments.
        If OffLine_Cfg("D5254S\D6254S", sender, CommonDll.General.ModelTypes.D5254S, New D5254S_Rev4.Pnl_D5254S_Rev4(FormMain), 0) Then
            General.CurrentPanel._Load()
            FormMain.ModuleInfo_Standard(CommonDll.General.ModelTypes.D5254S, 0, 0, 0)
            General.Option_Code = 0
            FormMain.Controls.Add(General.CurrentPanel)
            FormMain.MainPanelSetup()
            General.DefaultSettings = True
            Load_Settings()
            General.DefaultSettings = False
            ' Tab_Visibility runs after Load_Settings, so it sees the values already read into the
            ' panel. D5254S_Settings does not call MainPanelSetup itself, which is why the call
            ' above comes first.
            General.CurrentPanel.Tab_Visibility()
        End If

    End Sub

    Public Sub ASCII_D5212Q(ByVal sender As Object)

        ' D5212Q uses softCode 1 and the same _Load and Tab_Visibility ordering as D5254S.
        If OffLine_Cfg("D5212Q\D6212Q", sender, CommonDll.General.ModelTypes.D5212Q, New D5212Q_Rev1.Pnl_D5212Q_Rev1(FormMain), 1) Then
            General.CurrentPanel._Load()
            FormMain.ModuleInfo_Standard(CommonDll.General.ModelTypes.D5212Q, 0, 0, 1)
            General.Option_Code = 0
            FormMain.Controls.Add(General.CurrentPanel)
            FormMain.MainPanelSetup()
            General.DefaultSettings = True
            Load_Settings()
            General.DefaultSettings = False
            General.CurrentPanel.Tab_Visibility()
        End If

    End Sub

#Region "Load Settings"

    ''' <summary>
    ''' Reads the default configuration for the current model into the current panel. For the
    ''' duration, Btn_Read is True and ReadModule and Star are False, and all three are restored at
    ''' the end. This restore happens on every path, even after a settings routine has stopped on an
    ''' unsupported module type.
    ''' </summary>
    Public Sub Load_Settings()

        CommonDll.General.Btn_Read = True
        CommonDll.General.ReadModule = False
        CommonDll.General.Star = False

        ' These are separate Ifs, not ElseIf. Each settings routine reassigns D5000ModelIndex from
        ' ModuleInfo.instcode, so a later test here sees the new value.
        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5294S Or CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5293S Or CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5295S Then
            D5293S_94S_95S_Settings()
        End If
        ' The D5072 family is chosen by range, so reaching D5072Settings depends on ModelTypes
        ' placing D5072S, D5072D and D5273S between D5294S and D5231E.
        If CommonDll.General.D5000ModelIndex > CommonDll.General.ModelTypes.D5294S And CommonDll.General.D5000ModelIndex < CommonDll.General.ModelTypes.D5231E Then
            D5072Settings()
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5231E Then
            D5231ESettings()
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5264S Then
            D5264S_Settings()
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5240T Then
            D5240T_Settings()
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5254S Then
            D5254S_Settings()
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5212Q Then
            D5212Q_Settings()
        End If

        ' Reached after every branch, so BT_Write and module identify are enabled and AnyChange is
        ' cleared whatever the settings routine did.
        FormMain.BT_Write.Enabled = True
        CommonDll.General.AnyChange = False
        FormMain.UpdateTitle()
        FormMain.MN_ModuleIdentify.Enabled = True
        CommonDll.General.Btn_Read = False
        CommonDll.General.ReadModule = True
        CommonDll.General.Star = True

    End Sub
    ''' <summary>
    ''' Picks the default file by model and ModuleInfo.softcode, reloads it, checks instcode, then
    ''' fills the panel. For example, D5072D with softcode 2 sets FileName to StartupPath &amp;
    ''' "\Defaults\Rev2\D5072D.cfg". D5273S has no Rev0 entry and softcodes above 3 match nothing;
    ''' in those cases FileName keeps whatever it already held.
    ''' </summary>
    Private Sub D5072Settings()

        ' Panel variables are initialized before the reload, so the file read starts from freshly
        ' initialized values.
        General.CurrentPanel.VariablesInitialization()

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5072S And CommonDll.General.ModuleInfo.softcode.value = 0 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev0\D5072S.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5072D And CommonDll.General.ModuleInfo.softcode.value = 0 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev0\D5072D.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5072S And CommonDll.General.ModuleInfo.softcode.value = 1 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev1\D5072S.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5072D And CommonDll.General.ModuleInfo.softcode.value = 1 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev1\D5072D.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5273S And CommonDll.General.ModuleInfo.softcode.value = 1 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev1\D5273S.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5072S And CommonDll.General.ModuleInfo.softcode.value = 2 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev2\D5072S.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5072D And CommonDll.General.ModuleInfo.softcode.value = 2 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev2\D5072D.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5273S And CommonDll.General.ModuleInfo.softcode.value = 2 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev2\D5273S.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5072S And CommonDll.General.ModuleInfo.softcode.value = 3 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev3\D5072S.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5072D And CommonDll.General.ModuleInfo.softcode.value = 3 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev3\D5072D.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5273S And CommonDll.General.ModuleInfo.softcode.value = 3 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev3\D5273S.cfg"
        End If

        ' Unlike the D5293S, D5240T, D5264S, D5254S and D5212Q routines, this family reloads first
        ' and checks the module type afterwards.
        ReloadFromFile()

        ' Only instcode 3, 4 and 5 pass. For example, code 6 shows "Not a supported Module Type
        ' (code 6)" and leaves without copying instcode into D5000ModelIndex or calling
        ' ReadFromFile.
        If (CommonDll.General.ModuleInfo.instcode.value < 3) Or (CommonDll.General.ModuleInfo.instcode.value > 5) Then
            CommonDll.ASCII.MsgError("Not a supported Module Type (code " & CStr(CommonDll.General.ModuleInfo.instcode.value) & ")")
            FormMain.MainPanelSetup()
            Exit Sub
        End If

        ' The model index is taken straight from instcode, so the ModelTypes values used in
        ' Load_Settings must equal the instrument codes.
        CommonDll.General.D5000ModelIndex = CommonDll.General.ModuleInfo.instcode.value

        CommonDll.General.AnyChange = False
        FormMain.MainPanelSetup()
        ' This family fills the panel with ReadFromFile, whereas the other settings routines call
        ' VarsToScreen.
        General.CurrentPanel.ReadFromFile()

    End Sub

    ''' <summary>
    ''' Only a Rev0 default file exists for D5231E; with any other softcode FileName is left as it
    ''' was. The type check requires exactly D5231E and runs after the reload.
    ''' </summary>
    Private Sub D5231ESettings()

        General.CurrentPanel.VariablesInitialization()

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5231E And CommonDll.General.ModuleInfo.softcode.value = 0 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev0\D5231E.cfg"
        End If

        ReloadFromFile()

        If CommonDll.General.ModuleInfo.instcode.value <> CommonDll.General.ModelTypes.D5231E Then
            CommonDll.ASCII.MsgError("Not a supported Module Type (code " & CStr(CommonDll.General.ModuleInfo.instcode.value) & ")")
            FormMain.MainPanelSetup()
            Exit Sub
        End If

        CommonDll.General.D5000ModelIndex = CommonDll.General.ModuleInfo.instcode.value

        CommonDll.General.AnyChange = False
        FormMain.MainPanelSetup()
        General.CurrentPanel.VarsToScreen()

    End Sub

    ''' <summary>
    ''' There is no VariablesInitialization call here, unlike the D5072, D5231E and D5240T routines.
    ''' D5293S and D5294S have files for softcodes 0 to 2; D5295S has files only for 1 and 2.
    ''' </summary>
    Private Sub D5293S_94S_95S_Settings()

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5293S And CommonDll.General.ModuleInfo.softcode.value = 0 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev0\D5293S.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5293S And CommonDll.General.ModuleInfo.softcode.value = 1 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev1\D5293S.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5293S And CommonDll.General.ModuleInfo.softcode.value = 2 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev2\D5293S.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5294S And CommonDll.General.ModuleInfo.softcode.value = 0 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev0\D5294S.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5294S And CommonDll.General.ModuleInfo.softcode.value = 1 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev1\D5294S.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5294S And CommonDll.General.ModuleInfo.softcode.value = 2 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev2\D5294S.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5295S And CommonDll.General.ModuleInfo.softcode.value = 1 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev1\D5295S.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5295S And CommonDll.General.ModuleInfo.softcode.value = 2 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev2\D5295S.cfg"
        End If

        ' The type check runs before the reload, so an unsupported code never reaches the reload
        ' prompt or the file read. Any instcode from D5293S through D5295S in ModelTypes order is
        ' accepted.
        If (CommonDll.General.ModuleInfo.instcode.value < CommonDll.General.ModelTypes.D5293S) Or _
            (CommonDll.General.ModuleInfo.instcode.value > CommonDll.General.ModelTypes.D5295S) Then
            CommonDll.ASCII.MsgError("Not a supported Module Type (code " & CStr(CommonDll.General.ModuleInfo.instcode.value) & ")")
            FormMain.MainPanelSetup()
            Exit Sub
        End If

        ReloadFromFile()

        ' Softcode 1 forces hysteresis mode 2 and shows the advanced options menu, and softcode 2
        ' hides the Auto load-type item. Neither change is reversed here for other softcodes.
        If CommonDll.General.ModuleInfo.softcode.value = 1 Then
            General.CurrentPanel._Hysteresis(2, CommonDll.General.D5000ModelIndex)
            FormMain.MN_AdvancedOptions.Visible = True
        End If

        If CommonDll.General.ModuleInfo.softcode.value = 2 Then
            FormMain.MN_Auto.Visible = False
        End If

        CommonDll.General.D5000ModelIndex = CommonDll.General.ModuleInfo.instcode.value
        CommonDll.General.AnyChange = False
        FormMain.MainPanelSetup()
        General.CurrentPanel.VarsToScreen()

    End Sub

    ''' <summary>
    ''' Only a Rev0 default file exists for D5240T. The check demands exactly D5240T before anything
    ''' is reloaded.
    ''' </summary>
    Private Sub D5240T_Settings()

        General.CurrentPanel.VariablesInitialization()

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5240T And CommonDll.General.ModuleInfo.softcode.value = 0 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev0\D5240T.cfg"
        End If

        If CommonDll.General.ModuleInfo.instcode.value <> CommonDll.General.ModelTypes.D5240T Then
            CommonDll.ASCII.MsgError("Not a supported Module Type (code " & CStr(CommonDll.General.ModuleInfo.instcode.value) & ")")
            FormMain.MainPanelSetup()
            Exit Sub
        End If

        ReloadFromFile()

        CommonDll.General.D5000ModelIndex = CommonDll.General.ModuleInfo.instcode.value
        CommonDll.General.AnyChange = False
        FormMain.MainPanelSetup()
        General.CurrentPanel.VarsToScreen()

    End Sub

    ''' <summary>
    ''' D5264S has default files for softcodes 0, 2 and 3 but none for 1.
    ''' </summary>
    Private Sub D5264S_Settings()

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5264S And CommonDll.General.ModuleInfo.softcode.value = 0 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev0\D5264S.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5264S And CommonDll.General.ModuleInfo.softcode.value = 2 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev2\D5264S.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5264S And CommonDll.General.ModuleInfo.softcode.value = 3 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev3\D5264S.cfg"
        End If

        ' Any instcode from D5293S to D5212Q in ModelTypes order passes this check, not only
        ' D5264S.
        If (CommonDll.General.ModuleInfo.instcode.value < CommonDll.General.ModelTypes.D5293S) Or _
            (CommonDll.General.ModuleInfo.instcode.value > CommonDll.General.ModelTypes.D5212Q) Then
            CommonDll.ASCII.MsgError("Not a supported Module Type (code " & CStr(CommonDll.General.ModuleInfo.instcode.value) & ")")
            FormMain.MainPanelSetup()
            Exit Sub
        End If

        ReloadFromFile()

        CommonDll.General.D5000ModelIndex = CommonDll.General.ModuleInfo.instcode.value

        ' Only this family turns the input range menu on; its unipolar and bipolar handlers are
        ' ASCII_D5264S_Unipolar and ASCII_D5264S_Bipolar.
        FormMain.MN_InputRange.Visible = True

        CommonDll.General.AnyChange = False
        FormMain.MainPanelSetup()
        General.CurrentPanel.VarsToScreen()

    End Sub

    ''' <summary>
    ''' Only a Rev0 default file exists. The range accepts D5293S through D5254S, and on success no
    ''' MainPanelSetup follows, unlike the other routines.
    ''' </summary>
    Private Sub D5254S_Settings()

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5254S And CommonDll.General.ModuleInfo.softcode.value = 0 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev0\D5254S.cfg"
        End If

        If (CommonDll.General.ModuleInfo.instcode.value < CommonDll.General.ModelTypes.D5293S) Or _
            (CommonDll.General.ModuleInfo.instcode.value > CommonDll.General.ModelTypes.D5254S) Then
            CommonDll.ASCII.MsgError("Not a supported Module Type (code " & CStr(CommonDll.General.ModuleInfo.instcode.value) & ")")
            FormMain.MainPanelSetup()
            Exit Sub
        End If

        ReloadFromFile()

        CommonDll.General.D5000ModelIndex = CommonDll.General.ModuleInfo.instcode.value

        CommonDll.General.AnyChange = False
        General.CurrentPanel.VarsToScreen()

    End Sub

    ''' <summary>
    ''' Softcode 0 reads the Rev0 file, and softcode 1 reads D5212Q.cfg from the Rev2 folder. The
    ''' type range is D5293S to D5212Q.
    ''' </summary>
    Private Sub D5212Q_Settings()

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5212Q And CommonDll.General.ModuleInfo.softcode.value = 0 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev0\D5212Q.cfg"
        End If

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5212Q And CommonDll.General.ModuleInfo.softcode.value = 1 Then
            CommonDll.General.FileName = Application.StartupPath & "\Defaults\Rev2\D5212Q.cfg"
        End If

        If (CommonDll.General.ModuleInfo.instcode.value < CommonDll.General.ModelTypes.D5293S) Or _
            (CommonDll.General.ModuleInfo.instcode.value > CommonDll.General.ModelTypes.D5212Q) Then
            CommonDll.ASCII.MsgError("Not a supported Module Type (code " & CStr(CommonDll.General.ModuleInfo.instcode.value) & ")")
            FormMain.MainPanelSetup()
            Exit Sub
        End If

        ReloadFromFile()

        CommonDll.General.D5000ModelIndex = CommonDll.General.ModuleInfo.instcode.value

        CommonDll.General.AnyChange = False
        General.CurrentPanel.VarsToScreen()

    End Sub

    ''' <summary>
    ''' Reads the file named in FileName into the current panel. Callers get no result back, so they
    ''' go on to their own checks and screen update whether or not anything was read.
    ''' </summary>
    Private Sub ReloadFromFile()

        ' The module menu is reset on every call, even when FileName is empty and nothing is read.
        FormMain.Reset_ToolStripModuleMenu()

        If CommonDll.General.FileName <> "" Then
            ' The prompt appears only when a model is already active and this is not a default
            ' load. The menu entry handlers set DefaultSettings, so they never see it.
            If (CommonDll.General.D5000ModelIndex > 0) Then
                If General.DefaultSettings = False Then
                    If General.AskModuleReload("Module Configuration will be reloaded from File!") = False Then
                        Exit Sub
                    End If
                End If
            End If

            ' An exception from the read is caught and ends the routine without a message; the
            ' caller then continues as if the reload had finished.
            Try
                ' A False result rebuilds the main panel and sets Star back to True before
                ' leaving. Load_Settings had cleared Star while reading.
                If General.ASCII_Communication.ReadconfigurationFromFile(General.CurrentPanel) = False Then
                    FormMain.MainPanelSetup()
                    CommonDll.General.Star = True
                    Exit Sub
                End If
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Applies the stored scale to menus and panel, disabling the menu item of the scale now in
    ''' use. A value of 0 means Fahrenheit and 1 means Celsius, as ASCII_Fahrenheit and
    ''' ASCII_Celsius store them; any other value changes nothing.
    ''' </summary>
    Friend Sub TemperatureScale()

        If CommonDll.General.TemperatureScaleSelected = 0 Then
            FormMain.CelsiusToolStripMenuItem.Enabled = True
            FormMain.FahrenheitToolStripMenuItem.Enabled = False
            General.CurrentPanel.FahrenheitScale()
        Else
            If CommonDll.General.TemperatureScaleSelected = 1 Then
                FormMain.FahrenheitToolStripMenuItem.Enabled = True
                FormMain.CelsiusToolStripMenuItem.Enabled = False
                General.CurrentPanel.CelsiusScale()
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Values on screen are taken into the panel's variables before the scale switches. Only D5072D
    ''' also reads its second input.
    ''' </summary>
    Public Sub ASCII_Fahrenheit(ByVal sender As Object)

        General.CurrentPanel.VarsFromScreen_Input1()

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5072D Then
            General.CurrentPanel.VarsFromScreen_Input2()
        End If

        ' 0 is the Fahrenheit value that TemperatureScale tests for.
        CommonDll.General.TemperatureScaleSelected = 0
        FormMain.CelsiusToolStripMenuItem.Enabled = True
        FormMain.FahrenheitToolStripMenuItem.Enabled = False

        General.CurrentPanel.FahrenheitScale()

    End Sub

    ''' <summary>
    ''' Mirror of ASCII_Fahrenheit, storing 1 for Celsius.
    ''' </summary>
    Public Sub ASCII_Celsius(ByVal sender As Object)

        General.CurrentPanel.VarsFromScreen_Input1()

        If CommonDll.General.D5000ModelIndex = CommonDll.General.ModelTypes.D5072D Then
            General.CurrentPanel.VarsFromScreen_Input2()
        End If

        CommonDll.General.TemperatureScaleSelected = 1
        FormMain.FahrenheitToolStripMenuItem.Enabled = True
        FormMain.CelsiusToolStripMenuItem.Enabled = False

        General.CurrentPanel.CelsiusScale()

    End Sub

#Region "Type of Load"

    ''' <summary>
    ''' Each load-type handler passes the choice and the current model to the panel and keeps the
    ''' three menu checks mutually exclusive. It then sets AnyChange and refreshes the title.
    ''' </summary>
    Public Sub ASCII_Auto(ByVal sender As Object)

        General.CurrentPanel._LoadType(General.LoadType.AUTO, CommonDll.General.D5000ModelIndex)
        FormMain.MN_GenericLoad.Checked = False
        FormMain.MN_Solenoid.Checked = False
        FormMain.MN_Auto.Checked = True

        CommonDll.General.AnyChange = True
        FormMain.UpdateTitle()

    End Sub

    ''' <summary>
    ''' Generic load is passed to the panel, and only its menu item stays checked.
    ''' </summary>
    Public Sub ASCII_GenericLoad(ByVal sender As Object)

        General.CurrentPanel._LoadType(General.LoadType.GENERIC_LOAD, CommonDll.General.D5000ModelIndex)
        FormMain.MN_GenericLoad.Checked = True
        FormMain.MN_Solenoid.Checked = False
        FormMain.MN_Auto.Checked = False

        CommonDll.General.AnyChange = True
        FormMain.UpdateTitle()

    End Sub

    ''' <summary>
    ''' Solenoid is passed to the panel; the Auto check is cleared after AnyChange is set, but the
    ''' result matches the other two handlers.
    ''' </summary>
    Public Sub ASCII_Solenoid(ByVal sender As Object)

        General.CurrentPanel._LoadType(General.LoadType.SOLENOID, CommonDll.General.D5000ModelIndex)
        FormMain.MN_GenericLoad.Checked = False
        FormMain.MN_Solenoid.Checked = True

        CommonDll.General.AnyChange = True
        FormMain.MN_Auto.Checked = False
        FormMain.UpdateTitle()

    End Sub

#End Region

#Region "Polarity"

    ''' <summary>
    ''' The title is updated before the panel changes. Pnl_Cfg is re-run for the current model
    ''' before the polarity is applied, so the panel is reconfigured first.
    ''' </summary>
    Public Sub ASCII_Unipolar(ByVal sender As Object)

        FormMain.MN_Unipolar.Checked = True
        FormMain.MN_Bipolar.Checked = False
        CommonDll.General.AnyChange = True

        FormMain.UpdateTitle()

        General.CurrentPanel.Pnl_Cfg(CommonDll.General.D5000ModelIndex)
        General.CurrentPanel._PloarityLoad(General.polarity.unipolar, CommonDll.General.D5000ModelIndex)

    End Sub

    ''' <summary>
    ''' Same order as ASCII_Unipolar, with the bipolar value and menu checks swapped.
    ''' </summary>
    Public Sub ASCII_Bipolar(ByVal sender As Object)

        FormMain.MN_Unipolar.Checked = False
        FormMain.MN_Bipolar.Checked = True
        CommonDll.General.AnyChange = True

        FormMain.UpdateTitle()

        General.CurrentPanel.Pnl_Cfg(CommonDll.General.D5000ModelIndex)
        General.CurrentPanel._PloarityLoad(General.polarity.bipolar, CommonDll.General.D5000ModelIndex)

    End Sub

#End Region

#Region "Input Impedance Setup"

    ''' <summary>
    ''' Each impedance handler sends its enum value and the model to the panel, checks one of the
    ''' three menu items, clears the other two and marks the configuration changed.
    ''' </summary>
    Public Sub ASCII_AlwaysOn(ByVal sender As Object)

        General.CurrentPanel._InputImpedance(General.InputImpedanceEnum.ALWAYSON, CommonDll.General.D5000ModelIndex)
        FormMain.MN_AlwaysON.Checked = True
        FormMain.MN_AlwaysOff.Checked = False
        FormMain.MN_Mirror.Checked = False
        CommonDll.General.AnyChange = True
        FormMain.UpdateTitle()

    End Sub

    Public Sub ASCII_AlwaysOff(ByVal sender As Object)

        General.CurrentPanel._InputImpedance(General.InputImpedanceEnum.ALWAYSOFF, CommonDll.General.D5000ModelIndex)

        FormMain.MN_AlwaysON.Checked = False
        FormMain.MN_AlwaysOff.Checked = True
        FormMain.MN_Mirror.Checked = False
        CommonDll.General.AnyChange = True
        FormMain.UpdateTitle()

    End Sub

    Public Sub ASCII_Mirror(ByVal sender As Object)

        General.CurrentPanel._InputImpedance(General.InputImpedanceEnum.MIRRORON, CommonDll.General.D5000ModelIndex)
        FormMain.MN_AlwaysON.Checked = False
        FormMain.MN_AlwaysOff.Checked = False
        FormMain.MN_Mirror.Checked = True
        CommonDll.General.AnyChange = True
        FormMain.UpdateTitle()

    End Sub

#End Region

#Region "Hysteresis"

    ''' <summary>
    ''' The panel receives hysteresis mode 1 for on and 0 for off. D5293S_94S_95S_Settings uses mode
    ''' 2 for softcode 1.
    ''' </summary>
    Public Sub ASCII_HystON(ByVal sender As Object)

        FormMain.MN_OFF.Checked = False
        FormMain.MN_ON.Checked = True
        CommonDll.General.AnyChange = True
        General.CurrentPanel._Hysteresis(1, CommonDll.General.D5000ModelIndex)
        FormMain.UpdateTitle()

    End Sub

    Public Sub ASCII_HystOFF(ByVal sender As Object)

        FormMain.MN_OFF.Checked = True
        FormMain.MN_ON.Checked = False
        CommonDll.General.AnyChange = True
        General.CurrentPanel._Hysteresis(0, CommonDll.General.D5000ModelIndex)
        FormMain.UpdateTitle()

    End Sub

#End Region

    ''' <summary>
    ''' Input_Range gets 1 for unipolar and 0 for bipolar. The text boxes are refreshed after the
    ''' menu checks are synchronised. Unlike the polarity handlers, AnyChange is not set here.
    ''' </summary>
    Public Sub ASCII_D5264S_Unipolar(ByVal sender As Object)

        General.CurrentPanel.Input_Range(1)
        InputRange(CheckState.Checked, CheckState.Unchecked)
        General.CurrentPanel.TextBoxes_refresh()

    End Sub

    Public Sub ASCII_D5264S_Bipolar(ByVal sender As Object)

        General.CurrentPanel.Input_Range(0)
        InputRange(CheckState.Unchecked, CheckState.Checked)
        General.CurrentPanel.TextBoxes_refresh()

    End Sub

    ''' <summary>
    ''' Sets both D5264S range items from the given states, so callers pass one Checked and one
    ''' Unchecked.
    ''' </summary>
    Public Sub InputRange(ByVal Unipolar_Check_state As CheckState, ByVal Bipolar_Check_state As CheckState)

        FormMain.MN_UnipolarD5264S.CheckState = Unipolar_Check_state
        FormMain.MN_BipolarD5264S.CheckState = Bipolar_Check_state

    End Sub

    ''' <summary>
    ''' The strain calibration panel is brought to the front, shown and loaded, then both tab
    ''' controls are reset to their first page.
    ''' </summary>
    Public Sub ASCII_D5264S_StrainGaugeCalibration(ByVal sender As Object)

        General.CurrentPanel.Pnl_strain_calibration.BringToFront()
        General.CurrentPanel.Pnl_strain_calibration.visible = True
        General.CurrentPanel.Pnl_strain_calibration._load()
        General.CurrentPanel.TabControl2.SelectedIndex = 0
        General.CurrentPanel.TabControl1.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Toggles advanced options from the menu check: a checked item hides them and unchecks itself,
    ''' and an unchecked item shows them and checks itself.
    ''' </summary>
    Public Sub ASCII_D5240T_AdvOptions(ByVal sender As Object)

        If FormMain.MN_AdvancedOptions_D5240T.Checked Then
            General.CurrentPanel.Advanced_options(False)
            FormMain.MN_AdvancedOptions_D5240T.Checked = False
        Else
            If FormMain.MN_AdvancedOptions_D5240T.Checked = False Then
                General.CurrentPanel.Advanced_options(True)
                FormMain.MN_AdvancedOptions_D5240T.Checked = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' The maintenance panel is shown and loaded. The main menu and the Read and Write buttons are
    ''' disabled here and not re-enabled anywhere in this class.
    ''' </summary>
    Public Sub ASCII_D5254S_AdvOptions(ByVal sender As Object)

        General.CurrentPanel.PNL_MAINTENANCE.BringToFront()
        General.CurrentPanel.PNL_MAINTENANCE.visible = True
        General.CurrentPanel.PNL_MAINTENANCE._LOAD()
        FormMain.MN_Main.Enabled = False
        FormMain.BT_Read.Enabled = False
        FormMain.BT_Write.Enabled = False

    End Sub

    'A1
    Public Sub ASCII_D5254S_Ack1(ByVal sender As Object)

        ' The acknowledgement goes straight to the panel; no menu state or change flag is touched.
        General.CurrentPanel.ACK_ALRM1()

    End Sub

    'A2
    Public Sub ASCII_D5254S_Ack2(ByVal sender As Object)

        ' Same as ASCII_D5254S_Ack1, for the second alarm.
        General.CurrentPanel.ACK_ALRM2()

    End Sub

    ''' <summary>
    ''' Switches the form to a new model offline. It returns False only when a model is active and
    ''' the user declines the reset; by then only CommunicationType has changed. On True, the sender
    ''' is the only checked item in its owner, D5000ModelIndex is DeviceType, ModuleFileName is
    ''' empty and BarrierModel holds DeviceName.
    ''' </summary>
    Private Function OffLine_Cfg(ByVal DeviceName As String, ByVal sender As Object, ByVal DeviceType As CommonDll.General.ModelTypes, ByVal Pnl As Object, ByVal softCode As UShort) As Boolean

        ' CommunicationType is set before the prompt, so it stays ASCII even when the reset is
        ' declined.
        General.CommunicationType = General.CommunicationEnum.ASCII

        ' An index of 0 means no model is loaded yet, so the first selection is not asked about.
        If CommonDll.General.D5000ModelIndex > 0 Then
            If Not CommonDll.ASCII.MsgYesNo("Configuration will be reset to " & DeviceName & " Default!" & vbCrLf & " Proceed?") Then
                OffLine_Cfg = False
                Exit Function
            End If
            ' The old panel is removed from the form and disposed before the reference is cleared,
            ' so the new panel can take its place below.
            FormMain.Controls.Remove(General.CurrentPanel)
            If General.CurrentPanel IsNot Nothing Then General.CurrentPanel.Dispose()
            General.CurrentPanel = Nothing
        End If

        ' Assigning from Object compiles only with Option Strict Off. A sender that is not a
        ' ToolStripMenuItem raises InvalidCastException here.
        Dim itm As ToolStripMenuItem = sender
        FormMain.ModuleItemsUncheck(itm.Owner)
        itm.Checked = True
        CommonDll.General.D5000ModelIndex = DeviceType
        CommonDll.General.ModuleFileName = ""

        ' The supplied panel is used only when no panel is current. If the index was 0 and a panel
        ' still exists, that panel is kept and Pnl is unused.
        If General.CurrentPanel Is Nothing Then
            General.CurrentPanel = Pnl
        End If

        General.CurrentPanel.BorderStyle = BorderStyle.Fixed3D
        ' The softCode argument is kept in General.CurrentSoftCode. The settings routines in this
        ' class pick their files by ModuleInfo.softcode instead.
        General.CurrentSoftCode = softCode

        CommonDll.General.BarrierModel = DeviceName
        FormMain.ResizeFunction(General.CurrentPanel)
        OffLine_Cfg = True

    End Function

End Class
