Imports PopCluster

Public Class ViewTests
    Private Shared Function Cells(ByVal t As DataTable, ByVal row As Integer) As String
        Return String.Join(",", t.Rows(row).ItemArray.Select(Function(x) x.ToString.Trim))
    End Function

    <Fact>
    Public Sub OpenProjectReadsTheParFile()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(1))
                Assert.Equal("PopCluster (Project=proj)", Main.Text)
                Assert.True(Main.ViewToolStripMenuItem.Enabled AndAlso Main.ViewResultsToolStripMenuItem.Enabled)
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
                Assert.Equal(If(format = 2, 5, 4), t.Rows.Count)
                Assert.Equal(row0, Cells(t, 0))
                Assert.Equal(row1, Cells(t, 1))
                If format = 2 Then Assert.Equal("Locus_2,1,x,0,1", Cells(t, 3))
            End Sub)
    End Sub
End Class
