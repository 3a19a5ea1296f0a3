Imports PopCluster

Public Class ViewTests
    ''' <summary>
    ''' Joins a row's cells, each trimmed, with commas; for example "ind1,0.9,0.1".
    ''' </summary>
    Private Shared Function Cells(ByVal t As DataTable, ByVal row As Integer) As String
        Return String.Join(",", t.Rows(row).ItemArray.Select(Function(x) x.ToString.Trim))
    End Function

    <Fact>
    Public Sub OpenProjectReadsTheParFile()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(1))
                Assert.Equal("PopCluster (Project=proj)", Main.Text)
                Assert.True(Main.ViewToolStripMenuItem.Enabled AndAlso Main.ViewResultsToolStripMenuItem.Enabled)
                ' Format 1 is read as 4 individuals and 3 loci, compact, with population data and
                ' no population flag.
                Assert.Equal({4, 3, 1, 1, 0}, {NumberIndiv, NumberLoci, CompactGtype, PopDataExist, PopFlagExist})
                Assert.Equal("proj.dat", ProjectDataFile)
            End Sub)
    End Sub

    <Theory>
    <InlineData(0, "ind1,1,1,2,2,2,1,3", "ind2,1,1,1,2,1,3,3")>
    <InlineData(1, "ind1,1,1,1,1,2,2,2", "ind2,1,1,2,M,M,2,2")>
    <InlineData(2, "IndivID,ind1,ind2,ind3,ind4", "PopData,1,1,2,2")>
    Public Sub GenotypeDataShowsEachFormat(ByVal format As Integer, ByVal row0 As String, ByVal row1 As String)
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(format))
                Main.GenotypeDataToolStripMenuItem.PerformClick()
                Dim t = Forms.Form3.workTable
                ' Format 2 is shown transposed, with one column per individual and a row per
                ' field, so it has 5 rows instead of one per individual.
                Assert.Equal(If(format = 2, 5, 4), t.Rows.Count)
                Assert.Equal(row0, Cells(t, 0))
                Assert.Equal(row1, Cells(t, 1))
                If format = 2 Then Assert.Equal("Locus_2,1,x,0,1", Cells(t, 3))
            End Sub)
    End Sub

    <Fact>
    Public Sub GenotypeDataAsksARangeWhenLociOrIndividualsExceedAPage()
        Run(Sub(Main)
                Dim Par = MakeProject(1)
                ' Raising the number of loci to 120 puts more loci than fit on a page, so the view
                ' asks for a range; the data file is rewritten to hold the 120 loci.
                File.WriteAllText(Par, File.ReadAllText(Par).Replace("3                               !Integer, Number of loci", "120  !Integer, Number of loci"))
                File.WriteAllLines(Path.Combine(Root, "proj\proj.dat"), {"ind1 1", New String("2"c, 119) & "0", "ind2 1", New String("1"c, 120)})
                OpenThroughMenu(Main, Par)
                ' "0" is rejected with the range message, which OK dismisses; the third queued
                ' answer, an empty entry, ends this attempt.
                Answer(Type("0"), Ok(), Type(""))
                Main.GenotypeDataToolStripMenuItem.PerformClick()
                Assert.Equal("Input out of the range [1, 120]!", Messages(0))
                ' Loci 101 to 120 give 20 loci with two allele columns each, 40 columns after the
                ' two leading ones, so 42 in all, and column 2 is L101_A1.
                Answer(Type("101"), Type("120"))
                Main.GenotypeDataToolStripMenuItem.PerformClick()
                Dim t = Forms.Form3.workTable
                Assert.Equal(42, t.Columns.Count)
                Assert.Equal("L101_A1", t.Columns(2).ColumnName)
                ' Columns 40 and 41 are the last allele pair of the first row.
                Assert.Equal("2,2", t.Rows(0)(40) & "," & t.Rows(0)(41))
                'transposed data of 600 located individuals, of which 101 to 110 are shown
                Par = MakeProject(2)
                ' 600 individuals with the individual-location flag set to 1; the transposed data
                ' holds IDs, population data, an x y pair per individual, then three loci.
                File.WriteAllText(Par, File.ReadAllText(Par).Replace("4                               !Integer, Number of individuals", "600 !Integer, Number of individuals").Replace("0                               !Boolean, 0/1= Individual", "1 !Boolean, 0/1= Individual"))
                Dim Ids = Enumerable.Range(1, 600)
                File.WriteAllLines(Path.Combine(Root, "proj\proj.dat"), {String.Join(" ", Ids.Select(Function(i) "i" & i)), String.Join(" ", Ids.Select(Function(i) "1")),
                                   String.Join(" ", Ids.Select(Function(i) i & " " & -i)), New String("1"c, 600), New String("2"c, 600), New String("0"c, 600)})
                OpenThroughMenu(Main, Par)
                ' Individuals 101 to 110 are chosen; the location rows show each individual i at X
                ' = i and Y = -i.
                Answer(Type("101"), Type("110"))
                Main.GenotypeDataToolStripMenuItem.PerformClick()
                t = Forms.Form3.workTable
                Assert.Equal("IndivLoc(X),101,102,103,104,105,106,107,108,109,110", Cells(t, 2))
                Assert.Equal("IndivLoc(Y),-101,-102,-103,-104,-105,-106,-107,-108,-109,-110", Cells(t, 3))
            End Sub)
    End Sub

    <Fact>
    Public Sub ProjectSettingAndAllResultsShowTheFilesAsText()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                ' Project setting shows the .par text itself, so a par comment such as the loci
                ' line appears.
                Main.ProjectSettingToolStripMenuItem.PerformClick()
                Assert.Contains("!Integer, Number of loci", Forms.Form4.TextBox1.Text)
                Dim Report = MakeReport()
                Answer(Pick(Report))
                Main.AllResultsToolStripMenuItem.PerformClick()
                ' The text window title names the report file that was picked.
                Assert.Equal("File = " & Report, Forms.Form4.Text)
                Assert.Contains("Number of assumed populations = 2", Forms.Form4.TextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AssignmentsTableReadsTheIndexTable()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                Answer(Pick(MakeReport()))
                Main.TableToolStripMenuItem.PerformClick()
                Dim t = Forms.Form3.workTable
                Assert.Equal(4, t.Rows.Count)
                Assert.Equal("ind1,0.9,0.1", Cells(t, 0))
                Assert.Equal("ind4,0,1", Cells(t, 3))
                ' A report made with False has no Index table, so the table view only shows a
                ' message.
                Answer(Pick(MakeReport(False)), Ok())
                Main.TableToolStripMenuItem.PerformClick()
                Assert.StartsWith("No Index table", Messages(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub SubsamplePieChartSumsTheChosenIndividuals()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                ' "9" is outside [1, 4] and is refused; "2-1,4" is then accepted.
                Answer(Pick(MakeReport()), Colors(), Type("9"), Ok(), Type("2-1,4"))
                Main.ToolStripMenuItem7.PerformClick()
                Assert.StartsWith("Input out of the range [1, 4]!", Messages(0))
                Dim F5 = Forms.Form5
                ' The two sums total 3, one per chosen individual, so "2-1,4" selects three
                ' individuals: ind1, ind2 and ind4.
                Assert.Equal(1.7, F5.data(0, 0), 6)
                Assert.Equal(1.3, F5.data(0, 1), 6)
                Dim Pie = CType(F5.PictureBox1.Image, Drawing.Bitmap)
                ' Reads the pixel 200 px from the centre (295, 295) at angle deg, with y growing
                ' downward, and masks off alpha so that it compares with BarColor.
                Dim At = Function(deg As Double) Pie.GetPixel(295 + CInt(200 * Math.Cos(deg * Math.PI / 180)), 295 + CInt(200 * Math.Sin(deg * Math.PI / 180))).ToArgb And &HFFFFFF
                Assert.Equal(F5.BarColor(0), At(10))
                Assert.Equal(F5.BarColor(1), At(200))
            End Sub)
    End Sub

    <Fact>
    Public Sub KinshipTableAndHeatMap()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                ' A 4 x 4 kinship matrix with a header row; row 2 is Indiv_3.
                Dim Kin = MakeFile("proj\proj_R1.Kinship", "Indiv_1 Indiv_2 Indiv_3 Indiv_4", "Indiv_1 0.5 0.1 0 0", "Indiv_2 0.1 0.5 0 0", "Indiv_3 0 0 0.5 0.25", "Indiv_4 0 0 0.25 0.5")
                Answer(Pick(Kin))
                Main.TableToolStripMenuItem18.PerformClick()
                Assert.Equal("Indiv_3,0,0,0.5,0.25", Cells(Forms.Form3.workTable, 2))
                Answer(Pick(Kin))
                Main.HeatmapToolStripMenuItem3.PerformClick()
                Dim Map = CType(Forms.Form5.PictureBox1.Image, Drawing.Bitmap)
                ' The pixel at (100, 50) must be the colour of the largest value, 0.5.
                Assert.Equal(Drawing.Color.FromArgb(255, 0, 0).ToArgb, Map.GetPixel(100, 50).ToArgb) 'the largest value is red
                ' The project has 4 individuals, so a 2 x 2 matrix is refused with a message.
                Answer(Pick(MakeFile("proj\bad.Kinship", "Indiv_1 Indiv_2", "Indiv_1 0.5 0.1", "Indiv_2 0.1 0.5")), Ok())
                Main.HeatmapToolStripMenuItem3.PerformClick()
                Assert.Contains("is not a 4 x 4 matrix", Messages(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub ClusterFStatisticsReadsTheClusterRows()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                Answer(Pick(MakeReport()))
                Main.ClusterFStatisticsToolStripMenuItem.PerformClick()
                Dim t = Forms.Form3.workTable
                Assert.Equal(2, t.Rows.Count)
                ' Row 1 is the second cluster row of the report.
                Assert.Equal("2,2,0.2,-0.05,0.16", Cells(t, 1))
            End Sub)
    End Sub

    <Fact>
    Public Sub LogLKScatterPlotsTheKFile()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                ' proj.K does not exist yet, so the first click only shows a message starting
                ' "File ".
                Answer(Ok())
                Main.LogLKScatterToolStripMenuItem.PerformClick()
                Assert.StartsWith("File ", Messages(0))
                MakeFile("proj\proj.K", "K Replicate LogL", "1 1 -120.5", "2 1 -100.25", "2 2 -101")
                ' After proj.K is written, the same item plots it with no dialog to answer.
                Main.LogLKScatterToolStripMenuItem.PerformClick()
                Dim Plot = CType(Forms.RunPlot.PictureBox1.Image, Drawing.Bitmap)
                ' K = 2 is the largest K and -100.25 the highest LogL, so its point is the red
                ' pixel at the top right.
                Assert.Equal(Drawing.Color.Red.ToArgb, Plot.GetPixel(640, 40).ToArgb) 'K=2, LogL=-100.25 is the top right point
            End Sub)
    End Sub
End Class
