Imports PopCluster

'View results jobs, on result files made by hand in the layouts the engine writes
Public Class ResultsTests
    ''' <summary>
    ''' Joins one row's trimmed cells with commas; the row index is zero-based, so 1 is the second
    ''' data row.
    ''' </summary>
    Private Shared Function Cells(ByVal t As DataTable, ByVal row As Integer) As String
        Return String.Join(",", t.Rows(row).ItemArray.Select(Function(x) x.ToString.Trim))
    End Function

    ''' <summary>
    ''' A run output with a line giving the number of populations and an ancestry table whose rows
    ''' give index, label, missing percentage and two cluster proportions; the lines are split on |.
    ''' </summary>
    Private Const StructureF = "    2 populations assumed|Inferred ancestry of individuals:|        Label (%Miss) :  Inferred clusters|  1     ind1    (0)   :  0.900 0.100|  2     ind2    (0)   :  0.800 0.200|  3     ind3    (0)   :  0.300 0.700|  4     ind4    (0)   :  0.000 1.000"
    ''' <summary>
    ''' A symmetric 4 by 4 matrix with 1 on the diagonal and 0.9 between Indiv_2 and Indiv_3; its
    ''' column 2 peaks in row 2.
    ''' </summary>
    Private Const Matrix4 = "Indiv_1 Indiv_2 Indiv_3 Indiv_4|Indiv_1 1 0 0 0|Indiv_2 0 1 0.9 0|Indiv_3 0 0.9 1 0|Indiv_4 0 0 0 1"

    Private Shared Sub Click(ByVal main As Form1, ByVal item As String)
        ' Menu items are looked up by name through reflection, so the theories can pass them as
        ' strings; a misspelt name gets no property and the call throws.
        CType(GetType(Form1).GetProperty(item, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main), ToolStripMenuItem).PerformClick()
    End Sub

    Private Shared Function Pixel(ByVal f As Form, ByVal x As Integer, ByVal y As Integer) As Integer
        ' Charts are read from the form's first PictureBox.
        Dim Box = f.Controls.OfType(Of PictureBox).First
        ' Masking off the alpha byte leaves 0xRRGGBB, which the tests compare with colours masked
        ' the same way or with literals such as &HFF0000.
        Return CType(Box.Image, Drawing.Bitmap).GetPixel(x, y).ToArgb And &HFFFFFF
    End Function

    'A project of format 0 whose .par says PopData and individual locations as given (the data file has X Y when located)
    Private Shared Function Project(ByVal popData As Boolean, ByVal located As Boolean) As String
        Dim Par = MakeProject(0)
        Dim Text = File.ReadAllText(Par)
        ' The Replace needs the exact padding that MakeProject writes; with any other spacing it
        ' leaves the .par unchanged.
        If Not popData Then Text = Text.Replace("1                               !Boolean, 0/1= PopData", "0 !Boolean, 0/1= PopData")
        If located Then
            Text = Text.Replace("0                               !Boolean, 0/1= Individual location", "1 !Boolean, 0/1= Individual location")
            ' Located rows carry X and Y after PopData and before the six alleles; 10.0 checks
            ' that a decimal coordinate is accepted.
            MakeFile("proj\proj.dat", "ind1 1 0 0 1 2 2 2 1 3", "ind2 1 10 0 1 2 1 3 3 3", "ind3 2 0 5 2 1 1 1 1 1", "ind4 2 10.0 5 2 2 2 3 3 3")
        End If
        File.WriteAllText(Par, Text)
        Return Par
    End Function

    <Theory>
    <InlineData("TableToolStripMenuItem14", "proj.K", "K Replicate LogL|1 1 -120.5|2 1 -100", "2,1,-100")>
    <InlineData("TableToolStripMenuItem1", "proj_R1.LocusFst", "Locus Fst|1 0.1|2 0.3|3 0.2", "2,0.3")>
    <InlineData("TableToolStripMenuItem2", "proj_R1.LocusFis", "Locus Fis|1 -0.1|2 0.3|3 0.2", "2,0.3")>
    <InlineData("PopulationFstToolStripMenuItem", "proj_R1.PopFst", "Pop_1 Pop_2|Pop_1 0 0.3|Pop_2 0.3 0", "Pop_2,0.3,0")>
    <InlineData("AlleleFreTabToolStripMenuItem", "proj_R1.Freq", "Locus Allele Pop_1 Pop_2|1 1 0.6 0.2|1 2 0.4 0.8", "1,2,0.4,0.8")>
    <InlineData("TableToolStripMenuItem6", "proj_R1.Indivffst", "0.5 0.1|0.1 0.3|0.2 0.2|0 0.1", "2,0.1,0.3")>
    <InlineData("TableToolStripMenuItem3", "proj_R1.Hybrid", "Indiv P F1 F2 B F3 F4|1 1 0 0 0 0 0|2 0.5 0.5 0 0 0 0", "2,0.5,0.5,0,0,0,0")>
    <InlineData("TableToolStripMenuItem7", "proj_R1.Generation", "Indiv G0 G1 G2 G3|1 1 0 0 0|2 0 1 0 0", "2,0,1,0,0")>
    <InlineData("TableToolStripMenuItem8", "proj_R1.Mean012", "Indiv 0 1 2|1 0.2 0.3 0.5|2 0.1 0.1 0.8", "2,0.1,0.1,0.8")>
    <InlineData("TableToolStripMenuItem9", "proj_R1.Mean12", "Indiv P1 P2|1 0.2 0.8|2 0.6 0.4", "2,0.6,0.4")>
    <InlineData("TableToolStripMenuItem5", "proj_R1.Migration", "Pop_1 Pop_2|Pop_1 0.9 0.1|Pop_2 0.2 0.8", "Pop_2,0.2,0.8")>
    <InlineData("NeToolStripMenuItem", "proj_R1.Ne", "Pop Ne|Pop_1 50|Pop_2 80", "Pop_2,80")>
    <InlineData("TableToolStripMenuItem10", "proj.CoAssign", "Indiv_1 Indiv_2|Indiv_1 1 0.2|Indiv_2 0.2 1", "Indiv_2,0.2,1")>
    <InlineData("TableToolStripMenuItem11", "proj.Relatedness", "Indiv_1 Indiv_2|Indiv_1 1 0.5|Indiv_2 0.5 1", "Indiv_2,0.5,1")>
    <InlineData("TableToolStripMenuItem12", "proj_R1.LocusAdmix", "Locus Pop_1 Pop_2|1 0.5 0.5|2 0.7 0.3", "2,0.7,0.3")>
    <InlineData("SimulatedTruePedigreeToolStripMenuItem1", "proj.TruePedigree", "Indiv Father Mother Pop|1 0 0 1|2 0 0 2", "2,0,0,2")>
    <InlineData("TableToolStripMenuItem13", "proj.TrueAdmix", "1 0|0.5 0.5|0 1|0.25 0.75", "2,0.5,0.5")>
    <InlineData("TableToolStripMenuItem15", "run_1_f", StructureF, "2,0.8,0.2")>
    <InlineData("TableToolStripMenuItem16", "proj.2.Q", "0.9 0.1|0.8 0.2|0.3 0.7|0 1", "2,0.8,0.2")>
    Public Sub TableJobsShowTheirFile(ByVal item As String, ByVal name As String, ByVal content As String, ByVal row1 As String)
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                Answer(Pick(MakeFile("proj\" & name, content.Split("|"c))))
                Click(Main, item)
                Assert.True(Forms.Form3.Visible)
                ' Form3's title must carry the name of the file it shows.
                Assert.Contains("(File=" & name & ")", Forms.Form3.Text)
                ' Headerless files such as Indivffst, TrueAdmix and Q gain an index column, so
                ' their second row starts with 2; the run file's row comes from its ancestry
                ' table, giving 2,0.8,0.2 for ind2.
                Assert.Equal(row1, Cells(Forms.Form3.workTable, 1))
            End Sub)
    End Sub

    'Rows of proportions as stacked bars; Form6 labels the colours P, F1, ... for the hybrid classes chart
    <Theory>
    <InlineData("GraphToolStripMenuItem4", "proj_R1.Hybrid", "Indiv P F1 F2 B F3 F4|1 1 0 0 0 0 0|2 0.5 0.5 0 0 0 0", "0.5,0.5,0,0,0,0", "P")>
    <InlineData("GraphToolStripMenuItem8", "proj_R1.Generation", "Indiv G0 G1 G2 G3|1 1 0 0 0|2 0 1 0 0", "0,1,0,0", "1")>
    <InlineData("GraphToolStripMenuItem9", "proj_R1.Mean012", "Indiv 0 1 2|1 0.2 0.3 0.5|2 0.1 0.1 0.8", "0.1,0.1,0.8", "1")>
    <InlineData("GraphToolStripMenuItem10", "proj_R1.Mean12", "Indiv P1 P2|1 0.2 0.8|2 0.6 0.4", "0.6,0.4", "1")>
    <InlineData("GraphToolStripMenuItem6", "proj_R1.Migration", "Pop_1 Pop_2|Pop_1 0.9 0.1|Pop_2 0.2 0.8", "0.2,0.8", "1")>
    <InlineData("GraphToolStripMenuItem13", "proj_R1.LocusAdmix", "Locus Pop_1 Pop_2|1 0.5 0.5|2 0.7 0.3", "0.7,0.3", "1")>
    <InlineData("BarChartToolStripMenuItem1", "proj.TrueAdmix", "1 0|0.5 0.5|0 1|0.25 0.75", "0.5,0.5", "1")>
    <InlineData("BarChartToolStripMenuItem", "run_1_f", StructureF, "0.8,0.2", "1")>
    <InlineData("BarChartToolStripMenuItem2", "proj.2.Q", "0.9 0.1|0.8 0.2|0.3 0.7|0 1", "0.8,0.2", "1")>
    Public Sub StackedJobsChartTheRows(ByVal item As String, ByVal name As String, ByVal content As String, ByVal row1 As String, ByVal color1 As String)
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                Dim Buttons As New List(Of String)
                Answer(Pick(MakeFile("proj\" & name, content.Split("|"c))), Sub(f)
                                                                             Buttons.AddRange(f.Controls.OfType(Of Button).Select(Function(b) b.Text))
                                                                             ' The button labels are captured first, and then the
                                                                             ' form is handed on to the Colors answer.
                                                                             Colors()(f)
                                                                         End Sub)
                Click(Main, item)
                Dim D = Forms.Form5.data
                ' D holds rows by columns of values with the label column dropped; row 1 rounded
                ' to 6 places gives, for Hybrid, 0.5,0.5,0,0,0,0.
                Assert.Equal(row1, String.Join(",", Enumerable.Range(0, D.GetLength(1)).Select(Function(k) Math.Round(D(1, k), 6))))
                Assert.Contains(color1, Buttons)
                Assert.True(Forms.Form5.Visible)
            End Sub)
    End Sub

    'Form6 saves the colours over a scheme file chosen again by its full name, and loads them back
    <Fact>
    Public Sub SavedColourSchemeLoadsBack()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                Dim Report = MakeReport(), Scheme = Path.Combine(Root, "scheme")
                Dim Later As Func(Of Action(Of Form), Action(Of Form)) = Function(a) Sub(f) f.BeginInvoke(Sub() a(f)) 'after the answer, so that its dialogs are answered too
                ' Paint sets the colours of buttons 1 and 2 and presses Save, deferred through
                ' Later, so the save dialog it opens meets the next queued answer.
                Dim Paint As Func(Of Integer, Integer, Action(Of Form)) = Function(c1, c2) Later(Sub(f)
                                                                                                       f.Controls.OfType(Of Button).First(Function(b) b.Text = "1").BackColor = Drawing.Color.FromArgb(c1)
                                                                                                       f.Controls.OfType(Of Button).First(Function(b) b.Text = "2").BackColor = Drawing.Color.FromArgb(c2)
                                                                                                       CType(f, Form6).SaveButton.PerformClick()
                                                                                                   End Sub)
                Dim Colours As Integer() = Nothing
                'the first chart saves blue and yellow as scheme, then orange and purple over scheme.color; the second loads scheme.color
                Answer(Pick(Report), Paint(&HFF0000FF, &HFFFFFF00), Pick(Scheme, "Save"), Paint(&HFFFFA500, &HFF800080), Later(Pick(Scheme & ".color", "Save")), Ok(), Colors(),
                       Pick(Report), Later(Sub(f)
                                               CType(f, Form6).LoadButton.PerformClick() 'Load pumps messages while it sets the buttons, so they are read after it
                                               ' The assertion expects button 1's colour first, so
                                               ' it relies on the order of the form's controls.
                                               Colours = f.Controls.OfType(Of Button).Where(Function(b) b.Text = "1" Or b.Text = "2").Select(Function(b) b.BackColor.ToArgb).ToArray
                                               Colors()(f)
                                           End Sub), Pick(Scheme & ".color"))
                ' The first click runs the first chart through both saves, and the second click
                ' runs the chart that loads scheme.color.
                Main.GraphToolStripMenuItem.PerformClick()
                Main.GraphToolStripMenuItem.PerformClick()
                ' Orange and purple rather than blue and yellow show that the second save
                ' overwrote the first and that Load read it back.
                Assert.Equal({&HFFFFA500, &HFF800080}, Colours)
            End Sub)
    End Sub

    <Fact>
    Public Sub QFileWithAShortRowGivesAMessage()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                ' Row 2 holds one value where the other rows hold two.
                Dim Q = MakeFile("proj\proj.2.Q", "0.9 0.1", "0.8", "0.3 0.7", "0 1")
                Answer(Pick(Q), Ok())
                Main.TableToolStripMenuItem16.PerformClick()
                ' Here row 2 keeps two values but its last value loses a digit; the test expects
                ' the same short-row message for it.
                Answer(Pick(MakeFile("proj\run_1_f", StructureF.Replace("0.800 0.200", "0.800 0.20").Split("|"c))), Ok())
                Main.TableToolStripMenuItem15.PerformClick()
                ' Messages collects both errors, and each must end with the row message.
                Assert.All(Messages, Sub(m) Assert.EndsWith("Row 2 is short!", m))
                ' Neither the table nor the chart may open after the error.
                Assert.False(Forms.Form3.Visible Or Forms.Form5.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub AssignmentGraphsStackTheIndexTable()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                Dim Report = MakeReport()
                Answer(Pick(Report), Colors())
                Main.GraphToolStripMenuItem.PerformClick()
                Dim F5 = Forms.Form5
                ' data is individuals by clusters, read row by row, and holds MakeReport's index
                ' table in file order.
                Assert.Equal({0.9, 0.1, 0.8, 0.2, 0.3, 0.7, 0, 1}, F5.data.Cast(Of Double).Select(Function(v) Math.Round(v, 6)))
                Answer(Pick(Report), Colors())
                Main.GraphSortedToolStripMenuItem.PerformClick()
                ' When sorted, ind4 (1.0 in cluster 2) moves ahead of ind3 (0.7), while ind1 and
                ' ind2 keep their order within PopData 1.
                Assert.Equal({0.9, 0.1, 0.8, 0.2, 0, 1, 0.3, 0.7}, F5.data.Cast(Of Double).Select(Function(v) Math.Round(v, 6)))
                Assert.Equal(F5.BarColor(1), Pixel(F5, 60 + 2 * 155 + 77, 100)) 'the third bar, ind4, is all cluster 2
                ' The first bar is ind1, which is 0.9 cluster 1, so a point low in its bar has the
                ' first colour.
                Assert.Equal(F5.BarColor(0), Pixel(F5, 60 + 77, 500))
                Assert.Contains("sorted", F5.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AssignmentPiesByLocationAndByPopulation()
        Run(Sub(Main)
                OpenThroughMenu(Main, Project(True, True))
                Answer(Pick(MakeReport()), Colors())
                Main.XYPieChartToolStripMenuItem.PerformClick()
                Dim F5 = Forms.Form5
                ' Row 2 is ind3, whose cluster 1 share is 0.3.
                Assert.Equal(0.3, F5.data(2, 0), 6)
                Assert.Equal(F5.BarColor(0), Pixel(F5, 55, 545)) 'ind1 at X 0, Y 0: bottom left, mostly cluster 1
                Assert.Equal(F5.BarColor(1), Pixel(F5, 660, 40)) 'ind4 at X 10, Y 5: top right, all cluster 2
                Answer(Pick(MakeReport()), Colors())
                Main.ToolStripMenuItem2.PerformClick()
                ' By population the proportions are summed, not averaged: PopData 1 gives
                ' 0.9+0.8=1.7 and 0.1+0.2=0.3, and PopData 2 gives 0.3 and 1.7.
                Assert.Equal({1.7, 0.3, 0.3, 1.7}, F5.data.Cast(Of Double).Select(Function(v) Math.Round(v, 6)))
            End Sub)
    End Sub

    <Fact>
    Public Sub AssignmentPiesNeedLocationsAndPopData()
        Run(Sub(Main)
                OpenThroughMenu(Main, Project(False, False))
                ' There is one Ok for each refusal: the first job needs locations, the second
                ' needs PopData.
                Answer(Ok(), Ok())
                Main.XYPieChartToolStripMenuItem.PerformClick()
                Main.ToolStripMenuItem2.PerformClick()
                Assert.Equal({"The project has no individual locations.", "The project has no PopData."}, Messages)
                OpenThroughMenu(Main, Project(True, True))
                ' ind2's X is x, so the coordinates cannot be parsed; messages accumulate, which
                ' makes this the third.
                MakeFile("proj\proj.dat", "ind1 1 0 0 1 2 2 2 1 3", "ind2 1 x 0 1 2 1 3 3 3")
                Answer(Pick(MakeReport()), Ok())
                Main.XYPieChartToolStripMenuItem.PerformClick()
                Assert.StartsWith("The locations of the individuals cannot be read", Messages(2))
                Assert.False(Forms.Form5.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub KGraphDrawsTheMeanLogL()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                ' K 2 has two replicates, and their mean of -101 is plotted rather than either
                ' value; K 1 and K 3 have one replicate each.
                Answer(Pick(MakeFile("proj\proj.K", "K Replicate LogL", "1 1 -120", "2 1 -100", "2 2 -102", "3 1 -110")))
                Main.GraphToolStripMenuItem14.PerformClick()
                Dim P = Drawing.Color.FromArgb(Pixel(Forms.RunPlot, 500, 154)) 'halfway from K 2 at the top to K 3 at 9/19 down
                ' The mean line is drawn in red, so the sampled point has high red and low green.
                Assert.True(P.R > 200 AndAlso P.G < 100, P.ToString)
                Assert.StartsWith("Mean LogL against K, LogL of each K", Forms.RunPlot.title)
            End Sub)
    End Sub

    'Bars of one column: the second row's value is the largest, so only the second bar reaches the top
    <Theory>
    <InlineData("GraphToolStripMenuItem2", "proj_R1.LocusFst", "Locus Fst|1 0.1|2 0.3|3 0.2", Nothing)>
    <InlineData("GraphToolStripMenuItem3", "proj_R1.LocusFis", "Locus Fis|1 -0.1|2 0.3|3 0.2", Nothing)>
    <InlineData("GraphToolStripMenuItem7", "proj_R1.Indivffst", "0.5 0.1|0.1 0.3|0.2 0.2|0 0.1", "2")>
    <InlineData("ToolStripMenuItem6", "proj_R1.Ne", "Pop Ne|Pop_1 50|Pop_2 80", Nothing)>
    <InlineData("GraphToolStripMenuItem11", "proj.CoAssign", Matrix4, "2")>
    <InlineData("GraphToolStripMenuItem12", "proj.Relatedness", Matrix4, "2")>
    Public Sub BarJobsChartOneColumn(ByVal item As String, ByVal name As String, ByVal content As String, ByVal column As String)
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                Dim Lines = content.Split("|"c)
                Answer(Pick(MakeFile("proj\" & name, Lines)))
                ' Multi-column tables ask which column to chart; 2 picks the second column, whose
                ' peak is in row 2.
                If column IsNot Nothing Then Answer(Type(column))
                Click(Main, item)
                ' The plot is 680 pixels wide from x 90 with one bar per table row, for example W
                ' = 340 for the two Ne rows.
                Dim W = 680 / Forms.Form3.workTable.Rows.Count
                Assert.Equal(Drawing.Color.SteelBlue.ToArgb And &HFFFFFF, Pixel(Forms.Form5, CInt(90 + 1.5 * W), 22))
                ' At y 22 only the tallest bar is coloured, so the first bar's centre stays white.
                Assert.Equal(&HFFFFFF, Pixel(Forms.Form5, CInt(90 + 0.5 * W), 22))
            End Sub)
    End Sub

    <Fact>
    Public Sub AlleleFrequencyGraphAsksALocusInRange()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                ' Locus 1's rows are labelled Locus_1 while locus 2's are plain numbers, and locus
                ' 3 has no rows at all.
                Dim Freq = MakeFile("proj\proj_R1.Freq", "Locus Allele Pop_1 Pop_2", "Locus_1 1 0.6 0.2", "Locus_1 2 0.4 0.8", "2 1 1 0.5", "2 2 0 0.5")
                ' 9 exceeds the project's 3 loci, so after the range message a second prompt takes
                ' 1.
                Answer(Pick(Freq), Type("9"), Ok(), Type("1"))
                ' The chart has four bars of 170 pixels, two alleles for each of two populations.
                Main.GraphToolStripMenuItem1.PerformClick()
                Assert.Equal("Input out of the range [1, 3]!", Messages(0))
                Assert.Equal(Drawing.Color.SteelBlue.ToArgb And &HFFFFFF, Pixel(Forms.Form5, 90 + 170 * 3 + 85, 22)) 'Pop_2:2 = 0.8 is the largest
                Assert.Equal(&HFFFFFF, Pixel(Forms.Form5, 90 + 170 * 2 + 85, 22))
                Answer(Pick(Freq), Type("3"), Ok())
                Main.GraphToolStripMenuItem1.PerformClick()
                ' Locus 3 is in range but absent from the file.
                Assert.StartsWith("No allele frequencies of locus 3", Messages(1))
            End Sub)
    End Sub

    'A square matrix whose largest value is in row 1, column 2 (the red cell)
    <Theory>
    <InlineData("ToolStripMenuItem8", "proj_R1.PopFst", 2)>
    <InlineData("HeatmapToolStripMenuItem2", "proj_R1.Migration", 3)>
    <InlineData("HeatMapToolStripMenuItem", "proj.CoAssign", 4)>
    <InlineData("HeatMapToolStripMenuItem1", "proj.Relatedness", 4)>
    Public Sub HeatMapJobsDrawTheMatrix(ByVal item As String, ByVal name As String, ByVal n As Integer)
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                ' Builds a header C1 to Cn and rows R1 to Rn filled with 0.1, except 0.9 at row 1,
                ' column 2.
                Dim Matrix = {String.Join(" ", Enumerable.Range(1, n).Select(Function(j) "C" & j))}.Concat(
                    Enumerable.Range(1, n).Select(Function(i) "R" & i & String.Concat(Enumerable.Range(1, n).Select(Function(j) If(i = 1 And j = 2, " 0.9", " 0.1"))))).ToArray
                Answer(Pick(MakeFile("proj\" & name, Matrix)))
                Click(Main, item)
                ' Cells are 540\n pixels wide from the origin (80, 30); for n = 3, Cell = 180, and
                ' the checked point (350, 120) is the centre of row 1, column 2.
                Dim Cell = 540 \ n
                Assert.Equal(&HFF0000, Pixel(Forms.Form5, 80 + Cell + Cell \ 2, 30 + Cell \ 2))
            End Sub)
    End Sub

    <Fact>
    Public Sub CancelledChooserAndMalformedTable()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                ' Five choosers are cancelled, one for each job below, and none of them may open a
                ' table or chart.
                Answer(Pick(Nothing), Pick(Nothing), Pick(Nothing), Pick(Nothing), Pick(Nothing))
                Main.TableToolStripMenuItem1.PerformClick()
                Main.GraphToolStripMenuItem2.PerformClick()
                Main.GraphToolStripMenuItem.PerformClick()
                Main.BarChartToolStripMenuItem2.PerformClick()
                Main.HeatMapToolStripMenuItem.PerformClick()
                Assert.False(Forms.Form3.Visible Or Forms.Form5.Visible)
                ' The second value row holds x, so the Fst column cannot be charted.
                Answer(Pick(MakeFile("proj\proj_R1.LocusFst", "Locus Fst", "1 0.1", "2 x")), Ok())
                Main.GraphToolStripMenuItem2.PerformClick()
                ' The message names the table's header and its file.
                Assert.StartsWith("The table Locus Fst (File=proj_R1.LocusFst) cannot be charted", Messages(0))
                Assert.False(Forms.Form5.Visible)
            End Sub)
    End Sub
End Class
