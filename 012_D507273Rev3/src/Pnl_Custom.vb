' Edits a custom sensor calibration table of up to 100 points, laid out row-major in the 10x10
' grid dgvCustomC, with one point per temperature from Tmin to Tmax in steps of TStep. The range
' boxes and step combo drive the grid. StepInitialization lists the valid steps, SelectedStep
' opens only the cells in range, and HeaderInitialization labels rows and columns with
' temperatures. Values live in Tbl_Values multiplied by 100, and LoadValues and GetValues move
' them between that array and the grid. Checks validates the table before BT_Save commits it, and
' the load and save buttons read and write the same key=value text format. The property setters
' update the controls themselves, so assigning _Tmin, _Tmax or _TStep also triggers the step-list
' and grid refresh.
Imports CommonDll
Imports CommonDll.General

Public Class Pnl_Custom
    ''' <summary>
    ''' Calibration points in row-major grid order (index = row*10 + column), each cell value
    ''' multiplied by 100. Its 100 entries match the 10x10 grid, though the property setter can
    ''' replace it with an array of another length.
    ''' </summary>
    Private Tbl_Values(99) As Integer
    Private Tmin As Integer
    Private Tmax As Integer
    Private TStep As Integer
    Private MinSpan As Integer
    Private Parent_pnl As Object = Nothing
    ''' <summary>
    ''' Family code 0 to 4, mapped to TC, RTD, VLT, RES and POT by the file loader and by
    ''' getSensFamily.
    ''' </summary>
    Private SensorFamily As UInt16

    ''' <summary>
    ''' Builds the ten columns and ten rows only while the grid is still empty; on later calls it
    ''' returns at once, so the resets below run only the first time. Column headers start as
    ''' 0.0[°C] to 9.0[°C] until HeaderInitialization relabels them.
    ''' </summary>
    Sub initialization()
        Dim Tbl_Vuota(0) As Integer
        If dgvCustomC.Rows.Count = 0 Then
            dgvCustomC.Rows.Clear()
            dgvCustomC.Columns.Clear()
            For k As Integer = 0 To 9
                dgvCustomC.Columns.Add(k, ToStringFormatCustom(k, 1) & "[°C]")
                dgvCustomC.Columns(k).Width = 58
                dgvCustomC.Columns(k).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            For k As Integer = 0 To 9
                dgvCustomC.Rows.Add()
            Next
        Else
            Exit Sub 'EXIT
        End If


        _SensorFamily = 0
        _Tmin = 0
        _Tmax = 1
        ' A one-element array makes LoadValues write only cell (0,0), with 0 / 100 = 0; TBL_Clear
        ' then blanks every cell.
        _Tbl_Values = Tbl_Vuota
        LoadValues()
        ' The step is assigned after Tmin and Tmax so that the setter rebuilds the step list for
        ' the 0..1 range, where step 1 exists and can be selected.
        _TStep = 1
        TBL_Clear()
    End Sub
    ''' <summary>
    ''' Formats a number by scaling it by ten, rounding the magnitude to a whole number,
    ''' left-padding it with zeros to at least ndec+1 digits and inserting a dot before the last
    ''' ndec digits, then restoring the sign. With ndec = 1, 3 gives 30 and then "3.0", 0 gives "0",
    ''' padded to "00" and then "0.0", and -2.5 gives 25, then "2.5", then "-2.5".
    ''' </summary>
    Private Function ToStringFormatCustom(ByVal valueF As Double, ByVal ndec As Integer) As String
        Dim lngTempResult As Long
        Dim negativo As Long
        valueF *= 10
        ' valueF = dividiamo per dieci il valore in ingresso in modo da avere il separatore di decine corretto e 
        '       nel caso del dgv, starà nell'anteprima in modo corretto
        '       Il separatore decimale sarà comunque mantenuto poiché usato nel
        '       nella funzione
        negativo = Math.Sign(valueF)
        lngTempResult = Math.Abs(valueF)
        Dim strTempResult As String
        strTempResult = Convert.ToString(lngTempResult)
        If ndec > 0 Then
            Do While strTempResult.Length < ndec + 1
                strTempResult = "0" + strTempResult
            Loop
            strTempResult = Microsoft.VisualBasic.Left(strTempResult, strTempResult.Length - ndec) _
              & "." & Microsoft.VisualBasic.Mid(strTempResult, strTempResult.Length - ndec + 1, ndec)
        End If
        If negativo < 0L Then
            strTempResult = "-" & strTempResult
        End If
        Return strTempResult
    End Function
    Sub delme()
    End Sub
    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            Parent_pnl = value
        End Set
    End Property

    Public Property _Tbl_Values() As Integer()
        Get
            Return Tbl_Values
        End Get
        Set(ByVal value As Integer())
            Tbl_Values = value
        End Set
    End Property
    ''' <summary>
    ''' Writing the text box fires its TextChanged handler OnAnyChange, which rebuilds the step
    ''' list.
    ''' </summary>
    Public Property _Tmin() As Integer
        Get
            Return Tmin
        End Get
        Set(ByVal Value As Integer)
            Tmin = Value
            TXT_Tmin.Text = Value
        End Set
    End Property
    Public Property _Tmax() As Integer
        Get
            Return Tmax
        End Get
        Set(ByVal Value As Integer)
            Tmax = Value
            TXT_Tmax.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the step list from the current range boxes before selecting the value, because the
    ''' value can only be selected once it is an item of the freshly built list. SelectedStep then
    ''' reshapes the grid for it.
    ''' </summary>
    Public Property _TStep() As Integer
        Get
            Return TStep
        End Get
        Set(ByVal value As Integer)
            TStep = value
            StepInitialization()
            CB_Step.SelectedItem = value
            SelectedStep()
        End Set
    End Property


    ''' <summary>
    ''' Keeps the type combo in step with the code and sets the unit label for codes 0 (µV) and 1
    ''' (mΩ); other codes leave the label as it was.
    ''' </summary>
    Public Property _SensorFamily() As UInt16
        Get
            Return SensorFamily
        End Get
        Set(ByVal value As UInt16)
            SensorFamily = value
            CB_SensType.SelectedIndex = SensorFamily
            Select Case SensorFamily
                Case 0
                    LBL_Values.Text = "Values  expressed in [µV]"
                Case 1
                    LBL_Values.Text = "Values  expressed in [mΩ]"
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Runs on every edit of either range box, but only when both hold numbers. AnyChange is raised
    ''' only when the panel sits inside a container (Me.Parent, not _Parent).
    ''' </summary>
    Private Sub OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Tmin.TextChanged, TXT_Tmax.TextChanged
        If IsNumber(TXT_Tmin.Text) And IsNumber(TXT_Tmax.Text) Then
            StepInitialization()
            If Not IsNothing(Me.Parent) Then
                AnyChange = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the grid row-major into a 100-entry array, multiplying each cell value by 100, so 12
    ''' becomes 1200. Cells whose value compares equal to Nothing become 0; in VB this includes the
    ''' empty strings written by TBL_Clear and SelectedStep, so greyed cells save as 0.
    ''' </summary>
    Private Function GetValues() As Integer()
        Dim vet(99) As Integer
        Dim cntr As UInt16 = 0
        For i As UInt16 = 0 To 99
            vet(i) = 0
        Next
        For riga As UInt16 = 0 To CType(dgvCustomC.Rows.Count - 1, UInt16)
            For colonna As UInt16 = 0 To CType(dgvCustomC.ColumnCount - 1, UInt16)
                'Check if the cell are empty
                If dgvCustomC.Rows(riga).Cells(colonna).Value = Nothing Then
                    vet(cntr) = 0
                Else
                    vet(cntr) = dgvCustomC.Rows(riga).Cells(colonna).Value * 100
                End If
                cntr += 1
            Next colonna
        Next riga
        Return vet
    End Function


    ''' <summary>
    ''' Offers as step choices every divisor k of Tmax - Tmin that gives fewer than 100 intervals,
    ''' so the points (intervals + 1) fit in the 100 cells. For 0 to 200, 1 (200 intervals) and 2
    ''' (exactly 100) are rejected and the list starts with 4 (50 intervals), which becomes the
    ''' selection. Decimal text leaves the list untouched, an empty box counts as 0, and when Tmax
    ''' is not above Tmin the list stays empty.
    ''' </summary>
    Private Sub StepInitialization()
        If TXT_Tmax.Text.Contains(",") Or TXT_Tmax.Text.Contains(".") Then
            Exit Sub
        End If
        If TXT_Tmin.Text.Contains(",") Or TXT_Tmin.Text.Contains(".") Then
            Exit Sub
        End If
        CB_Step.Items.Clear()
        Dim Tmini As Integer
        If Not TXT_Tmin.Text = "" Then Tmini = CInt(TXT_Tmin.Text)
        Dim TMaxi As Integer
        If Not TXT_Tmax.Text = "" Then TMaxi = CInt(TXT_Tmax.Text)
        If TMaxi > Tmini Then
            Dim DeltaT As Integer = TMaxi - Tmini
            For k As Integer = 1 To DeltaT
                If ((TMaxi - Tmini) Mod k) = 0 Then
                    If CDbl(TMaxi - Tmini) / k < 100 Then
                        CB_Step.Items.Add(k)
                    End If
                Else
                    'do nothing
                End If
            Next
            If CB_Step.Items.Count > 0 Then
                CB_Step.SelectedIndex = 0
                CB_Step.Text = CB_Step.Items(0)
            Else
                CB_Step.Text = ""
            End If
        End If


    End Sub

    ''' <summary>
    ''' Opens cells 0 to (Tmax - Tmin) / step in row-major order, greys, locks and blanks the rest,
    ''' then relabels the headers. For 0 to 200 with step 4 this gives 50, so 51 cells are open and
    ''' the last one is at row 5, column 0. Does nothing when no step is selected or any field is
    ''' not numeric.
    ''' </summary>
    Private Sub SelectedStep()
        Dim colonna As UInt16 = 0
        Dim riga As UInt16 = 0
        Dim MAX_STEPS As UInt16 = 0
        If IsNothing(CB_Step.SelectedItem) Then Exit Sub
        If IsNumber(TXT_Tmax.Text) And IsNumber(TXT_Tmin.Text) And IsNumber(CB_Step.Text) Then
            MAX_STEPS = (TXT_Tmax.Text - TXT_Tmin.Text) / CB_Step.SelectedItem
            For index As UInt16 = 0 To 99
                riga = Math.Truncate(index / 10)
                colonna = index Mod 10
                If index > MAX_STEPS Then
                    dgvCustomC.Rows(riga).Cells(colonna).ReadOnly = True
                    dgvCustomC.Rows(riga).Cells(colonna).Style.BackColor = Color.DimGray
                    dgvCustomC.Rows(riga).Cells(colonna).Value = ""
                Else
                    dgvCustomC.Rows(riga).Cells(colonna).ReadOnly = False
                    dgvCustomC.Rows(riga).Cells(colonna).Style.BackColor = Color.White
                End If
            Next
            DG_Initialization()
        End If
    End Sub
    ''' <summary>
    ''' Reads the range and step back from the controls as integers and passes them to the header
    ''' labelling.
    ''' </summary>
    Private Sub DG_Initialization()
        Dim Tmini As Integer = 0
        Dim Tmaxi As Integer = 0
        Dim Tstepi As Integer = 0

        Tmini = TXT_Tmin.Text
        Tmaxi = TXT_Tmax.Text
        Tstepi = CB_Step.Text
        HeaderInitialization(dgvCustomC, Tmini, Tmaxi, Tstepi, "°C")
    End Sub
    ''' <summary>
    ''' Column headers show the offset within a row (column × step), and row headers show the row's
    ''' starting temperature (Tmin + row × 10 × step); unused columns and rows get empty headers.
    ''' For 0 to 200 with step 4, columns read 0.0 to 36.0 °C, rows 0 to 5 read 0.0, 40.0 … 200.0
    ''' °C, and rows 6 to 9 are cleared.
    ''' </summary>
    Private Sub HeaderInitialization(ByVal Dgv As DataGridView, ByVal Tmin As Double, _
                                     ByVal Tmax As Double, ByVal Tstep As Double, ByVal TempScale As String)

        Dim MaxIndex As Integer = 0
        Dim index As Integer = 0
        Dim count As Integer = 0
        MaxIndex = (Tmax - Tmin) / Tstep Mod 10
        For index = 0 To 9
            Dgv.Columns(index).HeaderText = ""
        Next
        For count = 0 To (Tmax - Tmin) / Tstep
            index = count Mod 10
            Dgv.Columns(index).HeaderText = ToStringFormatCustom((index * Tstep), 1) & TempScale
            Dgv.Columns(index).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' The number of labelled rows is the point count divided by ten, rounded up, so 51 points
        ' give 6 rows.
        For index = 0 To Math.Ceiling(((Tmax - Tmin + Tstep) / Tstep / 10)) - 1
            Dgv.Rows(index).HeaderCell.Value = ToStringFormatCustom(Tmin + (index * (Tstep * 10)), 1) & TempScale
            Dgv.Rows(index).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        For RowCount As Integer = Math.Floor(((Tmax - Tmin) / Tstep / 10) + 1) To Dgv.Rows.Count - 1
            Dgv.Rows(RowCount).HeaderCell.Value = ""
        Next
    End Sub
    ''' <summary>
    ''' Writes Tbl_Values into the grid row-major, dividing by 100, so 1234 shows as 12.34. It fills
    ''' only as many cells as the array has entries and expects no more than the 100 cells.
    ''' </summary>
    Public Sub LoadValues()
        Dim riga As UInt16 = 0
        Dim colonna As UInt16 = 0
        Dim Conto As UInt16 = 0
        For index As Integer = 0 To _Tbl_Values.Count - 1
            dgvCustomC.Rows(riga).Cells(colonna).Value = _Tbl_Values(index) / 100
            colonna += 1
            If colonna = 10 Then
                colonna = 0
                riga += 1
            End If
        Next
    End Sub


    ''' <summary>
    ''' SelectionChangeCommitted fires only for user picks, so the selections StepInitialization
    ''' makes in code do not loop back here. The setter stores the step, rebuilds the list and
    ''' reshapes the grid.
    ''' </summary>
    Private Sub CB_Step_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Step.SelectionChangeCommitted
        _TStep = CB_Step.SelectedItem
        SelectedStep()
    End Sub
    ''' <summary>
    ''' Applies the picked family through the setter so the unit label follows.
    ''' </summary>
    Private Sub CB_SensType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_SensType.SelectionChangeCommitted
        _SensorFamily = CB_SensType.SelectedIndex
    End Sub
  
    Friend Function Checks() As Boolean

        Dim RowInd As Integer
        Dim RowIndPrec As Integer
        Dim ColInd As Integer
        Dim ColIndPrec As Integer

        ' No selected step means the range cannot be used, as happens when Tmax is not above Tmin
        ' and the step list is empty.
        If CB_Step.SelectedItem = Nothing Then
            MsgBox("Please verify to have correctly inserted  all of the following parameters : " & vbNewLine & _
                   "-Minimum temperature" & vbNewLine & _
                   "-Maximum temperature" & vbNewLine & _
                   "-Tempreature step" & vbNewLine & vbNewLine & _
                   "Please verify then retry. ", MsgBoxStyle.Critical, "Custom Sensor")
            Return False
        End If
        Dim DeltaT As Integer = System.Math.Floor((TXT_Tmax.Text - TXT_Tmin.Text) / CB_Step.SelectedItem / 10)
        If CB_Step.Items.Count > 0 Then
            For I As Integer = 0 To CInt((TXT_Tmax.Text - TXT_Tmin.Text) / CB_Step.SelectedItem) - 1


                RowIndPrec = Math.Truncate(I / 10)
                ColIndPrec = I Mod 10
                RowInd = Math.Truncate((I + 1) / 10)
                ColInd = (I + 1) Mod 10
                ' Only integers are accepted, so any comma or dot in either cell's text fails.
                If Convert.ToString(Me.dgvCustomC.Rows(RowInd).Cells(ColInd).Value).Contains(",") Or Convert.ToString(Me.dgvCustomC.Rows(RowInd).Cells(ColInd).Value).Contains(".") Or _
                    Convert.ToString(Me.dgvCustomC.Rows(RowIndPrec).Cells(ColIndPrec).Value).Contains(",") Or Convert.ToString(Me.dgvCustomC.Rows(RowIndPrec).Cells(ColIndPrec).Value).Contains(".") Then
                    MsgBox("There are some errors in Custom Sensor configuration" & vbNewLine & _
                           "Check the value in the highlighted cell.The Inserted value must be an integer." & vbNewLine & vbNewLine & _
                           "Please verify then retry. ", MsgBoxStyle.Critical, "Custom Sensor")
                    Me.dgvCustomC.Rows(RowInd).Cells(ColInd).Selected = True
                    Me.Visible = True
                    Return False
                End If
                If Not IsNumber(Me.dgvCustomC.Rows(RowInd).Cells(ColInd).Value) Or Not IsNumber(Me.dgvCustomC.Rows(RowIndPrec).Cells(ColIndPrec).Value) Then
                    MsgBox("There are some errors in Custom Sensor configuration" & vbNewLine & _
                           "Check the value in the highlighted cell.The Inserted value must be an integer." & vbNewLine & vbNewLine & _
                           "Please verify then retry. ", MsgBoxStyle.Critical, "Custom Sensor")
                    If Not IsNumber(Me.dgvCustomC.Rows(RowInd).Cells(ColInd).Value) Then
                        Me.dgvCustomC.Rows(RowInd).Cells(ColInd).Selected = True
                    End If
                    If Not IsNumber(Me.dgvCustomC.Rows(RowIndPrec).Cells(ColIndPrec).Value) Then
                        Me.dgvCustomC.Rows(RowIndPrec).Cells(ColIndPrec).Selected = True
                    End If
                    Me.Visible = True
                    Return False
                End If
                ' For an RTD table, negative values are rejected.
                If CB_SensType.Text.ToUpper = "RTD" Then
                    If CInt(Me.dgvCustomC.Rows(RowInd).Cells(ColInd).Value) < 0 Or CInt(Me.dgvCustomC.Rows(RowIndPrec).Cells(ColIndPrec).Value) < 0 Then
                        MsgBox("There are some errors in Custom Sensor configuration" & vbNewLine & _
                               "Check the value in the highlighted cell.When Custom RTD  is selected  you must insert only positive values." & vbNewLine & vbNewLine & _
                               "Please verify then retry. ", MsgBoxStyle.Critical, "Custom Sensor")
                        If CInt(Me.dgvCustomC.Rows(RowInd).Cells(ColInd).Value) < 0 Then Me.dgvCustomC.Rows(RowInd).Cells(ColInd).Selected = True
                        If CInt(Me.dgvCustomC.Rows(RowIndPrec).Cells(ColIndPrec).Value) < 0 Then Me.dgvCustomC.Rows(RowIndPrec).Cells(ColIndPrec).Selected = True

                        Me.Visible = True
                        Return False
                    End If

                End If
                ' The table's direction is set by its first two cells. If cell 0 is greater than
                ' cell 1, each next value must be strictly lower; otherwise it must be strictly
                ' higher, so equal neighbours always fail.
                If CInt(dgvCustomC.Rows(0).Cells(0).Value) > CInt(dgvCustomC.Rows(0).Cells(1).Value) Then
                    If CInt(Me.dgvCustomC.Rows(RowInd).Cells(ColInd).Value) >= CInt(Me.dgvCustomC.Rows(RowIndPrec).Cells(ColIndPrec).Value) Then
                        MsgBox("There are some errors in Custom Sensor configuration" & vbNewLine & _
                               "Check the value " & CType(dgvCustomC.Rows(RowInd).Cells(ColInd).Value, Integer) & " in the highlighted cell.The value must be lower than the previous cell value." & vbNewLine & vbNewLine & _
                               "Please verify then retry. ", MsgBoxStyle.Critical, "Custom Sensor")
                        Me.dgvCustomC.Rows(RowInd).Cells(ColInd).Selected = True
                        Me.Visible = True
                        Return False
                    End If
                Else
                    If CInt(Me.dgvCustomC.Rows(RowInd).Cells(ColInd).Value) <= CInt(Me.dgvCustomC.Rows(RowIndPrec).Cells(ColIndPrec).Value) Then
                        MsgBox("There are some errors in Custom Sensor configuration" & vbNewLine & _
                               "Check the value " & CType(dgvCustomC.Rows(RowInd).Cells(ColInd).Value, Integer) & " in the highlighted cell.The value must be greater than the previous cell value." & vbNewLine & vbNewLine & _
                               "Please verify then retry. ", MsgBoxStyle.Critical, "Custom Sensor")
                        Me.dgvCustomC.Rows(RowInd).Cells(ColInd).Selected = True
                        Me.Visible = True
                        Return False
                    End If
                End If
            Next
        End If
        Return True
    End Function
    ''' <summary>
    ''' Leaving a range box validates it and applies the current step to the grid again.
    ''' </summary>
    Private Sub TXT_Tmin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Tmin.LostFocus
        TXT_Check(TXT_Tmin)
        SelectedStep()
    End Sub
    Private Sub TXT_Tmax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Tmax.LostFocus
        TXT_Check(TXT_Tmax)
        SelectedStep()
    End Sub
    ''' <summary>
    ''' Non-numeric or decimal text is replaced with 0 and reported. AnyChange is raised even when
    ''' the text was valid.
    ''' </summary>
    Private Sub TXT_Check(ByVal txt As TextBox)
        If Not IsNumber(txt.Text) Then
            txt.Text = "0"
            MsgBox("Only integer values are permitted", vbInformation + vbOKOnly, "Wrong value")
        End If
        If txt.Text.Contains(",") Or txt.Text.Contains(".") Then
            txt.Text = "0"
            MsgBox("Only integer values are permitted", vbInformation + vbOKOnly, "Wrong value")
        End If
        AnyChange = True
    End Sub
    ''' <summary>
    ''' Commits the grid and range only after Checks passes. _TStep is assigned last so that it
    ''' rebuilds the step list for the committed range and reselects the step.
    ''' </summary>
    Private Sub BT_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Save.Click
        If Not Checks() Then
            Exit Sub
        End If
        _Tbl_Values = GetValues()
        _Tmin = Convert.ToInt32(TXT_Tmin.Text.Trim())
        _Tmax = Convert.ToInt32(TXT_Tmax.Text.Trim())
        _TStep = Convert.ToInt32(CB_Step.SelectedItem.ToString.Trim)
    End Sub
    ''' <summary>
    ''' Copies the committed _Tmin and _Tmax, not the text boxes, into the sensors named Custom, so
    ''' edits that were not saved are not passed on. Then hides the panel.
    ''' </summary>
    Private Sub Btn_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Set_Ranges("Custom")
        Me.Visible = False
        Me.SendToBack()
    End Sub

    ''' <summary>
    ''' Every entry whose name matches gets the range, not only the first one.
    ''' </summary>
    Private Sub Set_Ranges(SensType As String)
        For index As UInt16 = 0 To Sensors.Count - 1
            If Sensors(index).name = SensType Then
                Sensors(index).tMaxC = _Tmax
                Sensors(index).tMinC = _Tmin
            End If
        Next
    End Sub

    Private Sub Btn_Clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Clear.Click
        TBL_Clear()

    End Sub
    ''' <summary>
    ''' Resets the range to 0..1 with step 1 through the setters, which opens cells 0 and 1 and
    ''' relabels the headers, then blanks every cell, those two included.
    ''' </summary>
    Private Sub TBL_Clear()
        _Tmin = 0
        _Tmax = 1
        _TStep = 1

        For riga As UInt16 = 0 To CType(dgvCustomC.Rows.Count - 1, UInt16)
            For colonna As UInt16 = 0 To CType(dgvCustomC.ColumnCount - 1, UInt16)
                dgvCustomC.Rows(riga).Cells(colonna).Value = ""
            Next colonna
        Next riga
    End Sub
    ''' <summary>
    ''' Loads a table in the format BTN_SAVE_CUSTOM_FILE_Click writes. Key=value lines set the
    ''' family, Min and Max at once and hold Step back until the end. Every other line except the
    ''' one containing Values must be a whole number, stored multiplied by 100. Reading stops at end
    ''' of file or at the first blank line.
    ''' </summary>
    Private Sub BTN_LOAD_CUSTOM_FILE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_LOAD_CUSTOM_FILE.Click
        Dim str As String = ""
        Dim _Temp As Integer
        ' Holds 151 values; a file with more value lines raises an index error, which the catch
        ' below handles.
        Dim Val_temp(150) As Integer
        Dim val_Count As UInt16 = 0
        Dim binRead As System.IO.BinaryReader = Nothing
        Dim stream As System.IO.StreamReader

        AnyChange = False
        Btn_Read = True
        ReadModule = False
        Star = False
        OFD.Filter = "(*.txt*)|*.txt*"
        OFD.DefaultExt = "txt"
        OFD.FileName = ""
        OFD.Title = "Open VALRABEX 5000 Series Module Configuration"
        OFD.ShowDialog()
        Dim selectedFile As String = ""
        selectedFile = OFD.FileName
        ModuleFileName = selectedFile
        FileName = ""
        FileName = OFD.FileName

        If FileName = "" Then Exit Sub

        Try
            stream = New System.IO.StreamReader(FileName)
        Catch exec As Exception
            MsgBox(exec.Message)
            Exit Sub
        End Try


        ' Builds the grid only if it has no rows yet; otherwise the current grid is reused.
        initialization()
        'expected caratteristics
        Try
        Do
            str = stream.ReadLine
            If Not IsNothing(str) Then
                If str.Split("=").Count = 2 Then
                    If str.Split("=")(0).ToString.Trim.StartsWith("Sensor family", StringComparison.Ordinal) Then
                        Select Case str.Split("=")(1).ToString.Trim
                            Case "TC"
                                _SensorFamily = 0
                            Case "RTD"
                                _SensorFamily = 1
                            Case "VLT"
                                _SensorFamily = 2
                            Case "RES"
                                _SensorFamily = 3
                            Case "POT"
                                _SensorFamily = 4
                        End Select
                    End If
                    If str.Split("=")(0).ToString.Trim = "Min" Then
                        _Tmin = Convert.ToInt64(str.Split("=")(1).ToString)
                    End If
                    If str.Split("=")(0).ToString.Trim = "Max" Then
                        _Tmax = Convert.ToInt64(str.Split("=")(1).ToString)
                    End If
                    If str.Split("=")(0).ToString.Trim = "Step" Then
                        _Temp = Convert.ToInt64(str.Split("=")(1).ToString)
                    End If
                Else
                    ' Skips the Values header line. Any other line must parse as an integer, so 12
                    ' is stored as 1200, while a decimal such as 12.5 throws.
                    If Not str.Split("=")(0).ToString.Contains("Values") Then
                        Val_temp(val_Count) = Convert.ToInt64(str.ToString) * 100
                        val_Count += 1
                    End If
                End If
            End If
        Loop While (str <> String.Empty)
        Catch exec As Exception
            ' A parse error stops the load after Min, Max or the family may already have been
            ' applied.
            stream.Close()
            MsgBox(exec.Message)
            Exit Sub
        End Try
        stream.Close()
        ' Trims the buffer to the values actually read.
        ReDim Preserve Val_temp(val_Count - 1)

        _Tbl_Values = Val_temp
        LoadValues()
        ' The step is applied last, after Min and Max are in the text boxes and the values are in
        ' the grid. This lets the setter find the step in the rebuilt list and lets SelectedStep
        ' grey and blank the cells beyond the range.
        _TStep = _Temp
    End Sub
    ''' <summary>
    ''' Writes the format the loader reads: the family line, Min, Max, Step, a Values header with
    ''' the unit, then all 100 entries of Tbl_Values divided by 100, one per line, with blank cells
    ''' written as 0. Unlike BT_Save, it does not run Checks first.
    ''' </summary>
    Private Sub BTN_SAVE_CUSTOM_FILE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_SAVE_CUSTOM_FILE.Click
        Dim filename As String = ""
        Dim unit As String = ""
        Dim Fnt As New Font("Courier New", 8)

        SFD.Title = "Save VALRABEX 5000 Series Module Configuration"
        SFD.FileName = ""
        SFD.Filter = "(*.txt)|*.txt"
        SFD.DefaultExt = "txt"
        SFD.ShowDialog()
        filename = SFD.FileName
        If filename = "" Then Exit Sub
        ModuleFileName = filename
        Dim sw As System.IO.StreamWriter = Nothing
        Try
            ' The grid and range are committed to the fields before writing, so the file matches
            ' what is on screen.
            _Tbl_Values = GetValues()
            _Tmin = Convert.ToInt32(TXT_Tmin.Text.Trim())
            _Tmax = Convert.ToInt32(TXT_Tmax.Text.Trim())
            _TStep = Convert.ToInt32(CB_Step.SelectedItem.ToString.Trim)
            sw = New System.IO.StreamWriter(System.IO.File.Open(filename, System.IO.FileMode.Create))
            sw.WriteLine("Sensor family(TC;RTD) " & _
                         "=" & getSensFamily(unit))
            sw.WriteLine("Min" & "=" & _Tmin)
            sw.WriteLine("Max" & "=" & _Tmax)
            sw.WriteLine("Step" & "=" & _TStep)
            sw.WriteLine("Values" & unit)
            For i As UInt16 = 0 To _Tbl_Values.Count - 1
                sw.WriteLine(Tbl_Values(i) / 100)
            Next
            sw.Close()
        Catch ex As Exception
            ASCII.MsgError(ex.Message)
            If Not IsNothing(sw) Then sw.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Returns the family code's text and, by reference, the unit for codes 0 and 1. Codes 2 to 4
    ''' leave Unit unchanged, and any other code returns Nothing, which concatenates as an empty
    ''' string.
    ''' </summary>
    Private Function getSensFamily(ByRef Unit As String) As String
        Select Case _SensorFamily
            Case 0
                Unit = "[µV]"
                Return "TC"
            Case 1
                Unit = "[mOhm]"
                Return "RTD"
            Case 2
                Return "VLT"
            Case 3
                Return "RES"
            Case 4
                Return "POT"
        End Select
    End Function

End Class
