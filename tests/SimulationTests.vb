Imports PopCluster

'Project > Simulation parameters (Form7): loading, keying in, checking and saving a simulation .par
Public Class SimulationTests
    'Opens Form7 from the menu and fills page 1 for the model (0..3 = Admixture, Hybridization, Migration, Spatial)
    Private Shared Function Fill(ByVal main As Form1, ByVal model As Integer) As Form7
        main.SimulationParametersToolStripMenuItem.PerformClick()
        Dim F = Forms.Form7
        F.ModelListBox.SelectedIndex = model
        ' Picks index 1 in each of the four choice lists, so that page 1 has an entry in every
        ' list.
        For Each L In {F.FreqDistListBox, F.SearchMethodListBox, F.RelatednessListBox, F.FrePriorListBox}
            L.SelectedIndex = 1
        Next
        ' The project path Root\sim makes the saved file Root\sim\sim.par, which Save and ParValue
        ' both expect.
        F.PrjTextBox.Text = Root & "\sim" : F.NLociTextBox.Text = "50" : F.SeedTextBox.Text = "7"
        Return F
    End Function

    'The value of the .par line whose comment holds key
    Private Shared Function ParValue(ByVal key As String) As String
        ' Takes the first line that contains key and keeps the trimmed text before the "!"; a line
        ' reading "50 ! ... Number of loci" gives "50".
        Return File.ReadAllLines(Path.Combine(Root, "sim", "sim.par")).First(Function(L) L.Contains(key)).Split("!"c)(0).Trim
    End Function

    Private Shared Sub Save(ByVal F As Form7)
        ' The save message is modal, so its answer is queued first; CheckButton sits on TabPage5,
        ' so that tab is selected before the click.
        Answer(Ok())
        F.TabControl1.SelectedTab = F.TabPage5
        F.CheckButton.PerformClick()
        ' Last is used because earlier message boxes in the same test may already be in Messages.
        Assert.Equal("Inputs saved to file " & Root & "\sim\sim.par", Messages.Last)
    End Sub

    <Theory>
    <InlineData(0, "10 20", "Prb of individual admixture", "0.3")>
    <InlineData(3, "15 15", "Prb of individual admixture", "0.6")>
    <InlineData(1, "10 20", "Paaaa", "0.4 0.1 0.1 0.1 0.1 0.1 0.1")>
    <InlineData(2, "10 20", "Immigration rate into pop 2", "0.1 0.1 0.8")>
    Public Sub EachModelIsSavedFromALoadedFile(ByVal model As Integer, ByVal sizes As String, ByVal key As String, ByVal value As String)
        Run(Sub(Main)
                ' sizes holds the two sample sizes; for example "10 20" gives N = {"10", "20"}.
                Dim F = Fill(Main, model), N() As String = sizes.Split(" "c)
                If model = 2 Then
                    ' Three populations are simulated, and the third row below has size 0, so only
                    ' two of them are sampled.
                    F.NumSimPop.Text = "3" : F.TabControl1.SelectedTab = F.TabPage4
                    Answer(Pick(MakeFile("mig.txt", "Ne Size M1 M2 M3", "100 " & N(0) & " 0.8 0.1 0.1", "100 " & N(1) & " 0.1 0.8 0.1", "50 0 0.1 0.1 0.8")))
                    F.LoadNe.PerformClick()
                Else
                    ' The second row is separated by a tab and the first by a space, so the loader
                    ' must accept both.
                    Answer(Pick(MakeFile("fst.txt", "Size Fst", N(0) & " 0.05", N(1) & vbTab & "0.1")))
                    ' Hybridization is keyed in on TabPage3; Admixture and Spatial are keyed in on
                    ' TabPage2.
                    F.TabControl1.SelectedTab = If(model = 1, F.TabPage3, F.TabPage2)
                    If model = 1 Then
                        F.HybridFstLoad.PerformClick()
                        For Each T In {F.AAAATextBox, F.AABBTextBox, F.ABABTextBox, F.AAABTextBox, F.AABCTextBox, F.ABACTextBox, F.ABCDTextBox}
                            ' AAAA gets 0.4 and the other six get 0.1, which is saved as "0.4 0.1
                            ' 0.1 0.1 0.1 0.1 0.1" under the Paaaa key.
                            T.Text = If(T Is F.AAAATextBox, "0.4", "0.1")
                        Next
                    Else
                        F.AdmixFstLoad.PerformClick()
                        F.AdmixFre.Text = value
                    End If
                End If
                Save(F)
                ' The saved model code is the model index plus 1, except Spatial (3), which is
                ' saved as "1"; Migration (2) gives "3". Seed 7 is saved as "-7", and the sizes
                ' are saved space-separated.
                Assert.Equal({If(model = 3, "1", CStr(model + 1)), "50", sizes, "-7", value},
                             {ParValue("Admixture/Hybridization"), ParValue("Number of loci"), ParValue("sample size"), ParValue("Random number seed"), ParValue(key)})
                Assert.Equal("PopCluster (Project=sim)", Main.Text)
                ' NumberIndiv is the sum of the sample sizes: 10 + 20 or 15 + 15 gives 30.
                Assert.Equal({30, 50}, {NumberIndiv, NumberLoci})
            End Sub)
    End Sub

    <Fact>
    Public Sub MigrationRefusesFewerSimulatedThanSampledPopulations()
        Run(Sub(Main)
                Dim F = Fill(Main, 2)
                ' Three sampled populations but only two simulated, so the check must refuse it.
                F.NPopTextBox.Text = "3" : F.NumSimPop.Text = "2" : F.TabControl1.SelectedTab = F.TabPage4
                ' One answer picks the file and the other dismisses the refusal shown by
                ' CheckButton.
                Answer(Pick(MakeFile("mig.txt", "Ne Size M1 M2", "100 10 0.9 0.1", "100 20 0.1 0.9")), Ok())
                F.LoadNe.PerformClick()
                F.TabControl1.SelectedTab = F.TabPage5
                F.CheckButton.PerformClick()
                Assert.Equal("The total number populations simulated must be >= 3 in page 2", Messages(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub KeyedInRowsAreSaved()
        Run(Sub(Main)
                Dim F = Fill(Main, 0)
                F.NPopTextBox.Text = "3" : F.TabControl1.SelectedTab = F.TabPage2
                ' After Button2 the grid has at least a row for each of the three populations, and
                ' the loop fills them with sizes 5, 6 and 7 and Fst 0.2.
                F.Button2.PerformClick()
                For ii = 0 To 2
                    F.DataGridView1.Rows(ii).Cells(0).Value = CStr(5 + ii)
                    F.DataGridView1.Rows(ii).Cells(1).Value = "0.2"
                Next
                Save(F)
                Assert.Equal("5 6 7", ParValue("sample size"))
            End Sub)
    End Sub

    <Fact>
    Public Sub LeavingAWrongFieldShowsItsMessage()
        Run(Sub(Main)
                Dim F = Fill(Main, 0)
                ' A field is checked when focus leaves it: moving to Scaling checks NAllele, then
                ' moving to Seed checks Scaling, giving the two messages in that order.
                F.NAlleleTextBox.Focus()
                F.NAlleleTextBox.Text = "1"
                F.ScalingTextBox.Text = "5"
                Answer(Ok(), Ok())
                F.ScalingTextBox.Focus()
                F.SeedTextBox.Focus()
                Assert.Equal({"The number of alleles per locus must be >= 2 in page 1",
                              "Scaling parameter should be = 0/1/2/3/4 for no/weak/medium/strong/very_strong scaling!"}, Messages)
                ' Valid values are put back, so that any later check of these fields shows no
                ' message without a queued answer.
                F.NAlleleTextBox.Text = "2" : F.ScalingTextBox.Text = "0"
            End Sub)
    End Sub

    <Fact>
    Public Sub AFileWhoseRowsDoNotFitLoadsNothing()
        Run(Sub(Main)
                Dim F = Fill(Main, 0)
                F.TabControl1.SelectedTab = F.TabPage2
                ' In short.txt the second row has one value, and in word.txt its size contains a
                ' letter; each pick is followed by an OK for its error message.
                Answer(Pick(MakeFile("short.txt", "Size Fst", "10 0.05", "20")), Ok(),
                       Pick(MakeFile("word.txt", "Size Fst", "10 0.05", "2O 0.1")), Ok())
                F.AdmixFstLoad.PerformClick()
                F.AdmixFstLoad.PerformClick()
                Assert.EndsWith("Row 2 has 1 values, not 2.", Messages(0))
                Assert.EndsWith("Row 2 holds a value that is not a number.", Messages(1))
                ' Neither rejected file leaves any row in the grid.
                Assert.Equal(0, F.DataGridView1.RowCount)
            End Sub)
    End Sub

    <Fact>
    Public Sub SimulateGenotypeDataRunsTheEngineOnTheSavedProject()
        Run(Sub(Main)
                Dim F = Fill(Main, 0)
                F.TabControl1.SelectedTab = F.TabPage2
                Answer(Pick(MakeFile("fst.txt", "Size Fst", "3 0.05", "4 0.1")))
                F.AdmixFstLoad.PerformClick()
                F.AdmixFre.Text = "0.3"
                Save(F)
                Answer(Ok())
                ' Cleared so that Messages(0) is the end message from the engine and not the
                ' earlier save message.
                Messages.Clear()
                F.Button1.PerformClick()
                RunTests.WaitForEnd()
                Assert.Contains("has ended", Messages(0))
                ' Simulating into project sim writes sim_R1.txt beside sim.par.
                Assert.True(File.Exists(Path.Combine(Root, "sim", "sim_R1.txt")))
            End Sub)
    End Sub
End Class
