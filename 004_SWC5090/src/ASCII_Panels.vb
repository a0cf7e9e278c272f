' Chooses and builds the configuration panel for the connected module, using the instrument,
' option and software codes held in ModuleInfo. Pnl_Revision checks the revision and tears down
' the panel in CurrentPanel. It then dispatches on the instrument code to one private builder and
' finishes with FormMain.MainPanelSetup. Each builder creates a panel only while CurrentPanel is
' Nothing, then adds it, sizes it and loads data through FormMain.FromSource with the caller's
' ReadFrom value. Pnl_Write sets the same shared D5000ModelIndex and BarrierModel without building
' a panel, and reports whether FileSource succeeded.
Imports CommonDll

Public Class ASCII_Panels
    'ReadFrom =Serial Or File
    Public Function Pnl_Revision(ByVal ReadFrom As String) As Boolean
        ' D5000ModelIndex is set before the revision check, so it changes even when the function
        ' goes on to return False.
        D5000ModelIndex = ModuleInfo.instcode.value
        ' A failed check returns False before the old panel is removed, so the panel already on
        ' screen stays in place.
        If Not Read_RevisionCheck(ModuleInfo.softcode.value) Then
            Pnl_Revision = False
            Exit Function
        End If
        ' The old panel is removed, disposed and cleared first. Every builder below creates a
        ' panel only while CurrentPanel is Nothing, so without this step the previous panel would
        ' be kept.
        FormMain.Controls.Remove(CurrentPanel)
        If CurrentPanel IsNot Nothing Then
            CurrentPanel.Dispose()
        End If
        CurrentPanel = Nothing
        FormMain.Refresh()

        ' An instrument code outside 1 to 12 matches no case. No panel is built and BarrierModel
        ' keeps its previous value, yet MainPanelSetup still runs and True is returned.
        Select Case ModuleInfo.instcode.value
            Case 1
                BarrierModel = "D5293S"
                ' D5293S, D5294S and D5295S share one builder. The instrument code (1, 2 or 8) is
                ' passed along so the panel can be configured through Pnl_Cfg.
                D5293S_D5294S_D5295S_Panels(ReadFrom, 1)
            Case 2
                BarrierModel = "D5294S"
                D5293S_D5294S_D5295S_Panels(ReadFrom, 2)
            Case 3
                BarrierModel = "D5072S\D6072S"
                ' For option code 1 the builder replaces this BarrierModel with the D5072S-087
                ' name.
                D5072S_Panel(ReadFrom)
            Case 4
                BarrierModel = "D5072D\D6072D"
                D5072D_Panel(ReadFrom)
            Case 5
                BarrierModel = "D5273S\D6273S"
                D5273S_Panel(ReadFrom)
            Case 6
                BarrierModel = "D5231E\D6231E"
                D5231E_Panel(ReadFrom)
            Case 7
                BarrierModel = "D5240T"
                D5240T_Panel(ReadFrom)
            Case 8
                BarrierModel = "D5295S"
                D5293S_D5294S_D5295S_Panels(ReadFrom, 8)
            Case 9
                BarrierModel = "D5263S"
                D5263S_Panel(ReadFrom)
            Case 10
                BarrierModel = "D5264S"
                D5264S_Panel(ReadFrom)
            Case 11
                BarrierModel = "D5254S\D6254S"
                D5254S_Panel(ReadFrom)
            Case 12
                BarrierModel = "D5212Q"
                D5212Q_Panel(ReadFrom)
        End Select
        FormMain.MainPanelSetup()

        Return True
    End Function

    Public Function Pnl_Write(ByVal ReadFrom As String) As Boolean
        ' Any ReadFrom other than exactly "File" refreshes the software code from the serial link
        ' before it is checked. For a file, the value already in ModuleInfo is used.
        If ReadFrom <> "File" Then
            ModuleInfo.softcode.ReadFromSerial()
        End If
        ' This uses RevisionCheck, while Pnl_Revision uses Read_RevisionCheck. On failure,
        ' D5000ModelIndex and BarrierModel are left unchanged.
        If Not RevisionCheck(ModuleInfo.softcode.value) Then
            Pnl_Write = False
            Exit Function
        End If
        D5000ModelIndex = ModuleInfo.instcode.value
        Select Case ModuleInfo.instcode.value
            Case 1
                BarrierModel = "D5293S"
            Case 2
                BarrierModel = "D5294S"
            Case 3
                ' For instrument code 3 the option code picks the name: 0 gives the standard name,
                ' 1 gives the -087 name, and any other value leaves BarrierModel as it was.
                If ModuleInfo.optcode.value = 0 Then
                    BarrierModel = "D5072S\D6072S"

                End If
                If ModuleInfo.optcode.value = 1 Then ' 's 087
                    BarrierModel = "D5072S-087"
                End If
            Case 4
                BarrierModel = "D5072D\D6072D"
            Case 5
                BarrierModel = "D5273S\D6273S"
            Case 6
                BarrierModel = "D5231E\D6231E"
            Case 7
                BarrierModel = "D5240T"
            Case 8
                BarrierModel = "D5295S"
            Case 9
                BarrierModel = "D5263S"
            Case 10
                BarrierModel = "D5264S"
            Case 11
                BarrierModel = "D5254S\D6254S"
            Case 12
                BarrierModel = "D5212Q"
        End Select

        ' No panel is rebuilt here, so the outcome rests only on FileSource for the same ReadFrom.
        If Not FileSource(ReadFrom) Then
            Pnl_Write = False
            Exit Function
        End If
        Pnl_Write = True
    End Function

    ''' <summary>
    ''' The option code chooses between the standard and -087 variants, each with its own panel
    ''' class and BarrierModel.
    ''' </summary>
    Private Sub D5072S_Panel(ByVal ReadFrom As String)
        If ModuleInfo.optcode.value = 0 Then
            BarrierModel = "D5072S\D6072S"
            If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 0 Then
                CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)
            End If
            ' Every revision opens the Rev3 panel. Each test also requires CurrentPanel to be
            ' Nothing, so the first match wins and at most one panel is created.
            If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 1 Then
                CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)
            End If
            If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 2 Then
                CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)
            End If

            If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 3 Then
                CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)
            End If
        Else
            ' Example: instrument code 3 with option code 1 first gets D5072S\D6072S in
            ' Pnl_Revision, and then this line replaces it with D5072S-087.
            BarrierModel = "D5072S-087"
            ' Softcodes 1 and 2 open the -087 Rev3 panel.
            If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 1 Then
                CurrentPanel = New D5072SD_087_Rev3.Pnl_D5072SD_087_Rev3(FormMain)
            End If
            If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 2 Then
                CurrentPanel = New D5072SD_087_Rev3.Pnl_D5072SD_087_Rev3(FormMain)
            End If
        End If
        If Not CurrentPanel.ToString().Contains("Pnl_5072S_087_Rev0") And Not CurrentPanel.ToString().Contains("Pnl_5072S_087_Rev1") Then

        End If
        ' The panel is added to the form, then sized, then filled from ReadFrom.
        AddPanel()
        FormMain.ResizeFunction(CurrentPanel)
        FormMain.FromSource(ReadFrom)

        ' In debug mode the first two D5000 tab pages, indices 0 and 1, are shown.
        If DebugMode Then
            CurrentPanel.UnHideTabPageD5000(0)
            CurrentPanel.UnHideTabPageD5000(1)
        End If
    End Sub

    ''' <summary>
    ''' The dual D5072D reuses the D5072 Rev3 panel class.
    ''' </summary>
    Private Sub D5072D_Panel(ByVal ReadFrom As String)
        ' This uses the same revision mapping as the standard D5072S: 0 to 3 open the Rev3 panel.
        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 0 Then
            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)
        End If
        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 1 Then
            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)
        End If
        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 2 Then
            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)
        End If

        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 3 Then
            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)
        End If

        AddPanel()
        FormMain.ResizeFunction(CurrentPanel)
        FormMain.FromSource(ReadFrom)

        If DebugMode Then
            CurrentPanel.UnHideTabPageD5000(0)
            CurrentPanel.UnHideTabPageD5000(1)
        End If

    End Sub
    ''' <summary>
    ''' The D5273S reuses the D5072 Rev3 panel class for software codes 0 to 3, the same class the
    ''' D5072S and D5072D use.
    ''' </summary>
    Private Sub D5273S_Panel(ByVal ReadFrom As String) ' NO PCB  FILE FOR THIS REV04 MODULE USED REV03 PCBs
        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 0 Then
            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)
        End If
        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 1 Then
            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)
        End If
        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 2 Then
            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)
        End If

        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 3 Then
            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)
        End If


        AddPanel()
        FormMain.ResizeFunction(CurrentPanel)
        FormMain.FromSource(ReadFrom)
        If DebugMode Then
            CurrentPanel.UnHideTabPageD5000(0)
            CurrentPanel.UnHideTabPageD5000(1)
        End If

    End Sub

    Private Sub D5212Q_Panel(ByVal ReadFrom As String)

        ' Firmware revisions 0 and 1 open the Rev1 panel.
        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 0 Then
            CurrentPanel = New D5212Q_Rev1.Pnl_D5212Q_Rev1(FormMain)
        End If
        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 1 Then
            CurrentPanel = New D5212Q_Rev1.Pnl_D5212Q_Rev1(FormMain)
        End If

        AddPanel()
        ' In the test phase the panel is hidden right after it is added, and FromSource still runs
        ' on it below.
        If TestPhase Then
            CurrentPanel.visible = False
        End If

        FormMain.ResizeFunction(CurrentPanel)
        FormMain.FromSource(ReadFrom)
        ' Tab_Visibility is called only after FromSource has loaded data into the panel.
        CurrentPanel.Tab_Visibility()
        If (DebugMode) Then
            CurrentPanel.UnHideTabPageD5212Q(0)
        End If

    End Sub
    ''' <summary>
    ''' Only software code 0 is mapped, to the Rev6 panel class.
    ''' </summary>
    Private Sub D5231E_Panel(ByVal ReadFrom As String)

        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 0 Then
            CurrentPanel = New D5231_Rev6.Pnl_5231(FormMain)
        End If

        AddPanel()


        FormMain.ResizeFunction(CurrentPanel)
        FormMain.FromSource(ReadFrom)
        If DebugMode Then
            CurrentPanel.UnHideTabPageD5231E(0)
        End If


    End Sub

    ''' <summary>
    ''' Only software code 0 is mapped, to the Rev0 panel class. Debug mode unhides a single tab
    ''' page.
    ''' </summary>
    Private Sub D5240T_Panel(ByVal ReadFrom As String)

        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 0 Then
            CurrentPanel = New D5240T_Rev0.Pnl_5240T(FormMain)
        End If

        AddPanel()


        FormMain.ResizeFunction(CurrentPanel)
        FormMain.FromSource(ReadFrom)
        If DebugMode Then
            CurrentPanel.UnHideTabPageD5240T(0)
        End If


    End Sub
    ''' <summary>
    ''' Only software code 0 is mapped. Like D5212Q, this builder hides the panel during the test
    ''' phase and calls Tab_Visibility after loading, but it has no debug-mode tab handling.
    ''' </summary>
    Private Sub D5254S_Panel(ByVal ReadFrom As String)

        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 0 Then
            CurrentPanel = New D5254S_Rev4.Pnl_D5254S_Rev4(FormMain)
        End If

        AddPanel()

        If TestPhase Then
            CurrentPanel.visible = False
        End If

        FormMain.ResizeFunction(CurrentPanel)
        FormMain.FromSource(ReadFrom)
        CurrentPanel.Tab_Visibility()
    End Sub
    ''' <summary>
    ''' Software codes 0, 2 and 3 all open the Rev0 panel class, and code 1 is not mapped.
    ''' </summary>
    Private Sub D5263S_Panel(ByVal ReadFrom As String)

        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 0 Then
            CurrentPanel = New D5263S_Rev0.Pnl_5263_Rev0(FormMain)
        End If
        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 2 Then
            CurrentPanel = New D5263S_Rev0.Pnl_5263_Rev0(FormMain)
        End If
        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 3 Then
            CurrentPanel = New D5263S_Rev0.Pnl_5263_Rev0(FormMain)
        End If
        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)
        FormMain.FromSource(ReadFrom)
        If DebugMode Then

            CurrentPanel.UnHideTabPageD5263S(0)
        End If


    End Sub

    ''' <summary>
    ''' This follows the D5263S mapping with the D5264S panel class, so software code 1 is not
    ''' mapped here either.
    ''' </summary>
    Private Sub D5264S_Panel(ByVal ReadFrom As String)

        ' Revisions 0, 2 and 3 open the Rev1_2 panel.
        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 0 Then
            CurrentPanel = New D5264S_Rev1_2.Pnl_5264_Rev1_2(FormMain)
        End If
        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 2 Then
            CurrentPanel = New D5264S_Rev1_2.Pnl_5264_Rev1_2(FormMain)
        End If
        If CurrentPanel Is Nothing And ModuleInfo.softcode.value = 3 Then
            CurrentPanel = New D5264S_Rev1_2.Pnl_5264_Rev1_2(FormMain)
        End If
        AddPanel()


        FormMain.ResizeFunction(CurrentPanel)
        FormMain.FromSource(ReadFrom)
        If DebugMode Then
            CurrentPanel.UnHideTabPageD5264S(0)
        End If


    End Sub

    ''' <summary>
    ''' InstCd is the instrument code (1, 2 or 8) passed by Pnl_Revision, and it is handed to
    ''' Pnl_Cfg.
    ''' </summary>
    Private Sub D5293S_D5294S_D5295S_Panels(ByVal ReadFrom As String, ByVal InstCd As Integer)

        ' Every listed software code opens the same Rev2 panel class. Codes 1 and 2 also expose
        ' advanced-option menus and call Pnl_Cfg. Code 0 leaves the menus untouched and skips
        ' Pnl_Cfg.
        Select Case ModuleInfo.softcode.value
            Case 0
                If CurrentPanel Is Nothing Then
                    CurrentPanel = New D5293S_94S_95S_Rev2.Pnl_D5293S_94S_95S_rev2(FormMain)
                End If
            Case 1
                If CurrentPanel Is Nothing Then
                    CurrentPanel = New D5293S_94S_95S_Rev2.Pnl_D5293S_94S_95S_rev2(FormMain)
                End If
                FormMain.MN_AdvancedOptions.Visible = True
                FormMain.MN_AdvancedOptions.Enabled = True
                FormMain.MN_Auto.Visible = True
                FormMain.MN_Hysteresis.Visible = True

                CurrentPanel.Pnl_Cfg(InstCd)
            Case 2
                If CurrentPanel Is Nothing Then
                    CurrentPanel = New D5293S_94S_95S_Rev2.Pnl_D5293S_94S_95S_rev2(FormMain)
                End If
                FormMain.MN_AdvancedOptions.Visible = True
                FormMain.MN_AdvancedOptions.Enabled = True
                FormMain.MN_Auto.Visible = True
                ' Example: for software code 2 the net result is AdvancedOptions visible and
                ' enabled, with Hysteresis and Auto hidden. Auto ends up hidden because the
                ' assignment two lines below overrides the earlier one.
                FormMain.MN_Hysteresis.Visible = False
                FormMain.MN_Auto.Visible = False
                CurrentPanel.Pnl_Cfg(InstCd)
        End Select

        ' Here data is loaded and the panel sized before AddPanel runs, the reverse of the order
        ' used by the other builders.
        FormMain.FromSource(ReadFrom)
        FormMain.ResizeFunction(CurrentPanel)
        AddPanel()

        ' Debug mode unhides only the first D5200 tab page, index 0.
        If DebugMode Then
            CurrentPanel.UnHideTabPageD5200(0)
        End If

    End Sub
End Class
