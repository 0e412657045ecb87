' Shows and edits the model's time-series inputs, which live in the shared two-dimensional GeoIN
' array. Each GeoIN column number from 1 to 33 is one quantity, and each row number from 1 to
' GeoIN_Lines is one time step. On load, open_geocarb_par runs first, then Load_geoInput copies 25
' of the 33 columns into a DataTable and binds it to the grid. Each cell edit copies the whole
' grid back through UpdateInputArray, and many menu items overwrite whole GeoIN columns from other
' shared arrays before rebuilding the grid. The changeInputs flag ("yes"/"no") records unsaved
' changes, and Chart1 sits over the grid to plot one column against age.
Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.Win32
Imports system.diagnostics

Imports dotnetCHARTING
Imports dotnetCHARTING.WinForms
Public Class GeoCarbIn

    Dim DV As DataView

    ''' <summary>
    ''' Fills the GI labels, lays out the controls, lists the quantities that can be plotted, then
    ''' reads the inputs and builds the grid. A wait cursor is shown while this runs.
    ''' </summary>
    Private Sub GeoCarbIn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each GI index equals the GeoIN column number it labels. From 2 upward, an even index is
        ' a value and the odd index after it is that value's uncertainty, for example GI(4) "d13C"
        ' and GI(5) "ed13c". Draw_XY depends on this pairing when it adds error bars.
        GI(1) = "Age"
        GI(2) = "Sr"
        GI(3) = "eSr"
        GI(4) = "d13C"
        GI(5) = "ed13c"
        GI(6) = "d34S"
        GI(7) = "ed34S"
        GI(8) = "fR"
        GI(9) = "eFR"
        GI(10) = "fL"
        GI(11) = "efL"
        GI(12) = "fA (Berner)"
        GI(13) = "efA (Berner)"
        GI(14) = "fA_G"
        GI(15) = "efA_G"
        GI(16) = "fAw_fA (Berner)"
        GI(17) = "efAw_Fa (Berner)"
        GI(18) = "fAw_fA_G"
        GI(19) = "efAw_fA_G"
        GI(20) = "fD (Berner)"
        GI(21) = "efD (Berner)"
        GI(22) = "fd_G"
        GI(23) = "efD_G"
        GI(24) = "RT"
        GI(25) = "eRT"
        GI(26) = "GEOG (Berner)"
        GI(27) = "eGEOG (Berner)"
        GI(28) = "GEOG_G"
        GI(29) = "eGEOG_G"
        GI(30) = "fSR"
        GI(31) = "eFSR"
        GI(32) = "fC"
        GI(33) = "efC"


        ' The grid takes 90% of the form width. The list box starts just right of it, at 1.02
        ' times the grid width, and reaches 98% of the form width. For a 1000 px form: grid 900,
        ' list box left 918, list box width 62.
        DataGridView1.Width = Me.Width * 0.9
        DataGridView1.Height = Me.Height * 0.9 - DataGridView1.Top
        ListBox1.Left = DataGridView1.Width * 1.02
        ListBox1.Height = DataGridView1.Height
        ListBox1.Width = Me.Width * 0.98 - ListBox1.Left
        ' Only even indices 2 to 32 are listed, as entries such as "4: d13C". The ListBox handler
        ' reads the leading number back with Val, so Age and the odd uncertainty columns can never
        ' be picked for plotting.
        For I = 2 To 33 Step 2
            ListBox1.Items.Add(CStr(I) & ": " & GI(I))
        Next
        Chart1.Application = "YOUR-DOTNETCHARTING-LICENSE-KEY"
        ' The chart covers exactly the grid's area and starts hidden. Switching Visible is how the
        ' form moves between the table view and the chart view.
        Chart1.Top = DataGridView1.Top
        Chart1.Left = DataGridView1.Left
        Chart1.Width = DataGridView1.Width
        Chart1.Height = DataGridView1.Height
        Chart1.Visible = False
        TextBox1.Width = Me.Width * 0.98 - TextBox1.Left
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' open_geocarb_par must run before Load_geoInput, because Load_geoInput builds its rows
        ' from GeoIN and GeoIN_Lines.
        open_geocarb_par()
        Call Load_geoInput()
        ' Cleared after loading, so the freshly loaded data counts as unchanged and only later
        ' edits bring up the save prompt on exit.
        changeInputs = "no"

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Asks about saving only when changeInputs is "yes". Answering No closes the form without
    ''' writing the changed GeoIN values.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        If changeInputs = "yes" Then
            If (MessageBox.Show("Do you want to save the changes to GEOCARB_input_arrays.csv?", "Changed time-serie values", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes) Then
                Save_Geocarb_Par()
            End If

        End If

        Me.Close()
    End Sub
    ''' <summary>
    ''' Reloads and rebuilds the grid without checking changeInputs, so no save prompt appears
    ''' first.
    ''' </summary>
    Private Sub OpenInputFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        open_geocarb_par()
        Call Load_geoInput()
    End Sub
    Public Sub UpdateInputArray(ByVal DV)
        ' The parameter is replaced by the grid's current DataSource. The method therefore always
        ' reads the DataView that Load_geoInput last bound, whatever the caller passes.
        DV = DataGridView1.DataSource
        Dim Value
        Dim I As Integer
        Dim J As Integer

        For I = 0 To DV.Count - 1

            ' An empty cell, such as one the user cleared, comes back as DBNull and is stored as 0
            ' instead of failing the assignment.
            Value = DV.Item(I)("Age")
            J = 1
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("Sr")
            J = 2
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("eSr")
            J = 3
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("d13C")
            J = 4
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("ed13c")
            J = 5
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("d34S")
            J = 6
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("ed34S")
            J = 7
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("fR")
            J = 8
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("eFR")
            J = 9
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If

            Value = DV.Item(I)("fL")
            J = 10
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("efL")
            J = 11
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If

            ' The grid has no columns for GeoIN indices 12 and 13, so J jumps from 11 to 14.
            Value = DV.Item(I)("fA_G")
            J = 14
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("efA_G")
            J = 15
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("fAw_fA_G")
            J = 18
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("efAw_fA_G")
            J = 19
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("fd_G")
            J = 22
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("efD_G")
            J = 23
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If

            Value = DV.Item(I)("RT")
            J = 24
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("eRT")
            J = 25
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("GEOG_G")
            J = 28
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("eGEOG_G")
            J = 29
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If

            Value = DV.Item(I)("fSR")
            J = 30
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("eFSR")
            J = 31
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("fC")
            J = 32
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
            Value = DV.Item(I)("efC")
            J = 33
            If IsDBNull(Value) Then
                GeoIN(J, I + 1) = 0
            Else
                GeoIN(J, I + 1) = Value
            End If
        Next

        ' Marks the inputs as changed and sets GeoIN_Lines to the view's row count. Later loops,
        ' the chart and Load_geoInput then all use the number of rows now in the grid.
        changeInputs = "yes"
        GeoIN_Lines = DV.Count
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from GeoIN. It makes a new 25-column DataTable, adds one row per GeoIN row
    ''' from 1 to GeoIN_Lines, binds it through a new DataView, and sets column formats. Every menu
    ''' item that changes GeoIN calls this to refresh the display. Those callers set their red
    ''' marking afterwards, because this method sets the blue colours again.
    ''' </summary>
    Private Sub Load_geoInput()
        Dim I As Integer
        Dim J As Integer
        Dim myValue As Double
        Dim dtable As DataTable
        Dim DV As DataView
        dtable = New DataTable

        ' Age is an integer column, so fractional ages are held as whole numbers in the grid.
        ' UpdateInputArray then writes those whole numbers back into GeoIN column 1.
        dtable.Columns.Add("Age", GetType(System.Int32))
        dtable.Columns.Add("Sr", GetType(System.Double))
        dtable.Columns.Add("eSr", GetType(System.Double))
        dtable.Columns.Add("d13C", GetType(System.Double))
        dtable.Columns.Add("ed13c", GetType(System.Double))
        dtable.Columns.Add("d34S", GetType(System.Double))
        dtable.Columns.Add("ed34S", GetType(System.Double))
        dtable.Columns.Add("fR", GetType(System.Double))
        dtable.Columns.Add("eFR", GetType(System.Double))
        dtable.Columns.Add("fL", GetType(System.Double))
        dtable.Columns.Add("efL", GetType(System.Double))
        dtable.Columns.Add("fA_G", GetType(System.Double))
        dtable.Columns.Add("efA_G", GetType(System.Double))
        dtable.Columns.Add("fAw_fA_G", GetType(System.Double))
        dtable.Columns.Add("efAw_fA_G", GetType(System.Double))
        dtable.Columns.Add("fd_G", GetType(System.Double))
        dtable.Columns.Add("efD_G", GetType(System.Double))
        dtable.Columns.Add("RT", GetType(System.Double))
        dtable.Columns.Add("eRT", GetType(System.Double))
        dtable.Columns.Add("GEOG_G", GetType(System.Double))
        dtable.Columns.Add("eGEOG_G", GetType(System.Double))
        dtable.Columns.Add("fSR", GetType(System.Double))
        dtable.Columns.Add("eFSR", GetType(System.Double))
        dtable.Columns.Add("fC", GetType(System.Double))
        dtable.Columns.Add("efC", GetType(System.Double))


        ' An exception while rows are being filled goes to the empty Catch. No further rows are
        ' added, and the rows already added stay in the table.
        With dtable
            Try
                For I = 1 To GeoIN_Lines
                    Dim newrow As DataRow = dtable.NewRow()
                    ' All 33 GeoIN columns are read for each row, but a value is stored only when
                    ' its J has a table column. For example, J = 4 goes to "d13C", while J = 12 or
                    ' 26 is read and dropped.
                    For J = 1 To 33
                        myValue = GeoIN(J, I)
                        If J = 1 Then newrow("Age") = myValue
                        If J = 2 Then newrow("Sr") = myValue
                        If J = 3 Then newrow("eSr") = myValue
                        If J = 4 Then newrow("d13C") = myValue
                        If J = 5 Then newrow("ed13c") = myValue
                        If J = 6 Then newrow("d34S") = myValue
                        If J = 7 Then newrow("ed34S") = myValue
                        If J = 8 Then newrow("fR") = myValue
                        If J = 9 Then newrow("eFR") = myValue
                        If J = 10 Then newrow("fL") = myValue
                        If J = 11 Then newrow("efL") = myValue

                        If J = 14 Then newrow("fA_G") = myValue
                        If J = 15 Then newrow("efA_G") = myValue

                        If J = 18 Then newrow("fAw_fA_G") = myValue
                        If J = 19 Then newrow("efAw_fA_G") = myValue

                        If J = 22 Then newrow("fd_G") = myValue
                        If J = 23 Then newrow("efD_G") = myValue

                        If J = 24 Then newrow("RT") = myValue
                        If J = 25 Then newrow("eRT") = myValue
                        If J = 28 Then newrow("GEOG_G") = myValue
                        If J = 29 Then newrow("eGEOG_G") = myValue

                        If J = 30 Then newrow("fSR") = myValue
                        If J = 31 Then newrow("eFSR") = myValue
                        If J = 32 Then newrow("fC") = myValue
                        If J = 33 Then newrow("efC") = myValue


                    Next
                    .Rows.Add(newrow)
                Next
            Catch
            End Try
        End With

        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan

        ' A new DataView replaces the grid's earlier binding each time. UpdateInputArray later
        ' reads this same view through DataSource.
        DV = New DataView(dtable)
        DataGridView1.DataSource = DV

        ' Indices 0 to 24 cover all 25 table columns. Turning off sorting keeps the view order
        ' equal to GeoIN row order, which UpdateInputArray's I + 1 mapping needs.
        For I = 0 To 24
            DataGridView1.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' "N2" shows two decimals only on screen; the stored Doubles keep full precision. Age,
        ' d13C, d34S and fL get no format and show their default text.
        DataGridView1.Columns("Sr").DefaultCellStyle.Format = "N2"
        DataGridView1.Columns("eSr").DefaultCellStyle.Format = "N2"

        DataGridView1.Columns("ed13c").DefaultCellStyle.Format = "N2"
        DataGridView1.Columns("ed34S").DefaultCellStyle.Format = "N2"

        DataGridView1.Columns("fR").DefaultCellStyle.Format = "N2"
        DataGridView1.Columns("eFR").DefaultCellStyle.Format = "N2"

        DataGridView1.Columns("efL").DefaultCellStyle.Format = "N2"

        DataGridView1.Columns("fA_G").DefaultCellStyle.Format = "N2"
        DataGridView1.Columns("efA_G").DefaultCellStyle.Format = "N2"
        ' Blue marks the fA_G, fAw_fA_G, fd_G and GEOG_G pairs. Menu items can overwrite these
        ' from GeoIN columns 12–13, 16–17, 20–21 and 26–27 or from other arrays, and those items
        ' turn the overwritten columns red afterwards.
        DataGridView1.Columns("fA_G").DefaultCellStyle.ForeColor = Color.Blue
        DataGridView1.Columns("efA_G").DefaultCellStyle.ForeColor = Color.Blue

        DataGridView1.Columns("fAw_fA_G").DefaultCellStyle.Format = "N2"
        DataGridView1.Columns("efAw_fA_G").DefaultCellStyle.Format = "N2"
        DataGridView1.Columns("fAw_fA_G").DefaultCellStyle.ForeColor = Color.Blue
        DataGridView1.Columns("efAw_fA_G").DefaultCellStyle.ForeColor = Color.Blue

        DataGridView1.Columns("fd_G").DefaultCellStyle.Format = "N2"
        DataGridView1.Columns("efD_G").DefaultCellStyle.Format = "N2"
        DataGridView1.Columns("fd_G").DefaultCellStyle.ForeColor = Color.Blue
        DataGridView1.Columns("efD_G").DefaultCellStyle.ForeColor = Color.Blue

        DataGridView1.Columns("RT").DefaultCellStyle.Format = "N2"
        DataGridView1.Columns("eRT").DefaultCellStyle.Format = "N2"

        DataGridView1.Columns("GEOG_G").DefaultCellStyle.Format = "N2"
        DataGridView1.Columns("eGEOG_G").DefaultCellStyle.Format = "N2"
        DataGridView1.Columns("GEOG_G").DefaultCellStyle.ForeColor = Color.Blue
        DataGridView1.Columns("eGEOG_G").DefaultCellStyle.ForeColor = Color.Blue

        DataGridView1.Columns("fSR").DefaultCellStyle.Format = "N2"
        DataGridView1.Columns("eFSR").DefaultCellStyle.Format = "N2"

        DataGridView1.Columns("fC").DefaultCellStyle.Format = "N2"
        DataGridView1.Columns("efC").DefaultCellStyle.Format = "N2"

        ' Hides the chart so that the grid is what the user sees after any reload.
        Chart1.Visible = False
    End Sub
    ''' <summary>
    ''' RowValg uses the same GeoIN column numbering as Load_geoInput, so 30 selects "fSR". NewValue
    ''' is put into that column for each of the GeoIN_Lines new rows. The table built here is not
    ''' bound to the grid.
    ''' </summary>
    Private Sub Change_Columns_geoInput(ByVal RowValg As Integer, ByVal NewValue As Double)
        Dim I As Integer
        Dim RowValue As Integer
        Dim myValue As Double
        Dim dtable As DataTable
        dtable = New DataTable


        With dtable
            Try
                For I = 1 To GeoIN_Lines
                    Dim newrow As DataRow = dtable.NewRow()
                    RowValue = RowValg
                    myValue = NewValue
                    If RowValue = 1 Then newrow("Age") = myValue
                    If RowValue = 2 Then newrow("Sr") = myValue
                    If RowValue = 3 Then newrow("eSr") = myValue
                    If RowValue = 4 Then newrow("d13C") = myValue
                    If RowValue = 5 Then newrow("ed13c") = myValue
                    If RowValue = 6 Then newrow("d34S") = myValue
                    If RowValue = 7 Then newrow("ed34S") = myValue
                    If RowValue = 8 Then newrow("fR") = myValue
                    If RowValue = 9 Then newrow("eFR") = myValue

                    If RowValue = 10 Then newrow("fL") = myValue
                    If RowValue = 11 Then newrow("efL") = myValue

                    If RowValue = 14 Then newrow("fA_G") = myValue
                    If RowValue = 15 Then newrow("efA_G") = myValue

                    If RowValue = 18 Then newrow("fAw_fA_G") = myValue
                    If RowValue = 19 Then newrow("efAw_fA_G") = myValue

                    If RowValue = 22 Then newrow("fd_G") = myValue
                    If RowValue = 23 Then newrow("efD_G") = myValue
                    If RowValue = 24 Then newrow("RT") = myValue
                    If RowValue = 25 Then newrow("eRT") = myValue
                    If RowValue = 28 Then newrow("GEOG_G") = myValue
                    If RowValue = 29 Then newrow("eGEOG_G") = myValue
                    If RowValue = 30 Then newrow("fSR") = myValue
                    If RowValue = 31 Then newrow("eFSR") = myValue
                    If RowValue = 32 Then newrow("fC") = myValue
                    If RowValue = 33 Then newrow("efC") = myValue
                    .Rows.Add(newrow)
                Next
            Catch
            End Try
        End With

        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan

        Chart1.Visible = False
    End Sub
    ''' <summary>
    ''' Switches to the chart view and plots the column last picked in the list box, which is held
    ''' in GIParameter.
    ''' </summary>
    Private Sub DrawToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrawToolStripMenuItem.Click
        ''Show Chart
        Chart1.Visible = True

        Call chart_setup()
        Call Draw_XY(GI(GIParameter), GIParameter)

    End Sub
    ''' <summary>
    ''' Builds one series with one point per GeoIN row, from 1 to GeoIN_Lines. Each point's X is the
    ''' negated age, so older times plot further left: a row with Age 300 plots at X = -300. heading
    ''' is only read, as the series name.
    ''' </summary>
    Private Sub Draw_XY(ByRef heading As String, ByVal parameter As Integer)
        Dim C As Integer
        Dim errorColumn As Integer
        Dim SC As New SeriesCollection
        Dim S As New Series
        Chart1.Visible = True
        S.Name = heading
        For C = 1 To GeoIN_Lines
            Dim e As New Element
            e.XValue = GeoIN(1, C) * -1
            e.YValue = GeoIN(parameter, C)
            Select Case parameter
                ' Even columns get error bars from the column after them, added as a plus and a
                ' minus offset. For example, for parameter 2 (Sr), a row whose eSr is 0.5 gets
                ' offsets +0.5 and -0.5. Odd columns get no bars.
                Case 2, 4, 6, 8, 10, 12, 14, 16, 18, 20, 22, 24, 26, 28, 30, 32
                    errorColumn = parameter + 1
                    e.SubValues.Add(SubValue.FromOffset(GeoIN(errorColumn, C)))
                    e.SubValues.Add(SubValue.FromOffset(GeoIN(errorColumn, C) * -1))

            End Select
            S.Elements.Add(e)
        Next

        SC.Add(S)

        ' The series is black by default. Columns 12, 16, 20 and 26 are drawn red, and their
        ' alternatives 14, 18, 22 and 28 blue, so the two versions can be told apart when
        ' overlaid. The odd cases listed below change nothing and stay black.
        SC(0).DefaultElement.Color = Color.Black
        Select Case parameter
            Case 12, 16, 20, 26
                SC(0).DefaultElement.Color = Color.Red
            Case 14, 18, 22, 28
                SC(0).DefaultElement.Color = Color.Blue
            Case 13
            Case 15
            Case 17
            Case 19
            Case 21
        End Select

        ' Marker bands use negated ages to match the X values. The LPIA band runs from -LPIA_End
        ' to -LPIA_Start, and the other two bands are fixed at 444–446 and 0–30 before present.
        ' The markers are cleared first so that repeated draws hold one band of each kind.
        Dim m_RegionLPIA As New AxisMarker("LPIA", New Background(Color.FromArgb(100, Color.LightBlue)), -LPIA_End, -LPIA_Start)
        Chart1.XAxis.Markers.Clear()
        Chart1.XAxis.Markers.Add(m_RegionLPIA)
        Dim m_RegionHirnantian As New AxisMarker("Hirnantian", New Background(Color.FromArgb(100, Color.LightBlue)), -446, -444)
        Chart1.XAxis.Markers.Add(m_RegionHirnantian)

        Dim m_RegionECIA As New AxisMarker("ECIA", New Background(Color.FromArgb(100, Color.LightBlue)), 0, -30)
        Chart1.XAxis.Markers.Add(m_RegionECIA)



        ' Hides the title box that chart_setup filled and placed, so filevgp does not show on the
        ' plotted chart.
        Chart1.TitleBox.Visible = False
        ' The new series is added to whatever chart_setup left in place. With CheckBox1 unchecked,
        ' earlier series stay and are overlaid.
        Chart1.SeriesCollection.Add(SC)
    End Sub
    ''' <summary>
    ''' Prepares the chart before each Draw_XY call. When CheckBox1 is checked, the earlier series
    ''' are removed so only the new column shows. Otherwise series build up, for example fA in red
    ''' (12) next to fA_G in blue (14). DefaultSeries.Type is set twice, and the later Scatter value
    ''' is the one in effect.
    ''' </summary>
    Private Sub chart_setup()
        If CheckBox1.Checked = True Then Chart1.SeriesCollection.Clear()
        Chart1.RefreshChart()
        Chart1.Type = ChartType.Combo
        Chart1.DefaultSeries.Type = SeriesType.Line
        Chart1.LegendBox.Visible = False
        Chart1.Debug = True
        Chart1.Title = filevgp
        Chart1.DefaultSeries.Type = SeriesType.Scatter
        Chart1.TitleBox.Position = TitleBoxPosition.FullBottom
        Chart1.XAxis.Label.Text = "Age (Ma)"
        ' The Y label uses the same GIParameter that the callers pass to Draw_XY, so the label
        ' always matches the plotted column.
        Chart1.YAxis.Label.Text = GI(GIParameter)
    End Sub
    ''' <summary>
    ''' Val reads only the leading number of an entry, stopping at the colon: "18: fAw_fA_G" gives
    ''' 18.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        GIParameter = Val(ListBox1.Text)
        ' Redraws only while the chart view is shown. In the grid view, a new pick only changes
        ' the description and the column that the next Draw will plot.
        If Chart1.Visible Then
            Call chart_setup()
            Call Draw_XY(GI(GIParameter), GIParameter)
        End If

        TextBox1.Text = ""
        Dim TheInf As String

        ' Each even index that the list box offers has a case here. Pairs such as 12 and 14 share
        ' one text because both are variants of the same quantity.
        Select Case GIParameter
            Case 2
                TheInf = "Strontium isotopic composition of shallow-marine carbonate"
            Case 4
                TheInf = "Stable carbon isotopic composition of shallow-marine carbonate"
            Case 6
                TheInf = "Stable sulfur isotopic composition of shallow-marine carbonate"
            Case 8
                TheInf = "Effect of relief on chemical weathering at time (t) relative to the present-day"
            Case 10
                TheInf = "Land area covered by carbonates at time (t) relative to the present-day"
            Case 12, 14
                TheInf = "Land area at time (t) relative to the present-day"
            Case 16, 18
                TheInf = "Fraction of land area undergoing chemical weathering"
            Case 20, 22
                TheInf = "Global river runoff at time (t) relative to the present-day in the absence of changes in solar luminosity and CO2"
            Case 24
                TheInf = "Coefficient of continental runoff versus temperature change, where fD=1+RT*(T-T0)"
            Case 26, 28
                TheInf = "Change in land mean surface temperature that is undergoing chemical weathering at time (t) relative to the present-day in the absence of changes in solar luminosity and CO2 (see p. 35 in Berner 2004)"

            Case 30
                TheInf = "Seafloor creation rate at time (t) relative to the present-day (we use subduction flux as a proxy back to 400 Ma)"
            Case 32
                TheInf = "Effect of carbonate content of subducting oceanic crust on CO2 degassing rate at time (t) relative to the present-day; 0.75 for >150 Ma, then ramps up linearly to 1 at present-day"
        End Select
        TextBox1.Text = TheInf

    End Sub

    ''' <summary>
    ''' Like the other library menu items, this passes a folder under gm_pat\Library and a message
    ''' prefix to Delete_Copy, which swaps in that folder's pair of input files.
    ''' </summary>
    Private Sub RoyerEtAl2018ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoyerEtAl2018ToolStripMenuItem.Click
        Dim text As String
        Dim liblocation As String
        liblocation = gm_pat & "\Library\Royer2014\"

        text = "Original Royer et al. (2014) saved as "

        Delete_Copy(liblocation, text)

    End Sub
    Private Sub MyOqnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim text As String
        Dim liblocation As String
        ' Uses a fixed drive path instead of gm_pat, unlike MyOwnToolStripMenuItem_Click, which
        ' builds the same folder name from gm_pat.
        liblocation = "C:\gmap\Library\MyOwn\"
        text = "MyOwn saved as "
        Delete_Copy(liblocation, text)
    End Sub
    ''' <summary>
    ''' Replaces the working arrays and summaries files in gm_pat with the pair from liblocation. It
    ''' then re-reads them and rebuilds the grid. changeInputs is not checked, so unsaved GeoIN
    ''' edits are replaced without a prompt. The message names only the arrays file.
    ''' </summary>
    Private Sub Delete_Copy(ByVal liblocation As String, ByVal textmessage As String)

        Dim arrayLibrary As String
        Dim parameterLibrary As String
        Dim arrayInput As String
        Dim parameterInput As String
        arrayLibrary = liblocation & "GEOCARB_input_arrays.csv"
        parameterLibrary = liblocation & "GEOCARB_input_summaries.csv"

        arrayInput = gm_pat & "\GEOCARB_input_arrays.csv"
        parameterInput = gm_pat & "\GEOCARB_input_summaries.csv"

        ' File.Copy here does not overwrite, so the working files are deleted first, and only when
        ' the library holds both files; otherwise the working files stay and nothing is reloaded.
        If File.Exists(arrayLibrary) = True And File.Exists(parameterLibrary) = True Then
            System.IO.File.Delete(arrayInput)
            System.IO.File.Delete(parameterInput)
            System.IO.File.Copy(arrayLibrary, arrayInput)
            System.IO.File.Copy(parameterLibrary, parameterInput)
            open_geocarb_par()
            Call Load_geoInput()
            MessageBox.Show(textmessage & arrayInput & "  and uploaded")
        End If
    End Sub
    ''' <summary>
    ''' Writes the inputs and clears changeInputs, so Exit does not prompt again until the next
    ''' edit.
    ''' </summary>
    Private Sub SaveInputFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveInputFileToolStripMenuItem.Click
        Save_Geocarb_Par()
        MessageBox.Show("Saved as " & gm_pat & "\GEOCARB_input_arrays.csv")
        changeInputs = "no"
    End Sub
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
    ''' <summary>
    ''' Each committed cell edit copies the whole grid back into GeoIN and sets changeInputs to
    ''' "yes".
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged

        UpdateInputArray(DV)

    End Sub

    Private Sub ListBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub ReplaceAColumnWithAConstantValueToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

    End Sub


    Private Sub MarcillyEtAl2021MOdel12ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MarcillyEtAl2021MOdel12ToolStripMenuItem.Click
        Dim text As String
        Dim liblocation As String
        liblocation = gm_pat & "\Library\M12\"
        text = "Original Marcilly et al. (2021) MODEL 12 saved as "
        Delete_Copy(liblocation, text)

    End Sub

    Private Sub MarcillyEtAl2021Model11ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MarcillyEtAl2021Model11ToolStripMenuItem.Click
        Dim text As String
        Dim liblocation As String
        liblocation = gm_pat & "\Library\M11\"
        text = "Original Marcilly et al. (2021) MODEL 11 saved as "
        Delete_Copy(liblocation, text)

    End Sub

    ''' <summary>
    ''' Returns to the table view by hiding the chart that covers the grid.
    ''' </summary>
    Private Sub ListToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListToolStripMenuItem.Click
        Chart1.Visible = False
    End Sub

    ''' <summary>
    ''' Copies columns 26 and 27 into GEOG_G and eGEOG_G (28, 29) for every row, then rebuilds the
    ''' grid. The red marking comes after Load_geoInput, because that call sets these columns blue.
    ''' </summary>
    Private Sub ChangeGEOGGodderisToGEOGBernerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChangeGEOGGodderisToGEOGBernerToolStripMenuItem.Click
        Dim I As Integer
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            I = 1
            Do
                GeoIN(28, J) = GeoIN(26, J)
                GeoIN(29, J) = GeoIN(27, J)
                I = I + 1
            Loop While I < 34
        Next

        Call Load_geoInput()
        DataGridView1.Columns("GEOG_G").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("eGEOG_G").DefaultCellStyle.ForeColor = Color.Red

        changeInputs = "yes"
    End Sub
    ''' <summary>
    ''' Fills GEOG_G from GEOG_Temp, one value per row, and leaves eGEOG_G unchanged. It neither
    ''' sets changeInputs nor marks the column.
    ''' </summary>
    Private Sub ChangeGEOGToGATScoteseEtAl2020ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim I As Integer
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            I = 1
            Do
                GeoIN(28, J) = GEOG_Temp(J)
                I = I + 1
            Loop While I < 34
        Next
        Call Load_geoInput()
    End Sub
    Private Sub MyOwnToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MyOwnToolStripMenuItem.Click
        Dim text As String
        Dim liblocation As String
        liblocation = gm_pat & "\Library\MyOwn\"
        text = "MyOwn saved as "
        Delete_Copy(liblocation, text)

    End Sub

    ''' <summary>
    ''' Adds 2 to GEOG_G in rows 1 to GeoIN_Lines - 1, so the last row keeps its value. With 5 rows,
    ''' rows 1–4 change. changeInputs is not set here.
    ''' </summary>
    Private Sub ADD2DegreesToGEOGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim I As Integer
        For I = 1 To GeoIN_Lines - 1
            GeoIN(28, I) = GeoIN(28, I) + 2
        Next
        Call Load_geoInput()
    End Sub

    Private Sub ChangeEntireColumnsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChangeEntireColumnsToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Opens the column-changing dialog modally. If changeInputs is "yes" when it closes, the grid
    ''' is rebuilt from GeoIN to show what the dialog changed.
    ''' </summary>
    Private Sub AUTOTESTToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AUTOTESTToolStripMenuItem.Click
        Dim reset As New ChangeColumsInputFile
        reset.ShowDialog()
        If changeInputs = "yes" Then Load_geoInput()
    End Sub

    Private Sub Subtract10FcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub SetGEOG0ChangeInLandMeanSurfaceTemperatureThatIsUndergoingChemicalWeatheringAtTimetRelativeToThePresentdayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub DataGridView1_CellStateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellStateChangedEventArgs) Handles DataGridView1.CellStateChanged
    End Sub

    ''' <summary>
    ''' Fills fSR (column 30) from row 3 of degassing. The fSR handlers differ only in that row: 2,
    ''' 3, 4 or 5. eFSR is left unchanged, and the column turns red after the rebuild.
    ''' </summary>
    Private Sub SetPlateTectomicDegassingfcToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(30, J) = degassing(3, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fSR").DefaultCellStyle.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Uses degassing row 5, the same as SubductionFlux0360Ma…Model2ToolStripMenuItem_Click.
    ''' </summary>
    Private Sub SetFSRPlateTectonicDegassingToHybridModesubductionFluxZirconFrequencesMarcillyEtAl2021ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(30, J) = degassing(5, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fSR").DefaultCellStyle.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Uses degassing row 2, the same as
    ''' ScaledNormalizedZirconFrequency…M11ToolStripMenuItem_Click.
    ''' </summary>
    Private Sub SetFSRPlateTectonicDegassingToHybridModelsubductionFluxZirconFrequencesMarcillyEtAl2021ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(30, J) = degassing(2, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fSR").DefaultCellStyle.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Uses degassing row 4, the same as
    ''' CEEDSubductionFlux500MaZrTo570MaNEWToolStripMenuItem_Click.
    ''' </summary>
    Private Sub SetFSRPLateTectonicDEgassingToCEEDSubductionFlux500MaZrTo570MaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(30, J) = degassing(4, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fSR").DefaultCellStyle.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Copies the first variant into the second for three pairs: 12→14, 13→15, 16→18, 17→19, 20→22
    ''' and 21→23. Only fA_G and efA_G are turned red. fAw_fA_G, efAw_fA_G, fd_G and efD_G keep the
    ''' blue that Load_geoInput sets.
    ''' </summary>
    Private Sub SetWEATHERINGGodderisWEATHERINGBernerincludingGEOGToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SetWEATHERINGGodderisWEATHERINGBernerincludingGEOGToolStripMenuItem.Click
        Dim I As Integer
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            I = 1
            Do
                GeoIN(14, J) = GeoIN(12, J)

                GeoIN(15, J) = GeoIN(13, J)

                GeoIN(18, J) = GeoIN(16, J)

                GeoIN(19, J) = GeoIN(17, J)

                GeoIN(22, J) = GeoIN(20, J)
                GeoIN(23, J) = GeoIN(21, J)
                I = I + 1
            Loop While I < 34
        Next

        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fA_G").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("efA_G").DefaultCellStyle.ForeColor = Color.Red
    End Sub
    Private Sub SetGEOGFromGATsScoteseEtAl2021ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim I As Integer
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            I = 1
            Do
                GeoIN(28, J) = GEOG_GAT(3, J)
                GeoIN(29, J) = GEOG_GAT(3, J) * 10 / 100
                I = I + 1
            Loop While I < 34
        Next

        Call Load_geoInput()
        DataGridView1.Columns("GEOG_G").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("eGEOG_G").DefaultCellStyle.ForeColor = Color.Red

        changeInputs = "yes"
    End Sub

    ''' <summary>
    ''' Reloads the pair of input files kept in the Latest library folder through Delete_Copy.
    ''' </summary>
    Private Sub LatestToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LatestToolStripMenuItem.Click
        Dim text As String
        Dim liblocation As String
        liblocation = gm_pat & "\Library\Latest\"
        text = "Latest saved as "
        Delete_Copy(liblocation, text)

    End Sub

    ''' <summary>
    ''' Repeats the Load layout with an 85% share for the grid. The chart again covers the grid
    ''' exactly, so the view switch keeps working after a resize.
    ''' </summary>
    Private Sub GeoCarbIn_SizeChanged(sender As System.Object, e As System.EventArgs) Handles MyBase.SizeChanged
        DataGridView1.Width = Me.Width * 0.85
        DataGridView1.Height = Me.Height * 0.85 - DataGridView1.Top
        ListBox1.Left = DataGridView1.Width * 1.02
        ListBox1.Height = DataGridView1.Height
        ListBox1.Width = Me.Width * 0.98 - ListBox1.Left

        Chart1.Top = DataGridView1.Top
        Chart1.Left = DataGridView1.Left
        Chart1.Width = DataGridView1.Width
        Chart1.Height = DataGridView1.Height
        TextBox1.Width = Me.Width * 0.98 - TextBox1.Left
    End Sub

    ''' <summary>
    ''' Sets fA_G from Weather row 2 and fAw_fA_G from Weather row 3. The Weather handlers that
    ''' follow all keep row 2 for fA_G and differ only in the row used for fAw_fA_G. efA_G and
    ''' efAw_fA_G are never touched by them.
    ''' </summary>
    Private Sub UpdateFAWfAToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UpdateFAWfAToolStripMenuItem.Click
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(14, J) = Weather(2, J)
            GeoIN(18, J) = Weather(3, J)
        Next

        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fAw_fA_G").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("fA_G").DefaultCellStyle.ForeColor = Color.Red

    End Sub

    ''' <summary>
    ''' Uses Weather row 4 for fAw_fA_G.
    ''' </summary>
    Private Sub UpdateFAw10fAWithAridCorrectionToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UpdateFAw10fAWithAridCorrectionToolStripMenuItem.Click
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(14, J) = Weather(2, J)
            GeoIN(18, J) = Weather(4, J)
        Next

        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fAw_fA_G").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("fA_G").DefaultCellStyle.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Uses Weather row 5, the same as FAWfA102023OnSCOTESEReconstructionToolStripMenuItem_Click.
    ''' </summary>
    Private Sub FAw10fAWith5SutureCorrection2023ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FAw10fAWith5SutureCorrection2023ToolStripMenuItem.Click
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(14, J) = Weather(2, J)
            GeoIN(18, J) = Weather(5, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fAw_fA_G").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("fA_G").DefaultCellStyle.ForeColor = Color.Red

    End Sub

    ''' <summary>
    ''' Uses Weather row 6, the same as
    ''' FAWfA202310Plus4050NSWithAridPANGEACorrectionToolStripMenuItem_Click.
    ''' </summary>
    Private Sub UpdatefAw10fAWithAridCorrectionArcExhumationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UpdatefAw10fAWithAridCorrectionArcExhumationToolStripMenuItem.Click
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(14, J) = Weather(2, J)
            GeoIN(18, J) = Weather(6, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fAw_fA_G").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("fA_G").DefaultCellStyle.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Uses Weather row 7 for fAw_fA_G.
    ''' </summary>
    Private Sub UpdateFAw10fAAricCorrectionPALEOZOICArcExhumationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UpdateFAw10fAAricCorrectionPALEOZOICArcExhumationToolStripMenuItem.Click
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(14, J) = Weather(2, J)
            GeoIN(18, J) = Weather(7, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fAw_fA_G").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("fA_G").DefaultCellStyle.ForeColor = Color.Red

    End Sub

    ''' <summary>
    ''' Uses degassing row 4, the same as
    ''' SetFSRPLateTectonicDEgassingToCEEDSubductionFlux500MaZrTo570MaToolStripMenuItem_Click.
    ''' </summary>
    Private Sub CEEDSubductionFlux500MaZrTo570MaNEWToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CEEDSubductionFlux500MaZrTo570MaNEWToolStripMenuItem.Click
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(30, J) = degassing(4, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fSR").DefaultCellStyle.ForeColor = Color.Red

    End Sub

    ''' <summary>
    ''' Uses degassing row 3, the same as SetPlateTectomicDegassingfcToolStripMenuItem_Click.
    ''' </summary>
    Private Sub SubductionFluxCalculatedFromMerdithEtAl2021ModelNEWToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SubductionFluxCalculatedFromMerdithEtAl2021ModelNEWToolStripMenuItem.Click
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(30, J) = degassing(3, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fSR").DefaultCellStyle.ForeColor = Color.Red

    End Sub

    ''' <summary>
    ''' Uses degassing row 2 for fSR.
    ''' </summary>
    Private Sub ScaledNormalizedZirconFrequencyMarcillyEtAl2021ModelM11ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ScaledNormalizedZirconFrequencyMarcillyEtAl2021ModelM11ToolStripMenuItem.Click
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(30, J) = degassing(2, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fSR").DefaultCellStyle.ForeColor = Color.Red

    End Sub

    ''' <summary>
    ''' Uses degassing row 5 for fSR.
    ''' </summary>
    Private Sub SubductionFlux0360MaAndScalednormalizedZirconFrequency370579MaMarcillyEtAl2021Model2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SubductionFlux0360MaAndScalednormalizedZirconFrequency370579MaMarcillyEtAl2021Model2ToolStripMenuItem.Click
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(30, J) = degassing(5, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fSR").DefaultCellStyle.ForeColor = Color.Red

    End Sub


    ''' <summary>
    ''' Uses Weather row 8 for fAw_fA_G.
    ''' </summary>
    Private Sub FAw10fA2023OnSCOTESEReconstructionToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FAw10fA2023OnSCOTESEReconstructionToolStripMenuItem.Click
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(14, J) = Weather(2, J)
            GeoIN(18, J) = Weather(8, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fAw_fA_G").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("fA_G").DefaultCellStyle.ForeColor = Color.Red

    End Sub

    ''' <summary>
    ''' Uses Weather row 9 for fAw_fA_G.
    ''' </summary>
    Private Sub FAw10fA2023OnMerdithReconstructionToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FAw10fA2023OnMerdithReconstructionToolStripMenuItem.Click
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(14, J) = Weather(2, J)
            GeoIN(18, J) = Weather(9, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fAw_fA_G").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("fA_G").DefaultCellStyle.ForeColor = Color.Red

    End Sub

    ''' <summary>
    ''' Uses Weather row 10 for fAw_fA_G.
    ''' </summary>
    Private Sub FAw10fA2023OnSCOTESEReconstructionWithAridPangeaCorrectionToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FAw10fA2023OnSCOTESEReconstructionWithAridPangeaCorrectionToolStripMenuItem.Click
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(14, J) = Weather(2, J)
            GeoIN(18, J) = Weather(10, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fAw_fA_G").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("fA_G").DefaultCellStyle.ForeColor = Color.Red

    End Sub

    ''' <summary>
    ''' Uses Weather row 11 for fAw_fA_G.
    ''' </summary>
    Private Sub FAw10fA2023OnMerdithReconstructionWithAridPangeaCorrectionToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FAw10fA2023OnMerdithReconstructionWithAridPangeaCorrectionToolStripMenuItem.Click
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(14, J) = Weather(2, J)
            GeoIN(18, J) = Weather(11, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fAw_fA_G").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("fA_G").DefaultCellStyle.ForeColor = Color.Red

    End Sub

    Private Sub FAWfA102023OnSCOTESEReconstructionToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FAWfA102023OnSCOTESEReconstructionToolStripMenuItem.Click

        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(14, J) = Weather(2, J)
            GeoIN(18, J) = Weather(5, J)
        Next
        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fAw_fA_G").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("fA_G").DefaultCellStyle.ForeColor = Color.Red

    End Sub

    Private Sub FAWfA202310Plus4050NSWithAridPANGEACorrectionToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FAWfA202310Plus4050NSWithAridPANGEACorrectionToolStripMenuItem.Click
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            GeoIN(14, J) = Weather(2, J)
            GeoIN(18, J) = Weather(6, J)
        Next

        Call Load_geoInput()
        changeInputs = "yes"
        DataGridView1.Columns("fAw_fA_G").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("fA_G").DefaultCellStyle.ForeColor = Color.Red

    End Sub

    ''' <summary>
    ''' Fills d13C (column 4) from d13_30Value, one value per row, and leaves ed13c unchanged. The
    ''' column turns red after the rebuild.
    ''' </summary>
    Private Sub RunningMean30MaBinsCarrmerJarvis2020DataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim I As Integer
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            I = 1
            Do
                GeoIN(4, J) = d13_30Value(J)
                I = I + 1
            Loop While I < 34
        Next

        Call Load_geoInput()
        DataGridView1.Columns("d13C").DefaultCellStyle.ForeColor = Color.Red
        changeInputs = "yes"

    End Sub

    ''' <summary>
    ''' Fills d13C from d13_Value; the rest of the steps match the handler above.
    ''' </summary>
    Private Sub UpdateD13C52010MaCarmerJarvis2020SavitzkyGolayFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim I As Integer
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            I = 1
            Do
                GeoIN(4, J) = d13_Value(J)
                I = I + 1
            Loop While I < 34
        Next

        Call Load_geoInput()
        DataGridView1.Columns("d13C").DefaultCellStyle.ForeColor = Color.Red
        changeInputs = "yes"
    End Sub

    ''' <summary>
    ''' Saves an image of the whole form, border included, at its current size. Nothing is written
    ''' if the dialog is cancelled, but the bitmap and dialog are disposed in both cases. Both
    ''' filter entries allow only .bmp.
    ''' </summary>
    Private Sub SaveScreenAsBITMAPToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaveScreenAsBITMAPToolStripMenuItem.Click

        Dim savefile As New SaveFileDialog
        Dim screenshot As New Bitmap(Me.Width, Me.Height)

        savefile.Title = "Save entire screen to BMP file"
        savefile.Filter = "Supported Formats|*.bmp|Image files (*.bmp)|*.bmp"
        savefile.CheckFileExists = False
        savefile.FileName = "Screenshot"

        If savefile.ShowDialog() = DialogResult.OK Then
            Me.DrawToBitmap(screenshot, New Rectangle(0, 0, Me.Width, Me.Height))
            screenshot.Save(savefile.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
        End If
        screenshot.Dispose()
        savefile.Dispose()

    End Sub


    ''' <summary>
    ''' Fills Sr (column 2) from Sr_Value and d34S (column 6) from d34S_Value. Their uncertainty
    ''' columns are left unchanged.
    ''' </summary>
    Private Sub UpdateSrAndD34SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim I As Integer
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            I = 1
            Do
                GeoIN(2, J) = Sr_Value(J)
                GeoIN(6, J) = d34S_Value(J)
                I = I + 1
            Loop While I < 34
        Next

        Call Load_geoInput()
        DataGridView1.Columns("Sr").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("d34S").DefaultCellStyle.ForeColor = Color.Red
        changeInputs = "yes"

    End Sub

    ''' <summary>
    ''' Fills d13C, Sr and d34S from d13_Value, Sr_Value and d34S_Value in one pass, and marks all
    ''' three red.
    ''' </summary>
    Private Sub UpdateD13CexperimentalToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles UpdateD13CexperimentalToolStripMenuItem1.Click
        Dim I As Integer
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            I = 1
            Do
                GeoIN(4, J) = d13_Value(J)
                GeoIN(2, J) = Sr_Value(J)
                GeoIN(6, J) = d34S_Value(J)
                I = I + 1
            Loop While I < 34
        Next

        Call Load_geoInput()
        DataGridView1.Columns("d13C").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("Sr").DefaultCellStyle.ForeColor = Color.Red
        DataGridView1.Columns("d34S").DefaultCellStyle.ForeColor = Color.Red
        changeInputs = "yes"
    End Sub

    ''' <summary>
    ''' Writes only d13C, from d13_Value. Sr and d34S keep their current GeoIN values.
    ''' </summary>
    Private Sub UpdateD13CCarmerJarvis2020SrAndD34SSchachatEtAl2018ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UpdateD13CCarmerJarvis2020SrAndD34SSchachatEtAl2018ToolStripMenuItem.Click
        Dim I As Integer
        Dim J As Integer
        For J = 1 To (GeoIN_Lines)
            I = 1
            Do
                GeoIN(4, J) = d13_Value(J)
                I = I + 1
            Loop While I < 34
        Next

        Call Load_geoInput()
        DataGridView1.Columns("d13C").DefaultCellStyle.ForeColor = Color.Red
        changeInputs = "yes"
    End Sub
End Class
