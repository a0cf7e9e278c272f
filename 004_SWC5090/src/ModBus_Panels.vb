' Picks, builds and shows the configuration panel that matches the connected barrier or HART
' multiplexer. The Revision functions read instCode and optCode from ModbusInfo2 (group 1) or
' ModbusInfo3 (group 2), discard the shared CurrentPanel and set BarrierModel, then call one
' builder Sub. Each builder uses swCode to choose a panel class, adds and sizes the panel, loads
' it through FormMain.FromSource and, in debug mode, reveals extra tab pages. The Write functions
' gate on RevisionCheck, set D5000ModelIndex and BarrierModel the same way without touching any
' panel, then hand off to FileSource. Every builder creates a panel only while CurrentPanel is
' Nothing, so the Revision functions must clear it first.
Imports CommonDll.General

''' <summary>
''' Declares no fields of its own; every member works on the shared CurrentPanel, FormMain,
''' BarrierModel, D5000ModelIndex and ModbusInfo objects.
''' </summary>
Public Class ModBus_Panels

#Region "Group 1 D5060S, D5072D, D5072S, D5273S, D5264S, D5263S, D5231E, D5232Q, D5233Q, D5274S"


    ''' <summary>
    ''' ReadFrom is passed unchanged to the chosen builder and on to FormMain.FromSource. Always
    ''' returns True, even when instCode or optCode match no case and no panel is built;
    ''' MainPanelSetup still runs in that case.
    ''' </summary>
    Public Function Pnl_Revision_Group1(ReadFrom As String) As Boolean
        '----------------------------------------------------------------------------------------------------

        D5000ModelIndex = ModbusInfo2.instCode.value

        ' The old panel is taken off the form's Controls before Dispose, so the form does not keep
        ' holding a disposed control.
        FormMain.Controls.Remove(CurrentPanel)
        If CurrentPanel IsNot Nothing Then CurrentPanel.Dispose()

        ' Clearing the reference is required. Every builder creates a panel only while
        ' CurrentPanel Is Nothing, so a leftover reference to the disposed panel would make it
        ' skip building a new one.
        CurrentPanel = Nothing
        FormMain.Refresh()

        Select Case ModbusInfo2.instCode.value

            Case 21
                BarrierModel = "D5060S"
                D5060S_Panel(ReadFrom)

            ' Both optCode 0 and optCode 5 reach D5072D_Panel, which sets BarrierModel itself.
            ' With optCode 5 the value set here is therefore overwritten, and BarrierModel ends as
            ' "D5072D\D6072D, D5072D-099\D6072D-099". optCode 2, 3 or any other value builds no
            ' panel.
            Case 4 'D5072D
                If ModbusInfo2.optCode.value = 0 Then
                    BarrierModel = "D5072D\D6072D, D5072D-099\D6072D-099"
                    D5072D_Panel(ReadFrom)
                End If
                If ModbusInfo2.optCode.value = 1 Then
                    BarrierModel = "D5072D-087\D6072D-087"
                    D5072D_087_Panel(ReadFrom)
                End If
                If ModbusInfo2.optCode.value = 4 Then
                    BarrierModel = "D5072D-096\D6072D-096"
                    D5072D_096_Panel(ReadFrom)
                End If
                If ModbusInfo2.optCode.value = 5 Then
                    BarrierModel = "D5072D-099\D6072D-099"
                    D5072D_Panel(ReadFrom)
                End If

            ' Same mapping as D5072D. optCode 5 also ends with the combined D5072S name, because
            ' D5072S_Panel overwrites BarrierModel.
            Case 3 'D5072S
                If ModbusInfo2.optCode.value = 0 Then
                    BarrierModel = "D5072S\D6072S, D5072S-099\D6072S-099"
                    D5072S_Panel(ReadFrom)
                End If
                If ModbusInfo2.optCode.value = 1 Then
                    BarrierModel = "D5072S-087\D6072S-087"
                    D5072S_087_Panel(ReadFrom)
                End If
                If ModbusInfo2.optCode.value = 4 Then
                    BarrierModel = "D5072S-096\D6072S-096"
                    D5072S_096_Panel(ReadFrom)
                End If
                If ModbusInfo2.optCode.value = 5 Then
                    BarrierModel = "D5072S-099\D6072S-099"
                    D5072S_Panel(ReadFrom)
                End If

            ' D5273S, D5264S, D5263S and D5274S build a panel only for optCode 0. Any other option
            ' leaves BarrierModel unchanged and the form without a panel.
            Case 5 'D5273S
                If ModbusInfo2.optCode.value = 0 Then
                    BarrierModel = "D5273S\D6273S"
                    D5273S_Panel(ReadFrom)
                End If

            Case 10 'D5264S
                If ModbusInfo2.optCode.value = 0 Then
                    BarrierModel = "D5264S\D6264S"
                    D5264S_Panel(ReadFrom)
                End If

            Case 9 'D5263S
                If ModbusInfo2.optCode.value = 0 Then
                    BarrierModel = "D5263S"
                    D5263S_Panel(ReadFrom)
                End If

            ' This case and the next two, like case 21, ignore optCode entirely.
            Case 6 'D5231E
                BarrierModel = "D5231E"
                D5231E_Panel(ReadFrom)

            Case 16 'D5232Q
                BarrierModel = "D5232Q"
                D5232Q_Panel(ReadFrom)

            Case 17 'D5233Q
                BarrierModel = "D5233Q"
                D5233Q_Panel(ReadFrom)

            Case 20 'D5274S
                If ModbusInfo2.optCode.value = 0 Then
                    BarrierModel = "D5274S"
                    D5274S_Panel(ReadFrom)
                End If

        End Select


        ' Runs whether or not a panel was built, after BarrierModel has been set.
        FormMain.MainPanelSetup()

        Return True

    End Function

#End Region

#Region "Group 2 D5700, D5706"

    ''' <summary>
    ''' Same flow as group 1, but keyed on ModbusInfo3. Only instCode 13 builds a panel, yet True is
    ''' returned for any other code as well.
    ''' </summary>
    Public Function Pnl_Revision_Group2(ReadFrom As String) As Boolean
        '----------------------------------------------------------------------------------------------------
        D5000ModelIndex = ModbusInfo3.instCode.value


        FormMain.Controls.Remove(CurrentPanel)
        If CurrentPanel IsNot Nothing Then CurrentPanel.Dispose()

        CurrentPanel = Nothing
        FormMain.Refresh()

        Select Case ModbusInfo3.instCode.value

            Case 13
                BarrierModel = "Hart multiplexer modem 5700/5700-110"
                D5700_Panel(ReadFrom)

        End Select

        FormMain.MainPanelSetup()

        Return True

    End Function

#End Region

#Region "Check write group 1 models"

    ''' <summary>
    ''' ReadFrom must equal "File" to skip the device read of swCode; any other value reads it with
    ''' Read(1). Unlike the Revision functions, this leaves CurrentPanel alone. Returns False if
    ''' RevisionCheck or FileSource fails, and True otherwise.
    ''' </summary>
    Public Function Pnl_Write_Group1(ReadFrom As String) As Boolean

        '------------------------------------------
        ' Read SW code from the device if not from file
        '------------------------------------------
        If ReadFrom <> "File" Then ModbusInfo2.swCode.Read(1)

        '------------------------------------------
        ' Check revision of SW model 
        '------------------------------------------
        If RevisionCheck(ModbusInfo2.swCode.value) = False Then Return False

        ' D5000ModelIndex is updated only after the revision check passes; a failed check returns
        ' with it unchanged.
        D5000ModelIndex = ModbusInfo2.instCode.value
        Select Case D5000ModelIndex

            ' optCode values other than 0, 1, 4 and 5 leave BarrierModel as it was.
            Case 3
                Select Case ModbusInfo2.optCode.value
                    Case 0
                        BarrierModel = "D5072S\D6072S, D5072S-099\D6072S-099"
                    Case 1
                        BarrierModel = "D5072S-087\D6072S-087"
                    Case 4
                        BarrierModel = "D5072S-096\D6072S-096"
                    Case 5
                        BarrierModel = "D5072S-099\D6072S-099"
                End Select
            Case 4
                Select Case ModbusInfo2.optCode.value
                    Case 0
                        BarrierModel = "D5072D\D6072D, D5072D-099\D6072D-099"
                    Case 1
                        BarrierModel = "D5072D-087\D6072D-087"
                    Case 4
                        BarrierModel = "D5072D-096\D6072D-096"
                    Case 5
                        BarrierModel = "D5072D-099\D6072D-099"
                End Select
            Case 10
                BarrierModel = "D5264S\D6264S"
            Case 6
                ' Here BarrierModel gets the paired D5/D6 names for 5231E, 5232Q and 5233Q, while
                ' the Revision path sets only the D5 name. The stored value therefore depends on
                ' which function ran last.
                BarrierModel = "D5231E\D6231E"
            Case 16
                BarrierModel = "D5232Q\D6232Q"
            Case 17
                BarrierModel = "D5233Q\D6233Q"
            Case 20
                BarrierModel = "D5274S"
            Case 21
                BarrierModel = "D5060S"
            ' instCodes 5, 18 and 19, and any code not listed (9 among them), keep the previous
            ' BarrierModel but still go on to FileSource.
            Case 5
            Case 18
            Case 19
        End Select

        '------------------------------------------
        ' Start reading config from device/file
        '------------------------------------------


        If FileSource(ReadFrom) = False Then Return False

        Return True

    End Function

#End Region

#Region "Check write group 2 models"

    Public Function Pnl_Write_Group2(ReadFrom As String) As Boolean

        '------------------------------------------
        ' Read SW code from the device if not from file
        '------------------------------------------
        If ReadFrom <> "File" Then ModbusInfo3.swCode.Read(1)

        '------------------------------------------
        ' Check revision of SW model 
        '------------------------------------------
        If RevisionCheck(ModbusInfo3.swCode.value) = False Then Return False

        ' Only instCode 13 sets BarrierModel; other codes keep the previous value and still
        ' proceed to FileSource.
        D5000ModelIndex = ModbusInfo3.instCode.value

        Select Case D5000ModelIndex

            Case 13
                BarrierModel = "Hart multiplexer modem 5700/5700-110"

        End Select

        '------------------------------------------
        ' Start reading config from device/file
        '------------------------------------------


        If FileSource(ReadFrom) = False Then Return False


        Return True

    End Function

#End Region

#Region "Group 2 Pnl rev D5700"

    ''' <summary>
    ''' There is no swCode check here: a new Rev2 panel is built whenever CurrentPanel is Nothing,
    ''' whatever the firmware revision. BarrierModel repeats the value the caller already set.
    ''' </summary>
    Private Sub D5700_Panel(ReadFrom As String)

        BarrierModel = "Hart multiplexer modem 5700/5700-110"

        If CurrentPanel Is Nothing Then
            CurrentPanel = New D5700_Rev2.Pnl_D5700_Rev2(FormMain)
        End If

        ' As in every builder, the panel is added and sized before FormMain.FromSource runs, and
        ' the debug tab pages are revealed last.
        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)

        FormMain.FromSource(ReadFrom)

        DebugMode_D5700()

    End Sub

#End Region

#Region "Group 1 Pnl rev D5072_73"

    ''' <summary>
    ''' Builds the same D5072_73 Rev3 panel class as D5072S_Panel and D5273S_Panel. These builders
    ''' differ only in the BarrierModel text and in which swCodes they accept.
    ''' </summary>
    Private Sub D5072D_Panel(ReadFrom As String)

        ' Overwrites whatever the dispatcher set, which is why optCode 5 ends with this combined
        ' name.
        BarrierModel = "D5072D\D6072D, D5072D-099\D6072D-099"

        ' Each check also needs CurrentPanel to be Nothing, so the first matching swCode builds
        ' the panel and the later checks are skipped. swCode 3, 4 and 5 give Rev3. Any other
        ' swCode builds nothing.
        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 3 Then

            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)

        End If

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 4 Then

            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)

        End If

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 5 Then

            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)

        End If

        ' If swCode is outside 3 to 5, CurrentPanel is still Nothing when it reaches AddPanel and
        ' ResizeFunction.
        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)


        FormMain.FromSource(ReadFrom)


        DebugMode_D5072()

    End Sub

#End Region

#Region "Group 1 Pnl rev D5072D_087"

    ''' <summary>
    ''' Shares the D5072SD_087 Rev3 class with D5072S_087_Panel and uses the two-page debug view.
    ''' </summary>
    Private Sub D5072D_087_Panel(ReadFrom As String)

        BarrierModel = "D5072D-087\D6072D-087"

        ' swCode 3, 4 and 5 map to the -087 Rev3 panel. Any other swCode builds
        ' nothing.
        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 3 Then

            CurrentPanel = New D5072SD_087_Rev3.Pnl_D5072SD_087_Rev3(FormMain)

        End If

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 4 Then

            CurrentPanel = New D5072SD_087_Rev3.Pnl_D5072SD_087_Rev3(FormMain)

        End If

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 5 Then

            CurrentPanel = New D5072SD_087_Rev3.Pnl_D5072SD_087_Rev3(FormMain)

        End If

        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)


        FormMain.FromSource(ReadFrom)


        DebugMode_D5072_087_096()

    End Sub

#End Region

#Region "Group 1 Pnl rev D5072D_096"

    ''' <summary>
    ''' Same flow as the -087 builder, but with the D5072SD_096 Rev5 class, which D5072S_096_Panel
    ''' also uses.
    ''' </summary>
    Private Sub D5072D_096_Panel(ReadFrom As String)

        BarrierModel = "D5072D-096\D6072D-096"

        ' swCode 3, 4 and 5 map to the -096 Rev5 panel. Any other swCode builds
        ' nothing.
        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 3 Then

            CurrentPanel = New D5072SD_096_Rev5.Pnl_D5072SD_096_Rev5(FormMain)

        End If

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 4 Then

            CurrentPanel = New D5072SD_096_Rev5.Pnl_D5072SD_096_Rev5(FormMain)

        End If

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 5 Then

            CurrentPanel = New D5072SD_096_Rev5.Pnl_D5072SD_096_Rev5(FormMain)

        End If

        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)


        FormMain.FromSource(ReadFrom)

        DebugMode_D5072_087_096()

    End Sub

#End Region

#Region "Group 1 Pnl rev D5072S"

    ''' <summary>
    ''' swCode 3, 4 and 5 each give the D5072_73 Rev3 panel, and other codes build nothing. In debug
    ''' mode, tab pages 0 to 2 are revealed.
    ''' </summary>
    Private Sub D5072S_Panel(ReadFrom As String)

        BarrierModel = "D5072S\D6072S, D5072S-099\D6072S-099"

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 3 Then

            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)

        End If

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 4 Then

            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)

        End If

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 5 Then

            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)

        End If

        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)

        FormMain.FromSource(ReadFrom)

        DebugMode_D5072()

    End Sub

#End Region

#Region "Group 1 Pnl rev D5072S_087"

    ''' <summary>
    ''' Maps swCode 3 to 5 to the shared -087 Rev3 class; debug mode reveals pages 0 and 1 only.
    ''' </summary>
    Private Sub D5072S_087_Panel(ReadFrom As String)

        BarrierModel = "D5072S-087\D6072S-087"

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 3 Then

            CurrentPanel = New D5072SD_087_Rev3.Pnl_D5072SD_087_Rev3(FormMain)

        End If

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 4 Then

            CurrentPanel = New D5072SD_087_Rev3.Pnl_D5072SD_087_Rev3(FormMain)

        End If

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 5 Then

            CurrentPanel = New D5072SD_087_Rev3.Pnl_D5072SD_087_Rev3(FormMain)

        End If

        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)

        FormMain.FromSource(ReadFrom)

        DebugMode_D5072_087_096()

    End Sub

#End Region

#Region "Group 1 Pnl rev D5072S_096"

    ''' <summary>
    ''' Maps swCode 3 to 5 to the shared -096 Rev5 class; other codes build nothing.
    ''' </summary>
    Private Sub D5072S_096_Panel(ReadFrom As String)

        BarrierModel = "D5072S-096\D6072S-096"

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 3 Then

            CurrentPanel = New D5072SD_096_Rev5.Pnl_D5072SD_096_Rev5(FormMain)

        End If

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 4 Then

            CurrentPanel = New D5072SD_096_Rev5.Pnl_D5072SD_096_Rev5(FormMain)

        End If

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 5 Then

            CurrentPanel = New D5072SD_096_Rev5.Pnl_D5072SD_096_Rev5(FormMain)

        End If

        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)

        FormMain.FromSource(ReadFrom)

        DebugMode_D5072_087_096()

    End Sub

#End Region

#Region "Group 1 Pnl rev D5264S"

    ''' <summary>
    ''' Only swCode 4 and 5 build the Rev6 panel; swCode 3 and any other value build nothing.
    ''' </summary>
    Private Sub D5264S_Panel(ReadFrom As String)

        BarrierModel = "D5264S\D6264S"

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 4 Then

            CurrentPanel = New D5264S_Rev6.Pnl_5264_Rev6(FormMain)

        End If

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 5 Then

            CurrentPanel = New D5264S_Rev6.Pnl_5264_Rev6(FormMain)

        End If

        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)

        FormMain.FromSource(ReadFrom)

        ' Debug mode uses the panel's own UnHideTabPageD5264S rather than the shared DebugMode
        ' helpers, and reveals page 0 only.
        If DebugMode Then

            CurrentPanel.UnHideTabPageD5264S(0)

        End If

    End Sub

#End Region

#Region "Group 1 Pnl rev D5263S"

    ''' <summary>
    ''' Does not set BarrierModel; it keeps the "D5263S" value set by Pnl_Revision_Group1. Only
    ''' swCode 4 builds the Rev1 panel.
    ''' </summary>
    Private Sub D5263S_Panel(ReadFrom As String)

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 4 Then

            CurrentPanel = New D5263S_Rev1.Pnl_5263_Rev1(FormMain)

        End If


        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)

        FormMain.FromSource(ReadFrom)

        If DebugMode Then

            CurrentPanel.UnHideTabPageD5263S(0)

        End If

    End Sub

#End Region

#Region "Group 1 Pnl rev D5273S"

    ''' <summary>
    ''' Sets BarrierModel itself, and in debug mode reveals pages 0 to 2 through DebugMode_D5072, as
    ''' the D5072 builders do.
    ''' </summary>
    Private Sub D5273S_Panel(ReadFrom As String)

        BarrierModel = "D5273S\D6273S"

        ' swCode 3 has no panel here, unlike D5072S. Codes 4 and 5 reuse the D5072 Rev3 panel.
        If ModbusInfo2.swCode.value = 4 AndAlso CurrentPanel Is Nothing Then

            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)

        End If

        If ModbusInfo2.swCode.value = 5 AndAlso CurrentPanel Is Nothing Then

            CurrentPanel = New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain)

        End If


        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)

        FormMain.FromSource(ReadFrom)

        DebugMode_D5072()

    End Sub

#End Region

#Region "Group 1 Pnl rev D5274S"

    ''' <summary>
    ''' No debug-mode tab handling runs for this model, and swCode values other than 0 to 2 build
    ''' nothing.
    ''' </summary>
    Private Sub D5274S_Panel(ReadFrom As String)

        BarrierModel = "D5274S"

        ' swCode 0, 1 and 2 all open the same Rev3 panel.
        If ModbusInfo2.swCode.value = 0 AndAlso CurrentPanel Is Nothing Then

            CurrentPanel = New D5274S_Rev3.Pnl_D5274S_Rev3(FormMain)

        End If

        If ModbusInfo2.swCode.value = 1 AndAlso CurrentPanel Is Nothing Then

            CurrentPanel = New D5274S_Rev3.Pnl_D5274S_Rev3(FormMain)

        End If

        If ModbusInfo2.swCode.value = 2 AndAlso CurrentPanel Is Nothing Then

            CurrentPanel = New D5274S_Rev3.Pnl_D5274S_Rev3(FormMain)

        End If


        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)

        FormMain.FromSource(ReadFrom)

    End Sub

#End Region

#Region "Group 1 Pnl rev D5060S"

    ''' <summary>
    ''' Only swCode 0 builds the Rev0 panel, and there is no debug step.
    ''' </summary>
    Private Sub D5060S_Panel(ReadFrom As String)

        BarrierModel = "D5060S"

        If ModbusInfo2.swCode.value = 0 AndAlso CurrentPanel Is Nothing Then

            CurrentPanel = New D5060S_Rev0.Pnl_D5060S_Rev0(FormMain)

        End If

        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)

        FormMain.FromSource(ReadFrom)

    End Sub

#End Region

#Region "Group 1 Pnl rev D5231_7"

    ''' <summary>
    ''' Does not set BarrierModel; it keeps "D5231E" from the dispatcher. Debug mode reveals page 0
    ''' through UnHideTabPageD5231E.
    ''' </summary>
    Private Sub D5231E_Panel(ReadFrom As String)

        ' swCode 1 and 2 both open the same D5231E panel.
        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 1 Then

            CurrentPanel = New D5231_Rev6.Pnl_5231(FormMain)

        End If

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 2 Then

            CurrentPanel = New D5231_Rev6.Pnl_5231(FormMain)

        End If

        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)

        FormMain.FromSource(ReadFrom)

        If DebugMode Then

            CurrentPanel.UnHideTabPageD5231E(0)

        End If

    End Sub

#End Region

#Region "Group 1 Pnl rev D5232Q"

    ''' <summary>
    ''' For swCode 0 only, builds the D5233Q Rev0 panel class, the same one D5233Q_Panel uses.
    ''' BarrierModel keeps the caller's "D5232Q".
    ''' </summary>
    Private Sub D5232Q_Panel(ReadFrom As String)

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 0 Then

            CurrentPanel = New D5233Q_Rev0.Pnl_5233Q_Rev0(FormMain)

        End If

        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)

        FormMain.FromSource(ReadFrom)

    End Sub

#End Region

#Region "Group 1 Pnl rev D5233Q"

    ''' <summary>
    ''' Only swCode 0 builds a panel, and BarrierModel comes from the caller.
    ''' </summary>
    Private Sub D5233Q_Panel(ReadFrom As String)

        If CurrentPanel Is Nothing And ModbusInfo2.swCode.value = 0 Then

            CurrentPanel = New D5233Q_Rev0.Pnl_5233Q_Rev0(FormMain)

        End If

        AddPanel()

        FormMain.ResizeFunction(CurrentPanel)

        FormMain.FromSource(ReadFrom)

    End Sub

#End Region

#Region "Visualize panels according to Level"
    ''' <summary>
    ''' Expects CurrentPanel to be set, and acts only when SelectedPwd is 1; any other level leaves
    ''' the tab pages as they are. The hide calls run after the unhides, so the configuration, data
    ''' logger and monitor pages end hidden even if the unhides had just revealed them.
    ''' </summary>
    Sub Coll_D5700()

        If SelectedPwd = 1 Then

            CurrentPanel.UnHideTabPageD5000(0)
            CurrentPanel.UnHideTabPageD5000(1)

            CurrentPanel.HideTabPageD5000(CurrentPanel.Tab_Configuration)
            CurrentPanel.HideTabPageD5000(CurrentPanel.Tab_Data_Logger)
            CurrentPanel.HideTabPageD5000(CurrentPanel.Tab_Monitor)


        End If

    End Sub
#End Region

#Region "Debug Mode Visulatization of tabpages"
    ''' <summary>
    ''' Called by D5700_Panel after FromSource. Reveals pages 0 and 1 in debug mode.
    ''' </summary>
    Sub DebugMode_D5700()

        If DebugMode = True Then

            CurrentPanel.UnHideTabPageD5000(0)
            CurrentPanel.UnHideTabPageD5000(1)


        End If

    End Sub

    ''' <summary>
    ''' Used by the D5072D, D5072S and D5273S builders. It adds page 2 on top of the two pages the
    ''' -087/-096 variant reveals.
    ''' </summary>
    Sub DebugMode_D5072()

        If DebugMode = True Then

            CurrentPanel.UnHideTabPageD5000(0)
            CurrentPanel.UnHideTabPageD5000(1)
            CurrentPanel.UnHideTabPageD5000(2)

        End If

    End Sub

    ''' <summary>
    ''' Shared by the four -087 and -096 builders, and reveals pages 0 and 1 only.
    ''' </summary>
    Sub DebugMode_D5072_087_096()

        If DebugMode = True Then

            CurrentPanel.UnHideTabPageD5000(0)
            CurrentPanel.UnHideTabPageD5000(1)

        End If

    End Sub
#End Region

End Class
