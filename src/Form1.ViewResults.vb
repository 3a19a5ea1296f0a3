' Loads result files from the project folder into tables and charts. AdmixtureTable and the
' F-statistics handler both fill Form3.workTable and bind it to Form3.DataGridView1. Each one
' clears any earlier grid, builds typed columns, binds the grid, loads rows between BeginLoadData
' and EndLoadData, and only then formats the columns and shows Form3. The pie-chart handler sums
' the fractions of a chosen subsample into Form5.data before Form5 draws the chart. The menu hover
' handler enables each viewer only when a matching file exists in ProjectPath.
Imports System.Math
Imports ChartDirector
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'View results
    Private Sub AdmixtureTable(ByVal ExtName As String)
        'Show admixture table
        '  ExtName = ".Q", or "_f,_p,_q", or ".Kinship", or ".Indivffst",
        '  Individuals in rows with 1st column = label
        '             in columns PopIdx_x (x=1,2,...)
        Dim QFile = ""
        ' QFileName fills QFile by reference; an empty name means no file was chosen, so the
        ' method returns before touching the grid.
        QFileName(QFile, ExtName)
        If QFile.Length < 1 Then : Exit Sub : End If

        ' Columns left from a previous table are cleared before a new DataTable replaces
        ' workTable.
        If Form3.DataGridView1.ColumnCount > 0 Then : clearFormTable() : End If
        ' The grid is hidden and its layout suspended while rows load, so it is not redrawn row by
        ' row; it is made visible and resumed near the end.
        Form3.DataGridView1.VirtualMode = True
        Form3.DataGridView1.Visible = False
        Form3.DataGridView1.SuspendLayout()
        Form3.workTable = New DataTable("MyTable")

        Dim alColumnNames(), alColumnTypes(), workRow(0) As String
        Form3.workTable.BeginLoadData()
        Dim NumbPops, NumbIndiv As Integer
        ' FindNPopNind returns both counts by reference; with no individuals there is nothing to
        ' show.
        FindNPopNind(ExtName, QFile, NumbPops, NumbIndiv)
        If NumbIndiv < 1 Then : Exit Sub : End If
        ' Arrays hold NumbPops + 1 entries: index 0 is the individual label and 1..NumbPops are
        ' populations, so 3 populations give IndivIdx, Pop_1, Pop_2, Pop_3.
        ReDim alColumnNames(NumbPops) : ReDim alColumnTypes(NumbPops) : ReDim workRow(NumbPops)

        '创建列,第0～NumbPops列
        alColumnNames(0) = "IndivIdx" : alColumnTypes(0) = "String"
        For c As Integer = 1 To NumbPops
            alColumnNames(c) = "Pop_" + c.ToString
            alColumnTypes(c) = "Single"
        Next

        '创建列列头
        For c As Integer = 0 To NumbPops
            ' The column type is built from its name, for example "System.Single", so every value
            ' loaded is converted from a string.
            Form3.workTable.Columns.Add(alColumnNames(c), System.Type.GetType("System." + alColumnTypes(c)))
            Form3.workTable.Columns.Item(c).AllowDBNull = True
        Next
        Try : Form3.DataGridView1.DataSource = Form3.workTable
        Catch ex As Exception : MsgBox(ex.Message) : Exit Sub : End Try

        ' CustRowNumb holds the first and last 1-based individual to load; by default every
        ' individual is loaded.
        Dim CustRowNumb As Integer() = {1, NumberIndiv}
        ' Only tables with more than 5000 population columns ask the user whether to load all rows
        ' or a 100-row window.
        If NumbPops > 5000 Then
            Dim Reponse As Object = Nothing
            myInputBoxYesNo(Reponse, NumberIndiv.ToString + " indivs (rows) and " + NumbPops.ToString + " pops (cols)!" + vbCrLf +
                            "The table is too big. It may fail to show!" + vbCrLf +
                        "Continue anyway (Y/N)?" + vbCrLf +
                        "If yes, it will continue showing data." + vbCrLf +
                        "If no, it will show selected 100 individuals (rows).",
                        "Showing admixture of many individuals & populations", "N")
            If Reponse Is "" Then : Exit Sub : End If
            If Reponse = "N" Or Reponse = "n" Then
                myInputBoxInt(Reponse, "Enter the 1st individual between 1 and " + NumberIndiv.ToString, "Input the 1st individual to show in a table", "1", 1, NumberIndiv)
                If Reponse Is "" Then : Exit Sub : End If
                CustRowNumb(0) = CInt(Reponse)
                ' The window is capped at 100 rows and at the last individual; a start of 250
                ' among 1000 individuals gives 250..349, and a start of 950 gives 950..1000.
                CustRowNumb(1) = Min(CustRowNumb(0) + 99, NumberIndiv)
            End If
        End If

        Dim priorcolumns As Integer
        ' Files whose extension contains "_f" use a fixed-width layout after a header line
        ' containing "Label"; all others hold space-separated values, one individual per line.
        If ExtName.Contains("_f") Then : priorcolumns = 4 : Else : priorcolumns = 0 : End If
        Cursor.Current = Cursors.WaitCursor

        Dim FileStr As New FileStream(QFile, FileMode.Open, FileAccess.Read)
        Dim sr As New StreamReader(FileStr)
        Dim aLine As String = ""
        Try
            While sr.Peek > -1
                If priorcolumns = 4 Then
                    aLine = Trim(sr.ReadLine)
                    ' Lines before the "Label" header are skipped, and the individuals follow it
                    ' directly.
                    If Not aLine.Contains("Label") Then : Continue While : End If
                    ' Rows before the first chosen one are still read so that the stream advances,
                    ' but they are not loaded.
                    For i As Integer = 1 To CustRowNumb(1) '读入个体
                        aLine = sr.ReadLine
                        If i < CustRowNumb(0) Then : Continue For : End If
                        ' Values start two characters after the colon and are six characters wide;
                        ' with the colon at position 10 they occupy 12–17, 18–23 and so on. A
                        ' shorter line throws, which the Catch below reports.
                        Dim p As Integer = aLine.IndexOf(":") + 2
                        workRow(0) = i.ToString  '第0列为个体编号
                        For r As Integer = 1 To NumbPops
                            workRow(r) = aLine.Substring(p, 6)
                            p += 6
                        Next
                        Form3.workTable.LoadDataRow(workRow, True)
                    Next
                Else
                    For i As Integer = 1 To CustRowNumb(1) '读入个体
                        aLine = sr.ReadLine.Trim
                        If i < CustRowNumb(0) Then : Continue For : End If
                        workRow(0) = i.ToString  '第0列为个体编号
                        ' Runs of spaces are collapsed to one so that Split gives exactly one
                        ' field per value, with no empty strings between them.
                        While aLine.Contains("  ") : aLine = aLine.Replace("  ", " ") : End While
                        Dim b() As String = aLine.Split(" "c)
                        For r As Integer = 1 To NumbPops
                            workRow(r) = b(r - 1)
                        Next
                        Form3.workTable.LoadDataRow(workRow, True)
                    Next
                End If
                ' The While loop makes only one pass; it just guards against reading from an empty
                ' stream.
                Exit While
            End While
        Catch ex As Exception : Cursor.Current = Cursors.Default : MsgBox(ex.Message) : Exit Sub
        Finally
            ' EndLoadData runs in Finally so that the table leaves load mode even when parsing
            ' fails.
            Form3.workTable.EndLoadData()
            sr.Close()
        End Try
        Cursor.Current = Cursors.Default

        'Form table
        Cursor.Current = Cursors.WaitCursor
        With Form3.DataGridView1
            .Columns(0).Width = 40 'individual index
            For c = 1 To .ColumnCount - 1
                .Columns(c).Width = 40
                ' Proportions are shown with three decimals, and sorting is disabled so row order
                ' stays the individual order.
                .Columns(c).DefaultCellStyle.Format = "0.000"
                .Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With

        ' The title shows only the file name, without its folder path.
        Form3.Text = "Individual admixture (File=" + QFile.Substring((QFile.LastIndexOf("\")) + 1) + ")"
        Cursor.Current = Cursors.WaitCursor
        ' Narrow tables (under 20 populations) are made visible and reformed after Form3 is shown;
        ' wider ones are simply made visible below without the reform.
        If NumbPops < 20 Then : Form3.DataGridView1.Visible = True : End If
        Form3.Show()
        If NumbPops < 20 Then : Form3.Form3DataGridView1Reform() : End If
        If Form3.DataGridView1.Visible = False Then : Form3.DataGridView1.Visible = True : End If
        Form3.DataGridView1.ResumeLayout()
        If Form3.WindowState = FormWindowState.Minimized Then : Form3.WindowState = FormWindowState.Normal : End If
        Form3.Activate()
        Form3.Focus()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        ' FileNameNumPop returns the result file and its population count by reference; either one
        ' missing ends the handler.
        Dim FileName = "", NumbPops As Integer : FileNameNumPop(FileName, NumbPops)
        If FileName.Length < 1 Or NumbPops < 1 Then : Exit Sub : End If
        Form5.Text = "Subsample admixture pie chart (File=" + FileName.Substring((FileName.LastIndexOf("\")) + 1) + ")"

        ' BarColor gets one entry per population before Form6 lets the user pick the colors; any
        ' result other than OK cancels the chart.
        ReDim Form5.BarColor(NumbPops - 1)
        Form6.NumberPops = NumbPops
        Form6.Text = "Select colors for populations 1~" + CStr(NumbPops)
        Select Case Form6.ShowDialog()
            Case System.Windows.Forms.DialogResult.OK
            Case Else : Exit Sub
        End Select

        Dim Reponse As Object = Nothing
        Dim Prompt = "Enter individuals (x-y, z, s-t, ...)"
        Dim Title = "Choose the subsample of individuals (indexes, 1~" + NumberIndiv.ToString + ")"
        Dim IsSelected(NumberIndiv - 1) As Boolean, NumbSelected As Integer = 0
' Any invalid entry jumps back here to prompt again, and IsSelected is reset first so a retry
' starts from an empty selection.
Again:  Reponse = InputBox(Prompt, Title, "1-" + Min(10, NumberIndiv).ToString)
        If Reponse Is "" Then : Exit Sub : End If
        For i = 0 To NumberIndiv - 1 : IsSelected(i) = False : Next

        Dim RangeArray(), RangeVar(), ErrMsg As String, Range(), nOptions, r1, r2 As Integer
        ' Input is split on commas into single indexes or "x-y" ranges; "1-3,7" marks 0, 1, 2 and
        ' 6. A one-sided item such as "5-" or "-5" selects only 5, a bare "-" is skipped, and
        ' parts after a second dash are ignored.
        RangeArray = Reponse.ToString.Split(",") : ErrMsg = ""
        ReDim Range(1) : ReDim RangeVar(1)
        For i = 0 To RangeArray.Length - 1
            If RangeArray(i).Contains("-") Then '带有'-'的范围
                Dim y() = RangeArray(i).Split("-"c)
                If y(0).Length < 1 AndAlso y(1).Length < 1 Then : Continue For : End If
                If y(0).Length < 1 Then
                    RangeVar(0) = y(1) : nOptions = 0
                ElseIf y(1).Length < 1 Then
                    RangeVar(0) = y(0) : nOptions = 0
                Else
                    RangeVar(0) = y(0) : RangeVar(1) = y(1) : nOptions = 1
                End If
            Else
                If RangeArray(i).Length < 1 Then : Continue For : End If
                RangeVar(0) = RangeArray(i) : nOptions = 0
            End If
            For a = 0 To nOptions
                ' Each index must lie in 1..NumberIndiv. A non-empty ErrMsg carries the error
                ' message.
                intValid(RangeVar(a), 1, NumberIndiv, ErrMsg, Range(a))
                ' A non-empty ErrMsg means the value was not an integer in 1..NumberIndiv, and the
                ' whole entry is asked for again.
                If ErrMsg.Length > 0 Then
                    MessageBox.Show(ErrMsg + vbCrLf + "Please enter your option again.", "Invalid input", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GoTo Again
                End If
            Next
            If nOptions = 1 Then
                ' Min and Max let a reversed range such as "9-4" select 4..9; overlapping items
                ' simply mark the same index again.
                r1 = Min(Range(0), Range(1)) - 1 : r2 = Max(Range(0), Range(1)) - 1
                For k = r1 To r2 : IsSelected(k) = True : Next
            Else
                IsSelected(Range(0) - 1) = True
            End If
        Next
        NumbSelected = 0
        For k = 0 To NumberIndiv - 1
            If IsSelected(k) = True Then : NumbSelected += 1 : End If
        Next
        ' An entry that selects nobody, for example only commas, is rejected and asked for again.
        If NumbSelected < 1 Then
            MessageBox.Show("No valid selection!" + vbCrLf +
                            "Please select your subsample again.", "Invalid input", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Again
        End If

        Cursor.Current = Cursors.WaitCursor
        'Initiate sum
        ReDim Form5.data(0, NumbPops - 1)
        For j = 0 To NumbPops - 1 : Form5.data(0, j) = 0.0 : Next

        Dim FileStr As New FileStream(FileName, FileMode.Open, FileAccess.Read)
        Dim sr As New StreamReader(FileStr)
        Dim aLine As String = "" : Dim ipop As Integer = 0 : Dim NumSet As Integer = 0
        Try
            While sr.Peek > -1
                If NumSet = 0 Then
                    NumSet = 1
                    ' On the first pass, the first NumberIndiv + 1 lines are skipped before
                    ' searching for the line that starts with "Index".
                    For j = 0 To NumberIndiv
                        sr.ReadLine()
                    Next
                End If
                aLine = Trim(sr.ReadLine)
                If aLine.Length < 5 Then : Continue While : End If
                If aLine.Substring(0, 5) <> "Index" Then : Continue While : End If
                Dim iUnits As Integer = 0 '1 or 1000
                ' The header tag chooses the parser: "(*1000)" values are split on spaces, while
                ' "(*1)" or untagged values are read as fixed-width fields.
                If aLine.Contains("(*1000)") Then
                    iUnits = 2
                ElseIf aLine.Contains("(*1)") Then
                    iUnits = 1
                End If
                Dim FullSum As Double
                ' FullSum serves two purposes. With "(*1)" or no tag it is the early-stop threshold used
                ' below. With "(*1000)" it is above 1, and that later triggers scaling the totals by
                ' 0.001.
                If iUnits = 2 Then : FullSum = 999.999 : Else : FullSum = 0.999999 : End If
                Dim l1 As Integer = 0
                For i = 1 To NumberIndiv
                    aLine = Trim(sr.ReadLine)
                    If Not IsSelected(i - 1) Then : Continue For : End If
                    ' Only the text after the colon is kept, so the individual's label is dropped
                    ' before the values are parsed.
                    aLine = Trim(aLine.Substring(aLine.IndexOf(":") + 1))
                    While aLine.Contains("  ") : aLine = aLine.Replace("  ", " ") : End While
                    If iUnits = 2 Then
                        Dim numbArray() = aLine.Split(" ")
                        For k = 0 To NumbPops - 1
                            Form5.data(0, k) += CDbl(numbArray(k))
                        Next
                    Else
                        ' The field width is taken once from the first selected line as the
                        ' position of its first space; "0.250 0.750" gives width 5, with fields at
                        ' 0 and 6.
                        If l1 = 0 Then : l1 = (aLine & " ").IndexOf(" ") : End If
                        Dim q1 As Integer = 0, qq1 As Double = 0
                        For k = 0 To NumbPops - 1
                            Dim StrFrecs = aLine.Substring(q1, l1)
                            Form5.data(0, k) += CDbl(StrFrecs) : qq1 += CDbl(StrFrecs)
                            ' Once an individual's running sum reaches 0.999999, its remaining
                            ' fields are not read.
                            If qq1 >= FullSum Then : Exit For : End If
                            q1 += l1 + 1
                        Next
                    End If
                    ' Reading stops after the last selected individual, so the rest of the file is
                    ' never parsed.
                    ipop += 1 : If ipop = NumbSelected Then : Exit For : End If
                Next
                ' Only the "(*1000)" case has FullSum above 1, so only those totals are scaled
                ' back to fractions.
                If FullSum > 1 Then
                    For k = 0 To NumbPops - 1
                        Form5.data(0, k) *= 0.001
                    Next
                End If
                Exit While
            End While
        Catch ex As Exception : Cursor.Current = Cursors.Default : MsgBox(ex.Message) : Exit Sub
        Finally
            sr.Close()
        End Try
        Cursor.Current = Cursors.Default
        ' SubSamplePieChart draws from the sums now held in Form5.data.
        Form5.SubSamplePieChart(NumbPops)
        Form5.Show()
        If Form5.WindowState = FormWindowState.Minimized Then : Form5.WindowState = FormWindowState.Normal : End If
        Form5.Activate()
        Form5.Focus()
    End Sub

    Private Sub ViewResultsToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles ViewResultsToolStripMenuItem.MouseEnter
        If ViewResultsToolStripMenuItem.Enabled Then
            Dim Files() As String
            ' Each viewer is enabled by whether a matching file exists: the exact name
            ' ProjectName.K, any name ending "_f", any ".Q" file (which enables both the ADMIXTURE
            ' and SNMF items), and ProjectName.Relatedness.
            Files = Directory.GetFiles(ProjectPath, ProjectName + ".K") : ToolStripMenuItem5.Enabled = (Files.Length > 0)
            Files = Directory.GetFiles(ProjectPath, "*_f") : STRUCTUREToolStripMenuItem.Enabled = (Files.Length > 0)
            Files = Directory.GetFiles(ProjectPath, "*.Q") : ADMIXTUREToolStripMenuItem.Enabled = (Files.Length > 0)
            SNMFToolStripMenuItem.Enabled = (Files.Length > 0)
            Files = Directory.GetFiles(ProjectPath, ProjectName + ".Relatedness") : RelatednessToolStripMenuItem.Enabled = (Files.Length > 0)
        End If
    End Sub

    Private Sub LogLKScatterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LogLKScatterToolStripMenuItem.Click
        RunPlot.title = "LogL_K scatter chart"
        RunPlot.Text = "Plotting LogL against K of all replicates"
        ' createScatterChart reports failure through ErrStr; the chart form is shown only when
        ' ErrStr stays empty.
        Dim ErrStr = "" : RunPlot.createScatterChart(ErrStr)
        If ErrStr.Length > 0 Then
            MsgBox(ErrStr) : Exit Sub
        End If
        With RunPlot
            .Show()
            If .WindowState = FormWindowState.Minimized Then : .WindowState = FormWindowState.Normal : End If
            .Activate()
        End With
    End Sub

    Private Sub TableToolStripMenuItem18_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem18.Click
        ' ResultFileName returns an empty name when no ".Kinship" file is chosen.
        Dim FileName = "" : ResultFileName(FileName, ".Kinship") : If FileName.Length < 1 Then : Exit Sub : End If
        showTable(FileName, "kinship matrix", "Pairwise Kinship")
    End Sub

    Private Sub HeatmapToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles HeatmapToolStripMenuItem3.Click
        Dim FileName = ""
        ResultFileName(FileName, ".Kinship")
        If FileName.Length < 1 Then : Exit Sub : End If
        Form5.Text = "Pairwise Kinship (File=" + FileName.Substring((FileName.LastIndexOf("\")) + 1) + ")"
        ' Form5 is shown only if createMigrateChart did not set Err.
        Dim Err As Boolean : Form5.createMigrateChart(FileName, NumberIndiv, "kinship", Err)
        If Err Then : Exit Sub : End If
        Form5.Show()
        If Form5.WindowState = FormWindowState.Minimized Then : Form5.WindowState = FormWindowState.Normal : End If
        Form5.Activate()
        Form5.Focus()
    End Sub

    Private Sub ClusterFStatisticsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClusterFStatisticsToolStripMenuItem.Click
        ' ResultFileName is called with an empty extension, so the chosen file is not limited to
        ' one extension.
        Dim FileName = "" : ResultFileName(FileName, "") : If FileName.Length < 1 Then : Exit Sub : End If
        If Form3.DataGridView1.ColumnCount > 0 Then : clearFormTable() : End If

        Form3.workTable = New DataTable("MyTable")
        ' The table has exactly five columns, and every data line must split into five matching
        ' values.
        Dim ncolumns = 5, alColumnNames(ncolumns - 1), alColumnTypes(ncolumns - 1), workRow(ncolumns - 1) As String
        alColumnNames = {"Cluster", "#Members", "Fst", "Fis", "Fit"}
        alColumnTypes = {"Int32", "Int32", "Single", "Single", "Single"}
        For c As Integer = 0 To ncolumns - 1
            Form3.workTable.Columns.Add(alColumnNames(c), System.Type.GetType("System." + alColumnTypes(c)))
            Form3.workTable.Columns.Item(c).AllowDBNull = True
        Next
        Try : Form3.DataGridView1.DataSource = Form3.workTable
        Catch ex As Exception : MsgBox(ex.Message) : Exit Sub : End Try
        'Fill work table
        Cursor.Current = Cursors.WaitCursor
        Dim fs1 As New FileStream(FileName, FileMode.Open, FileAccess.Read)
        Dim sr1 As New StreamReader(fs1)
        Form3.workTable.BeginLoadData()
        Dim k = 0
        Try : Dim AstrLine As String
            While sr1.Peek > -1
                AstrLine = Trim(sr1.ReadLine)
                ' k is read once, from the first line containing "assumed populations", as the
                ' integer after "="; "... = 3" gives three data rows. If the "#Members" header
                ' comes first, k stays 0 and no rows load.
                If k = 0 Then
                    If AstrLine.Contains("assumed populations") Then
                        Dim Str1() = Split(AstrLine, "=") : k = CInt(Str1(1))
                    End If
                End If
                ' The k cluster rows directly follow the header line that contains "#Members".
                If Not AstrLine.Contains("#Members") Then : Continue While : End If
                For l = 1 To k
                    AstrLine = Trim(sr1.ReadLine)
                    While InStr(AstrLine, "  ") <> 0
                        AstrLine = Replace(Trim(AstrLine), "  ", " ")
                    End While
                    ' LoadDataRow converts each string field to its column's Int32 or Single type;
                    ' a field that does not fit throws, and the Catch reports it.
                    workRow = Split(AstrLine, " ")
                    Form3.workTable.LoadDataRow(workRow, True)
                Next
                Exit While
            End While
            ' On success the reader is closed here, and the Catch closes it on failure, because
            ' there is no Finally.
            Form3.workTable.EndLoadData() : sr1.Close()
        Catch ex As Exception
            Cursor.Current = Cursors.Default : sr1.Close() : MsgBox(ex.Message) : Exit Sub
        End Try
        'Form table
        With Form3.DataGridView1
            For c As Integer = 0 To .ColumnCount - 1
                .Columns(c).Width = 60
                ' Only the F-statistic columns (index 2 and up) get four decimals; Cluster and
                ' #Members stay plain integers.
                If c > 1 Then : .Columns(c).DefaultCellStyle.Format = "0.0000" : End If
                .Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            .Visible = True
        End With
        Form3.Text = "Inferred population F-statistics (File=" + FileName.Substring((FileName.LastIndexOf("\")) + 1) + ")"
        Cursor.Current = Cursors.WaitCursor
        Form3.Show()
        ' Both reform methods run after Show, once the grid has its data and visible columns.
        Form3.Form3DataGridView1Reform()
        Form3.Form3DataGridView1ReformCmn1()
        If Form3.WindowState = FormWindowState.Minimized Then : Form3.WindowState = FormWindowState.Normal : End If
        Form3.Activate()
        Form3.Focus()
        Cursor.Current = Cursors.Default
    End Sub

End Class
