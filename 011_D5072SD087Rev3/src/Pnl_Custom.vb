' Edits a custom sensor table of up to 100 resistance values, one for each temperature point from
' a minimum to a maximum at a fixed step, in a 10×10 DataGridView filled row by row. The min and
' max textboxes drive StepInitialization, which offers only steps that divide the span evenly into
' fewer than 100 intervals. Choosing a step runs SelectedStep, which opens the first span/step+1
' cells, greys and blanks the rest, and relabels the headers. The fields hold the last saved
' state: BT_Save and the save-to-file button copy the grid into Tbl_Values scaled by 100 and push
' min, max and step back through the property setters, which refresh the controls. Tables are
' written to and read from plain text files of Key=Value lines followed by one value per line, and
' Checks validates the grid before BT_Save stores it.
Imports CommonDll.General
Imports CommonDll.ASCII

Public Class Pnl_Custom


    ''' <summary>
    ''' Resistance table in row-major grid order, one entry per cell, each stored as the cell value
    ''' multiplied by 100 (a cell holding 120 is kept as 12000).
    ''' </summary>
    Private Tbl_Values(0 To 99) As Integer              'dim the table values
    Private Tmin As Integer                             'dim the initial temperature
    Private Tmax As Integer                             'dim the final temperature
    Private TStep As Integer                            'dim the temperature step value
    Private MinSpan As Integer
    ''' <summary>
    ''' Only read and written through the _Parent property; OnAnyChange tests the control's own
    ''' container Parent instead.
    ''' </summary>
    Private Parent_pnl = Nothing                        'dim the module parent               
    Private SensorFamily As UInt16                      'dim the sensor family
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

    End Sub
#Region "Initializations"
    ''' <summary>
    ''' Builds the fixed 10×10 grid once. The Rows.Count test makes repeated calls, such as each
    ''' file load, leave the existing grid and its values alone. Column headers start as labels like
    ''' "3.0[Ω]" until HeaderInitialization replaces them with step offsets.
    ''' </summary>
    Sub initialization()

        If Me.dgvCustomC.Rows.Count = 0 Then

            'If the datagridview hasn't not yet been initialized,
            'the datagridview colums and rows will be cleared
            Me.dgvCustomC.Rows.Clear()
            Me.dgvCustomC.Columns.Clear()

            For i As Integer = 0 To 9
                'the number of the columns will be changed according to the temperature step
                Me.dgvCustomC.Columns.Add(i, ToStringFormatCustom(i, 1) & "[Ω]")
                Me.dgvCustomC.Columns.Item(i).Width = 58

                Me.dgvCustomC.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            For j As Integer = 0 To 9
                'Add 10 rows to the datagridview
                Me.dgvCustomC.Rows.Add()
            Next

        Else

        End If
    End Sub
    ''' <summary>
    ''' Scales by 10, rounds the magnitude to a whole number and inserts a point before the last
    ''' ndec digits, restoring the sign last. With ndec = 1, 7 gives 70 and then "7.0". -2.36 gives
    ''' 23.6, which rounds to 24, then "2.4" and finally "-2.4".
    ''' </summary>
    Private Function ToStringFormatCustom(ByVal valueF As Double, ByVal ndec As Integer) As String
        Dim sgn As Long
        Dim value1 As Long
        Dim s As String
        Dim sign As String
        valueF = valueF * 10
        sgn = Math.Sign(valueF)

        value1 = Math.Round(Math.Abs(valueF))

        s = Convert.ToString(value1)

        If ndec > 0 Then
            ' Pads so at least one digit stays left of the point: 0.5 gives "5", then "05", then
            ' "0.5", and 0 gives "0.0".
            Do Until s.Length >= ndec + 1
                s = "0" + s
            Loop

            s = Strings.Left(s, s.Length - ndec) + "." + Strings.Mid(s, s.Length - ndec + 1, ndec)
        End If

        ' The sign comes from the unrounded value, so -0.04 prints as "-0.0".
        If sgn < 0 Then s = "-" & s
        Return s
    End Function
#End Region

#Region "Public Properties"
    'public proprety for the module parent
    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            Parent_pnl = value
        End Set
    End Property
    'public proprety for the table values
    Public Property _Tbl_Values() As Integer()
        Get
            Return Tbl_Values
        End Get
        Set(ByVal value As Integer())
            ' Array assignment stores the reference, so later changes to the caller's array show
            ' through here.
            Tbl_Values = value
        End Set

    End Property

    'public proprety for the initial temperature
    Public Property _Tmin() As Integer
        Get
            Return Tmin
        End Get
        Set(ByVal value As Integer)
            Tmin = value
            ' Writing the textbox raises TextChanged, so OnAnyChange rebuilds the step list
            ' whenever both boxes hold numbers.
            Me.TXT_Tmin.Text = value

        End Set
    End Property
    'public proprety for the final temperature
    Public Property _Tmax() As Integer
        Get
            Return Tmax
        End Get
        Set(ByVal value As Integer)
            Tmax = value
            Me.TXT_Tmax.Text = value

        End Set
    End Property
    'public proprety for the temperature step
    Public Property _TStep() As Integer
        Get
            Return TStep
        End Get
        Set(ByVal value As Integer)
            ' The order matters. The step list is first rebuilt from the current textboxes so the
            ' value can be selected from it, and SelectedStep then opens the cells and relabels
            ' the headers for that step.
            TStep = value
            StepInitialization()
            Me.CB_Step.SelectedItem = value
            SelectedStep()
        End Set
    End Property
    'public proprety for sensor family
    Public Property _SensorFamily() As UInt16
        Get
            ' The getter returns 3 and the setter stores 3, so any family assigned, for example by
            ' the file loader, reads back as 3.
            Return 3
        End Get
        Set(ByVal value As UInt16)
            SensorFamily = 3

        End Set

    End Property
#End Region

#Region "Textbox Changed"
    ''' <summary>
    ''' Runs on each edit of either limit box. Until both parse as numbers nothing happens and the
    ''' step list keeps its old items.
    ''' </summary>
    Private Sub OnAnyChange(sender As Object, e As EventArgs) Handles TXT_Tmax.TextChanged, TXT_Tmin.TextChanged
        Dim bmin As Boolean
        Dim bmax As Boolean
        bmin = IsNumber(TXT_Tmin.Text)
        bmax = IsNumber(TXT_Tmax.Text)
        If bmin And bmax Then
            StepInitialization()
            If Not IsNothing(Me.Parent) Then
                AnyChange = True
            End If
        End If


    End Sub
#End Region

#Region "DataGrid"
    ''' <summary>
    ''' Cell (row r, column c) goes to index r×10+c. Cells whose value equals Nothing are stored as
    ''' 0, and the others are multiplied by 100, so 120 gives 12000. The grid must keep the 10×10
    ''' shape from initialization, since i grows by one for every cell.
    ''' </summary>
    Private Function GetValues() As Integer()
        Dim tbl(0 To 99) As Integer
        Dim i As UInt16 = 0
        Dim j As UInt16
        Dim n As UInt16
        Dim m As UInt16
        'Personalitation values
        'initialisation
        For i = 0 To 99
            tbl(i) = 0
        Next i

        i = 0
        n = Me.dgvCustomC.Rows.Count - 1

        For j = 0 To n
            m = Me.dgvCustomC.ColumnCount - 1
            For k As UInt16 = 0 To m

                If Me.dgvCustomC.Rows(j).Cells(k).Value = Nothing Then
                    tbl(i) = 0
                Else
                    tbl(i) = Me.dgvCustomC.Rows(j).Cells(k).Value * 100

                End If

                i = i + 1
            Next k
        Next j

        Return tbl
    End Function
    ''' <summary>
    ''' Offers every divisor i of the span for which span/i is under 100, so the table never needs
    ''' more than 100 points, both ends included. For 0 to 200 the list is 4, 5, 8, 10, 20, 25, 40,
    ''' 50, 100, 200. The step 2 is left out because its 100 intervals would need 101 cells.
    ''' </summary>
    Private Sub StepInitialization()
        Dim MaxV As Integer
        Dim MinV As Integer

        ' Leaves the list untouched while either limit holds a decimal separator; TXT_Check resets
        ' such text to "0" when the box loses focus.
        If TXT_Tmax.Text.Contains(",") Or TXT_Tmax.Text.Contains(".") Then
            Return
        End If

        If TXT_Tmin.Text.Contains(",") Or TXT_Tmin.Text.Contains(".") Then
            Return
        End If


        Me.CB_Step.Items.Clear()
        ' An empty box counts as 0; otherwise the text is converted implicitly to Integer.
        If Me.TXT_Tmin.Text <> "" Then MinV = Me.TXT_Tmin.Text
        If Me.TXT_Tmax.Text <> "" Then MaxV = Me.TXT_Tmax.Text
        ' When Max is not above Min, the list stays empty and the combo text keeps whatever it
        ' showed.
        If MaxV > MinV Then
            For i As Integer = 1 To MaxV - MinV
                If (MaxV - MinV) Mod i = 0 Then
                    If (MaxV - MinV) / i < 100 Then
                        Me.CB_Step.Items.Add(i)


                    End If
                End If


            Next
            If Me.CB_Step.Items.Count > 0 Then
                ' Picks the smallest step. Setting SelectedIndex in code does not raise
                ' SelectionChangeCommitted, so the grid is reshaped only when the caller also runs
                ' SelectedStep.
                Me.CB_Step.SelectedIndex = 0
                Me.CB_Step.Text = Me.CB_Step.Items(0)
            Else
                Me.CB_Step.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' With N = span/step intervals, cells 0 to N in row-major order (N+1 points) become editable
    ''' and white, and the rest become read-only, dark grey and empty. For 0 to 200 at step 4, N =
    ''' 50: rows 0 to 4 are fully open and row 5 only in column 0.
    ''' </summary>
    Private Sub SelectedStep()
        Dim NumberOfRows_Visible As UInt16 = 0
        Dim NumberOfColumns_Visible As UInt16 = 0
        Dim NumberOfPoints_Visible As UInt16 = 0
        Dim bmin As Boolean
        Dim bMax As Boolean
        Dim bstep As Boolean
        bMax = IsNumber(Me.TXT_Tmax.Text)
        bmin = IsNumber(Me.TXT_Tmin.Text)
        bstep = IsNumber(Me.CB_Step.Text)

        If bMax And bmin And bstep Then
            ' StepInitialization offers only exact divisors of the span, so this quotient is a
            ' whole number.
            NumberOfPoints_Visible = (CDbl(Me.TXT_Tmax.Text) - CDbl(Me.TXT_Tmin.Text)) / Me.CB_Step.SelectedItem


            For cell As UInt16 = 0 To 99

                NumberOfRows_Visible = Math.Truncate(cell / 10)   'riga alla quale appartiene il valore
                NumberOfColumns_Visible = cell Mod 10             'posizione del valore dentro la riga

                If cell <= NumberOfPoints_Visible Then
                    dgvCustomC.Rows(NumberOfRows_Visible).Cells(NumberOfColumns_Visible).ReadOnly = False          'la cella può essere editata
                    dgvCustomC.Rows(NumberOfRows_Visible).Cells(NumberOfColumns_Visible).Style.BackColor = Color.White 'cambio il colore della cella editabile
                Else
                    dgvCustomC.Rows(NumberOfRows_Visible).Cells(NumberOfColumns_Visible).ReadOnly = True           'metto ReadOnly le celle non visibili
                    dgvCustomC.Rows(NumberOfRows_Visible).Cells(NumberOfColumns_Visible).Style.BackColor = Color.DimGray 'le celle non editabili saranno di colore grigio scuro
                    dgvCustomC.Rows(NumberOfRows_Visible).Cells(NumberOfColumns_Visible).Value = "" ' Se una cella viene resa non editabile la metto vuota

                End If
            Next cell
            ' Headers are relabelled after the cells so that both follow the same limits and step.
            DG_Initialization()
        End If


    End Sub
    ''' <summary>
    ''' Tmin, Tmax and TStep here are locals that hide the fields, so the headers follow what the
    ''' controls show rather than the last saved values.
    ''' </summary>
    Private Sub DG_Initialization()

        Dim Tmin As Integer = 0
        Dim Tmax As Integer = 0
        Dim TStep As Integer = 0

        Tmin = CInt(Me.TXT_Tmin.Text)
        Tmax = CInt(Me.TXT_Tmax.Text)
        TStep = CInt(Me.CB_Step.Text)

        HeaderInitialization(Me.dgvCustomC, Tmin, Tmax, TStep, "Ω")

    End Sub
    ''' <summary>
    ''' Column c is labelled c×step, the offset within a row, and each row is labelled Tmin +
    ''' row×10×step, the value at its first cell, so a cell's temperature is its row label plus its
    ''' column label. For 0 to 200 at step 4, the columns read 0.0 to 36.0, rows 0 to 5 read 0.0 to
    ''' 200.0, and rows 6 to 9 are cleared.
    ''' </summary>
    Private Sub HeaderInitialization(ByVal Dgv As DataGridView, ByVal Tmin As Double, ByVal Tmax As Double, ByVal Tstep As Double, ByVal TempScale As String)
        Dim NumColVis As Integer = (Tmax - Tmin) / Tstep Mod 10
        Dim columnIndex As Integer
        Dim rowIndex As Integer
        Dim rowFormattedIndex As Integer
        Dim columnFormattedIndex As Integer
        Dim i As Integer

        'Delete the columns header
        For i = 0 To 9
            Dgv.Columns(i).HeaderText = ""
        Next i
        'Format the columns header
        For i = 0 To ((Tmax - Tmin) / Tstep)
            ' Runs once per point and wraps with Mod 10. With fewer than nine intervals, the
            ' columns after the last point keep a blank header.
            columnFormattedIndex = i Mod 10
            Dgv.Columns(columnFormattedIndex).HeaderText = ToStringFormatCustom(columnFormattedIndex * Tstep, 1) + TempScale
            Dgv.Columns(columnFormattedIndex).SortMode = DataGridViewColumnSortMode.NotSortable
        Next i
        'Format the rows header
        For i = 0 To System.Math.Ceiling((Tmax - Tmin + Tstep) / Tstep / 10) - 1
            ' The loop covers ceil((span+step)/step/10) rows, the rows reached by span/step+1
            ' points; 0 to 200 at step 4 gives ceil(5.1) = 6.
            rowFormattedIndex = i
            Dgv.Rows(rowFormattedIndex).HeaderCell.Value = ToStringFormatCustom(Tmin + (i * (Tstep * 10)), 1) + TempScale
            Dgv.Rows(rowFormattedIndex).HeaderCell.Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Next i
        'Delete the rows header
        For i = System.Math.Floor((Tmax - Tmin) / Tstep / 10) + 1 To Dgv.Rows.Count - 1
            rowFormattedIndex = i
            Dgv.Rows(rowFormattedIndex).HeaderCell.Value = ""
        Next i

        Return

    End Sub

    ''' <summary>
    ''' This subroutine is used to fill the grid with the table values.
    ''' </summary> 
    ''' 
    Public Sub LoadValues()
        Dim NumberOfRows_Visible As UInt16 = 0
        Dim NumberOfColumns_Visible As UInt16 = 0
        Dim NumberOfPoints_Visible As UInt16 = 0

        For i As Integer = 0 To _Tbl_Values.Count - 1
            ' Fills the grid row-major and divides by 100 to undo the scaling in GetValues. The
            ' array must hold at most 100 entries, and the grid must already have its 10 rows.
            dgvCustomC.Rows(NumberOfRows_Visible).Cells(NumberOfColumns_Visible).Value = _Tbl_Values(i) / 100
            NumberOfColumns_Visible = NumberOfColumns_Visible + 1

            ' Moves to the next row after column 9, so entry 23 lands in row 2, column 3.
            If NumberOfColumns_Visible = 10 Then
                NumberOfColumns_Visible = 0
                NumberOfRows_Visible = NumberOfRows_Visible + 1
            End If
        Next i

    End Sub

#End Region

    ''' <summary>
    ''' Fires only for choices made by the user. The setter stores the step, rebuilds the list from
    ''' the limits and reselects the value, and SelectedStep reshapes the grid for it.
    ''' </summary>
    Private Sub CB_Step_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CB_Step.SelectionChangeCommitted
        _TStep = Me.CB_Step.SelectedItem
        SelectedStep()

    End Sub
    ''' <summary>
    ''' For each ip from 0 to N-1, compares cell ip with cell ip+1, so every visible cell from 0 to
    ''' N is checked. The values must be whole, numeric, non-negative and strictly monotonic. The
    ''' first failure shows a message, selects the cell, makes the panel visible and returns False.
    ''' </summary>
    Friend Function Checks() As Boolean

        ' No selection means StepInitialization offered no step or none was picked, so the cells
        ' cannot be counted.
        If Me.CB_Step.SelectedItem = Nothing Then
            MsgBox("Please verify to have correctly inserted  all of the following parameters : " + vbCrLf + "-Minimum temperature" + vbCrLf + "-Maximum temperature" + vbCrLf + "-Tempreature step" + vbCrLf + vbCrLf + "Please verify then retry. ", MsgBoxStyle.Critical, "Custom Sensor")
            Return False
        Else
            Dim mini As Integer = Math.Floor((Me.TXT_Tmax.Text - Me.TXT_Tmin.Text) / Me.CB_Step.SelectedItem / 10)

            If Me.CB_Step.Items.Count > 0 Then
                Dim idx_riga_prec As Integer
                Dim idx_col_prec As Integer
                Dim idx_riga As Integer
                Dim idx_col As Integer
                Dim Np_visibili As Integer = (Me.TXT_Tmax.Text - Me.TXT_Tmin.Text) / Me.CB_Step.SelectedItem
                For ip As Integer = 0 To Np_visibili - 1


                    ' Turns flat indexes into grid coordinates. ip = 17 compares row 1 column 7
                    ' with row 1 column 8, and ip = 9 compares row 0 column 9 with row 1 column 0.
                    idx_riga_prec = Math.Truncate(ip / 10)
                    idx_col_prec = ip Mod 10
                    idx_riga = Math.Truncate((ip + 1) / 10)
                    idx_col = (ip + 1) Mod 10
                    ' Whole numbers keep the ×100 scaling exact and let the file loader, which
                    ' parses integers, read the values back.
                    If Convert.ToString(Me.dgvCustomC.Rows(idx_riga).Cells(idx_col).Value).Contains(",") Or _
                        Convert.ToString(Me.dgvCustomC.Rows(idx_riga).Cells(idx_col).Value).Contains(".") Or _
                        Convert.ToString(Me.dgvCustomC.Rows(idx_riga_prec).Cells(idx_col_prec).Value).Contains(",") Or _
                        Convert.ToString(Me.dgvCustomC.Rows(idx_riga_prec).Cells(idx_col_prec).Value).Contains(".") Then
                        MsgBox("There are some errors in Custom Sensor configuration" + vbCrLf + "Check the value in the highlighted cell.The Inserted value must be an integer." + vbCrLf + vbCrLf + "Please verify then retry. ", MsgBoxStyle.Critical, "Custom Sensor")
                        Me.dgvCustomC.Rows(idx_riga).Cells(idx_col).Selected = True
                        Me.Visible = True
                        Return False
                    End If

                    If Not IsNumber(Me.dgvCustomC.Rows(idx_riga).Cells(idx_col).Value) Or _
                        Not IsNumber(Me.dgvCustomC.Rows(idx_riga_prec).Cells(idx_col_prec).Value) Then
                        MsgBox("There are some errors in Custom Sensor configuration" + vbCrLf + "Check the value in the highlighted cell.The Inserted value must be an integer." + vbCrLf + vbCrLf + "Please verify then retry. ", MsgBoxStyle.Critical, "Custom Sensor")
                        If Not IsNumber(Me.dgvCustomC.Rows(idx_riga).Cells(idx_col).Value) Then
                            Me.dgvCustomC.Rows(idx_riga).Cells(idx_col).Selected = True
                        End If
                        If Not IsNumber(Me.dgvCustomC.Rows(idx_riga_prec).Cells(idx_col_prec).Value) Then
                            Me.dgvCustomC.Rows(idx_riga_prec).Cells(idx_col_prec).Selected = True
                        End If
                        Me.Visible = True
                        Return False
                    End If

                    If CInt(Me.dgvCustomC.Rows(idx_riga).Cells(idx_col).Value) < 0 Or CInt(Me.dgvCustomC.Rows(idx_riga_prec).Cells(idx_col_prec).Value) < 0 Then
                        MsgBox("There are some errors in Custom Sensor configuration" + vbCrLf + "Check the value in the highlighted cell.When Custom RTD  is selected  you must insert only positive values." + vbCrLf + vbCrLf + "Please verify then retry. ", MsgBoxStyle.Critical, "Custom Sensor")
                        If CInt(Me.dgvCustomC.Rows(idx_riga).Cells(idx_col).Value) < 0 Then
                            Me.dgvCustomC.Rows(idx_riga).Cells(idx_col).Selected = True
                        End If
                        If CInt(Me.dgvCustomC.Rows(idx_riga_prec).Cells(idx_col_prec).Value) < 0 Then
                            Me.dgvCustomC.Rows(idx_riga_prec).Cells(idx_col_prec).Selected = True
                        End If
                        Me.Visible = True
                        Return False
                    End If

                    ' The first two cells set the direction. If cell 0 is greater than cell 1, the
                    ' table must fall strictly; otherwise it must rise strictly. So 100, 110, 120
                    ' passes, 100, 100 fails, and 120, 110, 115 fails at 115.
                    If Not (CInt(Me.dgvCustomC.Rows(0).Cells(0).Value) > CInt(Me.dgvCustomC.Rows(0).Cells(1).Value)) Then

                        If Not (CInt(Me.dgvCustomC.Rows(idx_riga).Cells(idx_col).Value) > CInt(Me.dgvCustomC.Rows(idx_riga_prec).Cells(idx_col_prec).Value)) Then
                            MsgBox("There are some errors in Custom Sensor configuration" + vbCrLf + "Check the value " + CStr(CInt(Me.dgvCustomC.Rows(idx_riga).Cells(idx_col).Value)) + " in the highlighted cell.The value must be greater than the previous cell value." + vbCrLf + vbCrLf + "Please verify then retry. ", MsgBoxStyle.Critical, "Custom Sensor")
                            Me.dgvCustomC.Rows(idx_riga).Cells(idx_col).Selected = True
                            Me.Visible = True
                            Return False
                        End If
                    Else
                        If Not (CInt(Me.dgvCustomC.Rows(idx_riga).Cells(idx_col).Value) < CInt(Me.dgvCustomC.Rows(idx_riga_prec).Cells(idx_col_prec).Value)) Then
                            MsgBox("There are some errors in Custom Sensor configuration" + vbCrLf + "Check the value " + CStr(CInt(Me.dgvCustomC.Rows(idx_riga).Cells(idx_col).Value)) + " in the highlighted cell.The value must be lower than the previous cell value." + vbCrLf + vbCrLf + "Please verify then retry. ", MsgBoxStyle.Critical, "Custom Sensor")
                            Me.dgvCustomC.Rows(idx_riga).Cells(idx_col).Selected = True
                            Me.Visible = True
                            Return False
                        End If

                    End If

                Next
            End If
        End If
        Return True
    End Function
#Region "Events"
    Private Sub TXT_Tmin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Tmin.LostFocus
        TXT_Check(Me.TXT_Tmin)

    End Sub
    Private Sub TXT_Tmax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Tmax.LostFocus
        TXT_Check(Me.TXT_Tmax)

    End Sub
    ''' <summary>
    ''' Text that is not a number, or that holds a decimal separator, becomes "0", which through
    ''' TextChanged also rebuilds the step list. AnyChange is set even when the text was valid.
    ''' </summary>
    Private Sub TXT_Check(ByVal txt As TextBox)


        If IsNumber(txt.Text) = False Then
            txt.Text = "0"
            MsgBox("Only integer values are permitted", MsgBoxStyle.Information, "Wrong value")
        End If
        If txt.Text.Contains(",") Or txt.Text.Contains(".") Then
            txt.Text = "0"
            MsgBox("Only integer values are permitted", MsgBoxStyle.Information, "Wrong value")
        End If

        AnyChange = True
        Return
    End Sub
    ''' <summary>
    ''' Stores only into the fields: the grid goes to Tbl_Values, and the limits and step go through
    ''' the setters, which also refresh the step list and the cell shading. SelectedItem is non-null
    ''' here because Checks returned True.
    ''' </summary>
    Private Sub BT_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Save.Click

        If Not Checks() Then
            Exit Sub
        End If

        _Tbl_Values = GetValues()

        _Tmin = Convert.ToInt32(Me.TXT_Tmin.Text.Trim)
        _Tmax = Convert.ToInt32(Me.TXT_Tmax.Text.Trim)
        _TStep = Convert.ToInt32(Me.CB_Step.SelectedItem.ToString.Trim)


    End Sub
    ''' <summary>
    ''' Only hides the panel; the grid contents and fields stay for the next time it is shown.
    ''' </summary>
    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Visible = False
        Me.SendToBack()

    End Sub
    Private Sub Btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Clear.Click
        'reset the limits and the step, then clear the datagridview
        _Tmin = 0
        ' Tmax is set before the step so that the list rebuilt for the span 0 to 1 contains 1 for
        ' the _TStep setter to select. That opens cells 0 and 1 before the loop below empties
        ' every cell.
        _Tmax = 1
        _TStep = 1

        For j As UInt16 = 0 To Me.dgvCustomC.Rows.Count - 1
            For i As UInt16 = 0 To Me.dgvCustomC.ColumnCount - 1
                Me.dgvCustomC.Rows(j).Cells(i).Value = ""
            Next
        Next
    End Sub
    ''' <summary>
    ''' Key=Value lines set the family, Min and Max through the setters, plus a held step. Each
    ''' other non-empty line without "=" and without "Values" is one whole-number entry, scaled by
    ''' 100 as in GetValues. The grid is filled first and reshaped afterwards, which blanks cells
    ''' beyond the last point.
    ''' </summary>
    Private Sub BTN_LOAD_CUSTOM_FILE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_LOAD_CUSTOM_FILE.Click

        Dim str As String = ""
        Dim separator() As String = Nothing
        Dim tbl(150) As Integer
        Dim iv As UInt16 = 0
        Dim f As System.IO.StreamReader
        Dim TemperatureStep As Integer
        Dim binReader As System.IO.BinaryReader = Nothing
        AnyChange = False
        Btn_Read = True
        ReadModule = False
        Star = False
        OFD.Filter = "(*.txt*)|*.txt*"
        OFD.DefaultExt() = "txt"
        OFD.FileName = ""
        OFD.Title = "Open VALRABEX 5000 Series Module Configuration"
        ' ModuleFileName is assigned before the empty-name test, so cancelling the dialog also
        ' sets it to empty.
        OFD.ShowDialog()
        Dim myfile As String = OFD.FileName
        ModuleFileName = myfile
        FileName = ""
        FileName = OFD.FileName
        If FileName = "" Then
            Exit Sub
        End If


        'opening of the file
        Try

            f = New System.IO.StreamReader(FileName)


        Catch ex As Exception

            MsgBox(ex.Message)
            Return
        End Try
        ' Builds the grid only when it has no rows, so LoadValues has cells to write into.
        initialization()

        Try
        ' ReadLine returns Nothing at the end of the file, and VB string equality treats Nothing
        ' as empty, so the loop stops there and also at the first blank line.
        Do
            str = f.ReadLine
            If Not String.IsNullOrEmpty(str) Then
                separator = str.Split(CChar("="))
                If separator.Count = 2 Then
                    If separator(0).ToString.Trim = "Sensor family" Then
                        Select Case separator(1).ToString.Trim
                            Case "TC"
                                _SensorFamily = SensorFamilies.TC                        'set thermocouple family 
                            Case "RTD"
                                _SensorFamily = SensorFamilies.RTD                          'set rtd family
                            Case "VLT"
                                _SensorFamily = SensorFamilies.V                            'set voltage family
                            Case "RES"
                                _SensorFamily = SensorFamilies.RES                          'set resistance family
                            Case "POT"
                                _SensorFamily = SensorFamilies.POT                          'set potentiometer family
                        End Select
                    End If


                    If separator(0).ToString.Trim = "Min" Then
                        ' Convert.ToInt64 accepts surrounding spaces but not a fraction; a bad
                        ' number throws and ends the load through the Catch below.
                        _Tmin = CInt(Convert.ToInt64(separator(1).ToString))
                    End If
                    If separator(0).ToString.Trim = "Max" Then
                        _Tmax = CInt(Convert.ToInt64(separator(1).ToString))

                    End If
                    If separator(0).ToString.Trim = "Step" Then
                        TemperatureStep = CInt(Convert.ToInt64(separator(1).ToString))
                    End If


                Else
                    If Not separator(0).ToString.Contains("Values") Then

                        ' Each value line gives one entry, for example "120" gives 12000. The
                        ' buffer has 151 slots, and one more line throws and is reported by the
                        ' Catch.
                        tbl(iv) = CInt(Convert.ToInt64(str.ToString) * 100)
                        iv = iv + 1
                    End If
                End If
            End If
        Loop Until str = String.Empty
        Catch ex As Exception
            MsgBox(ex.Message)
            Return
        Finally
            ' Runs on both paths, including the Return inside Catch, so the reader is closed after
            ' a parse error too.
            f.Close()
        End Try
        ' Shrinks the buffer to the count actually read, so LoadValues writes only those cells and
        ' the rest keep their earlier contents.
        ReDim Preserve tbl(0 To iv - 1)
        _Tbl_Values = tbl


        'assign the read values to the grid
        LoadValues()

        ' Applied last because the Min and Max setters have already rebuilt the step list, so this
        ' value can be selected from it and SelectedStep shades and relabels the grid.
        _TStep = TemperatureStep

    End Sub
    ''' <summary>
    ''' Writes the current grid without calling Checks. The grid and controls are copied into the
    ''' fields first. Then the file gets a family line, Min, Max, Step, a "Values" line and all 100
    ''' entries divided by 100. SelectedItem must not be Nothing, since it is converted before the
    ''' Try.
    ''' </summary>
    Private Sub BTN_SAVE_CUSTOM_FILE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_SAVE_CUSTOM_FILE.Click

        Dim path As String = ""
        Dim Unit As String = ""
        Dim font As New Font("Courier New", 8)
        SFD.Title = "Save VALRABEX 5000 Series Module Configuration"        'set the title of saving window
        SFD.FileName = "" 'set the filename
        SFD.Filter = "(*.txt)|*.txt"                                  'set the file type
        SFD.DefaultExt = "txt"                                          'set the default extension
        SFD.ShowDialog()                                                'set saving window
        path = SFD.FileName
        If path = "" Then Exit Sub
        ModuleFileName = path


        _Tbl_Values = GetValues()

        _Tmin = Convert.ToInt32(Me.TXT_Tmin.Text.Trim)
        _Tmax = Convert.ToInt32(Me.TXT_Tmax.Text.Trim)
        _TStep = Convert.ToInt32(Me.CB_Step.SelectedItem.ToString.Trim)

        ' FileMode.Create replaces an existing file of the same name.
        Dim fs1 As New System.IO.StreamWriter(System.IO.File.Open(path, System.IO.FileMode.Create))

        Try


            ' Unit is passed ByRef, but getSensFamily leaves it empty, so the later line reads
            ' just "Values".
            fs1.WriteLine("Sensor family(RES) =" + getSensFamily(Unit))

            fs1.WriteLine("Min=" + CStr(_Tmin))
            fs1.WriteLine("Max=" + CStr(_Tmax))
            fs1.WriteLine("Step=" + CStr(_TStep))
            fs1.WriteLine("Values" + Unit)
            ' Dividing by 100 undoes the scaling. When the cells hold whole numbers, as Checks
            ' requires, 12000 is written as "120", which the loader's integer parse reads back;
            ' closed cells are written as 0.
            For j As UInt16 = 0 To _Tbl_Values.Count - 1
                fs1.WriteLine(Tbl_Values(j) / 100)
            Next
            fs1.Close()

        Catch ex As Exception
            MsgError(ex.Message)
            If Not IsNothing(fs1) Then
                fs1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns "RES" only when _SensorFamily equals SensorFamilies.RES. Otherwise the function ends
    ''' without a Return and yields Nothing, which concatenates as empty text.
    ''' </summary>
    Private Function getSensFamily(ByRef Unit As String) As String
        Select Case _SensorFamily
            Case SensorFamilies.RES
                Return ("RES")
        End Select
    End Function

#End Region
End Class
