'View results: a Table job shows a result file in Form3; a Graph job runs its Table job and charts the table it left there; a Heat map job calls createMigrateChart
Partial Public Class Form1
    'A whitespace result file, picked with the chooser, in Form3
    Private Sub ResultTable(ByVal ext As String, ByVal title As String)
        ' ResultFileName fills FileName through its argument, and an empty name ends the job;
        ' showTable receives the title twice, once for each of its two title arguments.
        Dim FileName = "" : ResultFileName(FileName, ext) : If FileName.Length < 1 Then Exit Sub
        showTable(FileName, title, title)
    End Sub

    'Runs a Table job for its table, then hides it; returns the table's title, "" when it was cancelled or failed
    Private Function TableJob(ByVal job As Action) As String
        ' Form3's title is the only signal of success. It is cleared, the job runs, and a title
        ' that now contains "(File=" shows that a table was loaded. Form3 is then hidden, but its
        ' workTable stays for TableValues; otherwise the old title is put back and "" tells the
        ' caller to stop.
        Dim Old = Form3.Text : Form3.Text = ""
        job()
        If Form3.Text.Contains("(File=") Then Form3.Hide() : Return Form3.Text
        Form3.Text = Old : Return ""
    End Function

    'Form3's table: column 0 as labels, the other columns' names and values; Nothing with a message when a value is not a number
    Private Function TableValues(ByRef labels() As String, ByRef names() As String) As Double(,)
        ' Column 0 gives the row labels and the other columns give the values. A table with
        ' columns Indiv, Pop_1 and Pop_2 and three rows yields three labels, the names {Pop_1,
        ' Pop_2} and a 3×2 array.
        Dim t = Form3.workTable
        labels = t.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim).ToArray
        names = t.Columns.Cast(Of DataColumn).Skip(1).Select(Function(c) c.ColumnName).ToArray
        Dim V(labels.Length - 1, names.Length - 1) As Double
        Try
            If labels.Length < 1 OrElse names.Length < 1 Then Throw New Exception("It has no values.")
            For i = 0 To labels.Length - 1
                ' InvariantCulture reads "0.25" the same under any system locale; a cell that
                ' cannot convert, such as text or an empty cell, throws and is reported, and the
                ' caller gets Nothing.
                For j = 0 To names.Length - 1 : V(i, j) = Convert.ToDouble(t.Rows(i)(j + 1), Globalization.CultureInfo.InvariantCulture) : Next
            Next
        Catch ex As Exception
            MsgBox("The table " & Form3.Text & " cannot be charted:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
        Return V
    End Function

    'Form6 for the colours of npop populations; False when cancelled
    Private Function ChooseColors(ByVal npop As Integer) As Boolean
        ' The count and title are set before the modal dialog opens; only OK lets the chart be
        ' drawn.
        Form6.NumberPops = npop
        Form6.Text = "Select colors for populations 1~" & npop
        Return Form6.ShowDialog() = DialogResult.OK
    End Function

    Private Sub ShowChart(ByVal f As Form)
        f.Show()
        ' A minimized chart window is restored before Activate, so charting again brings the
        ' existing form back into view.
        If f.WindowState = FormWindowState.Minimized Then f.WindowState = FormWindowState.Normal
        f.Activate()
    End Sub

    'Stacked bars of the rows of proportions a Table job shows, in Form6 colours; sorted = ordered by the largest column, then its value
    Private Sub ResultStacked(ByVal job As Action, Optional ByVal sorted As Boolean = False)
        ' Steps, in order: run the Table job, read its values, choose the row order, copy the rows
        ' into Form5.data in that order, choose colours, and draw with the labels in the same
        ' order.
        Dim Title = TableJob(job) : If Title = "" Then Exit Sub
        Dim Labels() As String = Nothing, Names() As String = Nothing
        Dim Q = TableValues(Labels, Names) : If Q Is Nothing Then Exit Sub
        Dim n = Labels.Length, npop = Names.Length
        Dim Order = Enumerable.Range(0, n).ToArray
        If sorted Then
            ' Top(i) is the column holding row i's largest value; ties go to the lower column
            ' because OrderByDescending keeps the original order. For rows A (0.2, 0.8), B (0.9,
            ' 0.1) and C (0.3, 0.7), Top gives A=1, B=0 and C=1, so the order is B, A, C, with A
            ' before C because 0.8 > 0.7.
            Dim Top = Function(i As Integer) Enumerable.Range(0, npop).OrderByDescending(Function(k) Q(i, k)).First
            Order = Order.OrderBy(Top).ThenByDescending(Function(i) Q(i, Top(i))).ToArray
        End If
        ' ReDim without Preserve replaces Form5.data for every chart.
        ReDim Form5.data(n - 1, npop - 1)
        For i = 0 To n - 1
            For k = 0 To npop - 1 : Form5.data(i, k) = Q(Order(i), k) : Next
        Next
        Form5.Text = Title & If(sorted, ", sorted by the largest cluster", "")
        ' Cancelling the colours leaves Form5's data and title set, but nothing is drawn or shown.
        If Not ChooseColors(npop) Then Exit Sub
        Form5.StackedBarChart(Order.Select(Function(i) Labels(i)).ToArray, npop, Names)
        ShowChart(Form5)
    End Sub

    'Bars of one value column of the table a Table job shows, the column asked when it has several
    Private Sub ResultBars(ByVal job As Action, Optional ByVal ask As String = "Enter the column to chart")
        Dim Title = TableJob(job) : If Title = "" Then Exit Sub
        Dim Labels() As String = Nothing, Names() As String = Nothing
        Dim V = TableValues(Labels, Names) : If V Is Nothing Then Exit Sub
        ' Column 1 is used without asking when the table has only one value column; an empty
        ' answer ends the job.
        Dim Col As Object = 1
        If Names.Length > 1 Then
            myInputBoxInt(Col, ask & " (1~" & Names.Length & ")", Title, "1", 1, Names.Length)
            If Col = "" Then Exit Sub
        End If
        ' The 1-based answer becomes the 0-based column of V, so an answer of 2 charts Names(1).
        Dim c As Integer = CInt(Col) - 1
        Form5.Text = Title & ": " & Names(c)
        Form5.BarChart(Labels, Enumerable.Range(0, Labels.Length).Select(Function(i) V(i, c)).ToArray)
        ShowChart(Form5)
    End Sub

    'Heat map of a square matrix file; n = its size, 0 to take its number of rows
    Private Sub ResultHeatMap(ByVal ext As String, ByVal kind As String, ByVal n As Integer)
        Dim FileName = "" : ResultFileName(FileName, ext) : If FileName.Length < 1 Then Exit Sub
        ' With n = 0 the size is the number of non-blank lines minus one header line, with a floor
        ' of 1: a header and four rows give 4.
        If n = 0 Then n = Math.Max(1, IO.File.ReadLines(FileName).Count(Function(x) x.Trim.Length > 0) - 1)
        Form5.Text = kind & " heat map (File=" & FileName.Substring(FileName.LastIndexOf("\") + 1) & ")"
        ' createMigrateChart sets Err through its argument, and the form is shown only when Err
        ' stays False.
        Dim Err As Boolean : Form5.createMigrateChart(FileName, n, kind, Err)
        If Not Err Then ShowChart(Form5)
    End Sub

    'Field f (1 = the first after the ID) of each individual's header in the data file, in any genotype format
    Private Function IndivField(ByVal f As Integer) As String()
        ' Blank lines are dropped first, so the line indices below count only non-blank lines.
        Dim Lines = IO.File.ReadAllLines(ProjectPath & "\" & ProjectDataFile).Where(Function(x) x.Trim.Length > 0).ToArray
        Dim Sep() As Char = {" "c, vbTab, ","c}
        ' Head is the number of optional header fields, PopData and PopFlag, each counted as 0 or
        ' 1.
        Dim Head As Integer = PopDataExist + PopFlagExist, Values(NumberIndiv - 1) As String
        For i = 0 To NumberIndiv - 1
            If CompactGtype = 2 Then 'a line of IDs, the PopData and PopFlag lines, then one line of X Y pairs
                Values(i) = Lines(Math.Min(f, Head + 1)).Split(Sep, StringSplitOptions.RemoveEmptyEntries)(If(f > Head, 2 * i + f - Head - 1, i))
            Else 'a line per individual, each followed by its line of codes in format 1
                Values(i) = Lines(i * (1 + CompactGtype)).Split(Sep, StringSplitOptions.RemoveEmptyEntries)(f)
            End If
        Next
        Return Values
    End Function

    'Pies of the assignments in the main report the user picks: one per individual at its X, Y, or one per PopData population
    Private Sub AssignmentPies(ByVal atXY As Boolean)
        Dim Title = TableJob(Sub() TableToolStripMenuItem_Click(Nothing, Nothing)) : If Title = "" Then Exit Sub
        Dim Labels() As String = Nothing, Names() As String = Nothing
        Dim Q = TableValues(Labels, Names) : If Q Is Nothing Then Exit Sub
        ' X is the first field after the ID and the optional fields, and Y is the next one; with
        ' both PopData and PopFlag present, X is field 3 and Y is field 4.
        Dim npop = Names.Length, F = 1 + PopDataExist + PopFlagExist, X() As Double = Nothing, Y() As Double = Nothing, Pops() As String = Nothing
        Try
            If atXY Then
                ' A value that is not a number, or a header line too short for the field, throws
                ' and is reported below.
                X = IndivField(F).Select(Function(v) Double.Parse(v, Globalization.CultureInfo.InvariantCulture)).ToArray
                Y = IndivField(F + 1).Select(Function(v) Double.Parse(v, Globalization.CultureInfo.InvariantCulture)).ToArray
            Else
                Pops = IndivField(1)
            End If
        Catch ex As Exception
            MsgBox("The " & If(atXY, "locations", "PopData") & " of the individuals cannot be read from the data file " & ProjectDataFile & ":" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        Dim Groups() As String = Nothing
        If atXY Then
            ' Each individual keeps its own row of proportions.
            Form5.data = Q
        Else 'sums of the individuals' proportions in each PopData population
            ' Groups keep the order in which they first appear. Table row i is matched by position
            ' to individual i of the data file. For individuals in PopData 1, 1 and 2 with
            ' cluster-1 proportions 0.9, 0.7 and 0.2, group 1 sums to 1.6 and group 2 to 0.2.
            Groups = Pops.Distinct.ToArray
            ReDim Form5.data(Groups.Length - 1, npop - 1)
            For i = 0 To Labels.Length - 1
                For k = 0 To npop - 1 : Form5.data(Array.IndexOf(Groups, Pops(i)), k) += Q(i, k) : Next
            Next
        End If
        Form5.Text = If(atXY, "XY pie chart, ", "Population pie chart, ") & Title
        If Not ChooseColors(npop) Then Exit Sub
        If atXY Then
            Form5.XYPieChart(X, Y, npop)
        Else
            Form5.SubSamplePieChart(npop, Groups.Select(Function(p) "PopData " & p).ToArray)
        End If
        ShowChart(Form5)
    End Sub

    '----- Assignments
    Private Sub GraphToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GraphToolStripMenuItem.Click
        ' The unsorted stacked bars of the main assignment table; the next handler draws the same
        ' table sorted.
        ResultStacked(Sub() TableToolStripMenuItem_Click(Nothing, Nothing))
    End Sub

    Private Sub GraphSortedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GraphSortedToolStripMenuItem.Click
        ResultStacked(Sub() TableToolStripMenuItem_Click(Nothing, Nothing), True)
    End Sub

    Private Sub XYPieChartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XYPieChartToolStripMenuItem.Click
        ' IndivLoc and PopDataExist come from OpenProject, so these checks follow the open
        ' project.
        If Not IndivLoc Then MsgBox("The project has no individual locations.", MsgBoxStyle.Exclamation) : Exit Sub
        AssignmentPies(True)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        If PopDataExist = 0 Then MsgBox("The project has no PopData.", MsgBoxStyle.Exclamation) : Exit Sub
        AssignmentPies(False)
    End Sub

    '----- K
    Private Sub TableToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem14.Click
        ResultTable(".K", "LogL of each K and replicate")
    End Sub

    'Mean LogL of the replicates against K
    Private Sub GraphToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles GraphToolStripMenuItem14.Click
        ' Rows are grouped by Val of the K label and the groups are sorted by K; labels 2, 2 and 3
        ' with LogL −100, −110 and −90 plot (2, −105) and (3, −90). The table must have a column
        ' named exactly LogL.
        Dim Title = TableJob(Sub() TableToolStripMenuItem14_Click(Nothing, Nothing)) : If Title = "" Then Exit Sub
        Dim Labels() As String = Nothing, Names() As String = Nothing
        Dim V = TableValues(Labels, Names) : If V Is Nothing Then Exit Sub
        Dim c = Array.IndexOf(Names, "LogL")
        If c < 0 Then MsgBox("No LogL column in the table " & Title, MsgBoxStyle.Exclamation) : Exit Sub
        Dim ByK = Enumerable.Range(0, Labels.Length).GroupBy(Function(i) Val(Labels(i))).OrderBy(Function(g) g.Key).ToArray
        RunPlot.title = "Mean LogL against K, " & Title
        RunPlot.Text = RunPlot.title
        RunPlot.DrawXY("K", {ByK.Select(Function(g) g.Key).ToArray}, {ByK.Select(Function(g) g.Average(Function(i) V(i, c))).ToArray}, {"Mean LogL"}, True)
        ShowChart(RunPlot)
    End Sub

    '----- F-statistics
    Private Sub TableToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem1.Click
        ResultTable(".LocusFst", "Locus Fst")
    End Sub

    Private Sub GraphToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles GraphToolStripMenuItem2.Click
        ResultBars(Sub() TableToolStripMenuItem1_Click(Nothing, Nothing))
    End Sub

    Private Sub TableToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem2.Click
        ResultTable(".LocusFis", "Locus Fis")
    End Sub

    Private Sub GraphToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles GraphToolStripMenuItem3.Click
        ResultBars(Sub() TableToolStripMenuItem2_Click(Nothing, Nothing))
    End Sub

    Private Sub TableToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem6.Click
        AdmixtureTable(".Indivffst")
    End Sub

    Private Sub GraphToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles GraphToolStripMenuItem7.Click
        ' ResultBars asks for a column numbered from 1 up to the number of value columns, so this
        ' prompt's 1 and 2 pick the first and second value columns.
        ResultBars(Sub() AdmixtureTable(".Indivffst"), "Enter 1 for f or 2 for Fst")
    End Sub

    Private Sub PopulationFstToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PopulationFstToolStripMenuItem.Click
        ResultTable(".PopFst", "Population pairwise Fst")
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        ' Passing 0 makes ResultHeatMap take the matrix size from the file's row count.
        ResultHeatMap(".PopFst", "Population Fst", 0)
    End Sub

    '----- Allele frequency
    Private Sub AlleleFreTabToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleleFreTabToolStripMenuItem.Click
        ResultTable(".Freq", "Allele frequencies")
    End Sub

    'Bars of the allele frequencies of one locus in each cluster (rows Locus Allele Pop_1 .. Pop_K)
    Private Sub GraphToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles GraphToolStripMenuItem1.Click
        ' Each table row is one allele of one locus: its label gives the locus, the first value
        ' column gives the allele, and the other columns give the clusters.
        Dim Title = TableJob(Sub() AlleleFreTabToolStripMenuItem_Click(Nothing, Nothing)) : If Title = "" Then Exit Sub
        Dim Labels() As String = Nothing, Names() As String = Nothing
        Dim F = TableValues(Labels, Names) : If F Is Nothing Then Exit Sub
        Dim L As Object = Nothing
        myInputBoxInt(L, "Enter the locus (1~" & NumberLoci & ")", "Allele frequencies of a locus", "1", 1, NumberLoci)
        If L = "" Then Exit Sub
        ' A row matches when its label is the locus number alone or is prefixed with Locus_, so
        ' both "5" and "Locus_5" match locus 5.
        Dim Rows = Enumerable.Range(0, Labels.Length).Where(Function(i) Labels(i) = L OrElse Labels(i) = "Locus_" & L).ToArray
        If Rows.Length < 1 OrElse Names.Length < 2 Then MsgBox("No allele frequencies of locus " & L & " in the table " & Title, MsgBoxStyle.Exclamation) : Exit Sub
        Dim Bars As New List(Of String), Values As New List(Of Double)
        ' Bars are grouped by cluster and then by allele. Locus 5 with alleles 1 and 2 and two
        ' clusters gives Pop_1:1, Pop_1:2, Pop_2:1 and Pop_2:2.
        For k = 1 To Names.Length - 1
            For Each i In Rows
                Bars.Add(Names(k) & ":" & F(i, 0)) : Values.Add(F(i, k))
            Next
        Next
        Form5.Text = "Locus " & L & ", " & Title
        Form5.BarChart(Bars.ToArray, Values.ToArray)
        ShowChart(Form5)
    End Sub

    '----- Hybrid classes
    Private Sub TableToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem3.Click
        ResultTable(".Hybrid", "Individual hybrid classes")
    End Sub

    Private Sub GraphToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles GraphToolStripMenuItem4.Click
        ResultStacked(Sub() TableToolStripMenuItem3_Click(Nothing, Nothing))
    End Sub

    Private Sub TableToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem7.Click
        ResultTable(".Generation", "Individual generations")
    End Sub

    Private Sub GraphToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles GraphToolStripMenuItem8.Click
        ResultStacked(Sub() TableToolStripMenuItem7_Click(Nothing, Nothing))
    End Sub

    Private Sub TableToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem8.Click
        ResultTable(".Mean012", "Individual mean 0/1/2")
    End Sub

    Private Sub GraphToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles GraphToolStripMenuItem9.Click
        ResultStacked(Sub() TableToolStripMenuItem8_Click(Nothing, Nothing))
    End Sub

    Private Sub TableToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem9.Click
        ResultTable(".Mean12", "Individual mean 1/2")
    End Sub

    Private Sub GraphToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles GraphToolStripMenuItem10.Click
        ResultStacked(Sub() TableToolStripMenuItem9_Click(Nothing, Nothing))
    End Sub

    '----- Migration rates and Ne
    Private Sub TableToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem5.Click
        ResultTable(".Migration", "Migration rates")
    End Sub

    Private Sub GraphToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles GraphToolStripMenuItem6.Click
        ResultStacked(Sub() TableToolStripMenuItem5_Click(Nothing, Nothing))
    End Sub

    Private Sub HeatmapToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles HeatmapToolStripMenuItem2.Click
        ResultHeatMap(".Migration", "Migration rate", 0)
    End Sub

    Private Sub NeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeToolStripMenuItem.Click
        ResultTable(".Ne", "Effective population sizes")
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ResultBars(Sub() NeToolStripMenuItem_Click(Nothing, Nothing))
    End Sub

    '----- Co-assignment and relatedness of individuals
    Private Sub TableToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem10.Click
        ResultTable(".CoAssign", "Co-assignment probabilities")
    End Sub

    Private Sub GraphToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles GraphToolStripMenuItem11.Click
        ResultBars(Sub() TableToolStripMenuItem10_Click(Nothing, Nothing), "Enter the individual whose co-assignments to chart")
    End Sub

    Private Sub HeatMapToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HeatMapToolStripMenuItem.Click
        ' The matrix size is taken from the project's number of individuals, not from the file's
        ' rows.
        ResultHeatMap(".CoAssign", "Co-assignment", NumberIndiv)
    End Sub

    Private Sub TableToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem11.Click
        ResultTable(".Relatedness", "Pairwise relatedness")
    End Sub

    Private Sub GraphToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles GraphToolStripMenuItem12.Click
        ResultBars(Sub() TableToolStripMenuItem11_Click(Nothing, Nothing), "Enter the individual whose relatedness to chart")
    End Sub

    Private Sub HeatMapToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles HeatMapToolStripMenuItem1.Click
        ResultHeatMap(".Relatedness", "Relatedness", NumberIndiv)
    End Sub

    '----- Locus admixture
    Private Sub TableToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem12.Click
        ResultTable(".LocusAdmix", "Locus admixture")
    End Sub

    Private Sub GraphToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles GraphToolStripMenuItem13.Click
        ResultStacked(Sub() TableToolStripMenuItem12_Click(Nothing, Nothing))
    End Sub

    '----- Simulated truth
    Private Sub TableToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem13.Click
        AdmixtureTable(".TrueAdmix")
    End Sub

    Private Sub BarChartToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BarChartToolStripMenuItem1.Click
        ' Stacked bars of the simulated true admixture that the Table job above loads.
        ResultStacked(Sub() TableToolStripMenuItem13_Click(Nothing, Nothing))
    End Sub

    Private Sub SimulatedTruePedigreeToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SimulatedTruePedigreeToolStripMenuItem1.Click
        ResultTable(".TruePedigree", "Simulated true pedigree")
    End Sub

    '----- Imported results: STRUCTURE _f, ADMIXTURE and sNMF .Q
    Private Sub TableToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem15.Click
        AdmixtureTable("_f")
    End Sub

    Private Sub BarChartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BarChartToolStripMenuItem.Click
        ResultStacked(Sub() TableToolStripMenuItem15_Click(Nothing, Nothing))
    End Sub

    ''' <summary>
    ''' Both menu items load the same .Q result through one handler.
    ''' </summary>
    Private Sub TableToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles TableToolStripMenuItem16.Click, TableToolStripMenuItem17.Click
        AdmixtureTable(".Q")
    End Sub

    Private Sub BarChartToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles BarChartToolStripMenuItem2.Click, BarChartToolStripMenuItem3.Click
        ' Both bar chart items chart the .Q table that the shared Table handler loads.
        ResultStacked(Sub() TableToolStripMenuItem16_Click(Nothing, Nothing))
    End Sub
End Class
