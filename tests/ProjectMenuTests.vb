Imports PopCluster

'Project menu (New project, Recent projects, Close project, Exit) and Help
Public Class ProjectMenuTests
    'Fills the New project dialog with a project of the fixture's data and presses its button
    Private Shared Function Entry(ByVal prj As String, ByVal data As String, ByVal format As Integer, Optional ByVal maxK As String = "2") As Action(Of Form)
        ' Returns an answer for Form2 that fills it with the fixture's 4 individuals and 3 loci,
        ' the given format index, PopData on, one replicate and K from 1 to maxK.
        Return Sub(f)
                   Dim d = CType(f, Form2)
                   d.PrjTextBox.Text = prj : d.DataTextBox.Text = data
                   d.NIndTextBox.Text = "4" : d.NLociTextBox.Text = "3" : d.FormatComboBox.SelectedIndex = format
                   d.PopDataCheckBox.Checked = True
                   d.MinKTextBox.Text = "1" : d.MaxKTextBox.Text = maxK : d.RepTextBox.Text = "1"
                   d.BeginInvoke(Sub() d.SaveButton.PerformClick()) 'after the answer, so that its messages are answered too
               End Sub
    End Function

    <Fact>
    Public Sub NewProjectWritesAndOpensTheProject()
        Run(Sub(Main)
                ' The data file lies outside the new project folder, and the test expects a copy
                ' of it inside new1.
                Answer(Entry(Root & "\new1", MakeFile("in\data1.txt", GenotypeData(1)), 1))
                Main.ToolStripMenuItem1.PerformClick()
                Assert.Equal("PopCluster (Project=new1)", Main.Text)
                ' The shared counts must take the dialog's values: format 1 becomes CompactGtype
                ' 1, checked PopData becomes 1 and unchecked PopFlag becomes 0.
                Assert.Equal({4, 3, 1, 1, 0}, {NumberIndiv, NumberLoci, CompactGtype, PopDataExist, PopFlagExist})
                Assert.True(File.Exists(Path.Combine(Root, "new1", "data1.txt")))
            End Sub)
    End Sub

    <Fact>
    Public Sub NewProjectShowsTheFirstErrorAndStaysOpen()
        Run(Sub(Main)
                Dim Data = MakeFile("data0.txt", GenotypeData(0)), Inside = MakeFile("old\d.txt", GenotypeData(0))
                ' The dialog stays open after each error, so one click feeds three entries in turn
                ' (an invalid max K, data inside the project folder, then a folder that already
                ' exists, answered No), each followed by an answer to its message, and finally a
                ' close.
                Answer(Entry(Root & "\new0", Data, 0, "x"), Ok(), Entry(Root & "\old", Inside, 0), Ok(),
                       Entry(Root & "\old", Data, 0), Ok("No"), Sub(f) f.Close())
                Main.ToolStripMenuItem1.PerformClick()
                Assert.Equal("Invalid input for the maximum K value in page 1", Messages(0))
                Assert.Contains("inside the project folder", Messages(1))
                Assert.Contains("already exists", Messages(2))
                ' The rejected first entry must not create its project folder, and answering No
                ' must leave the existing folder's data file in place.
                Assert.False(Directory.Exists(Path.Combine(Root, "new0")))
                Assert.True(File.Exists(Inside))
                Assert.Equal("PopCluster", Main.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub RecentProjectsReopenAProjectAndDropAGoneOne()
        Run(Sub(Main)
                Dim A = MakeProject(0, "a"), B = MakeProject(2, "b"), Items = Main.RecentProjectsToolStripMenuItem.DropDownItems
                ' OnMouseEnter is protected, so it is called through reflection; the test relies
                ' on it filling the drop-down items from the recent list.
                Dim Hover = Sub() GetType(ToolStripItem).GetMethod("OnMouseEnter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main.RecentProjectsToolStripMenuItem, {EventArgs.Empty})
                OpenThroughMenu(Main, A)
                OpenThroughMenu(Main, B)
                Main.CloseProjectToolStripMenuItem.PerformClick()
                Hover()
                ' The most recently opened project comes first: B, then A.
                Assert.Equal({B, A}, {Items(0).Text, Items(1).Text})
                Items(1).PerformClick()
                Assert.Equal("PopCluster (Project=a)", Main.Text)
                File.Delete(B)
                Hover()
                Answer(Ok())
                ' Reopening A moved it to the top, so Items(1) is now the deleted B, which must
                ' give a message and drop out of the list.
                Items(1).PerformClick()
                Assert.Contains("does not exist", Messages(0))
                Hover()
                Assert.Equal(A, Items(0).Text)
                Assert.NotEqual(B, Items(1).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CloseProjectClearsTheProject()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                Main.CloseProjectToolStripMenuItem.PerformClick()
                ' Closing resets the shared project state to empty paths and zero counts.
                Assert.Equal(New Object() {"", "", 0, 0}, New Object() {ProjectPath, ProjectParFile, NumberIndiv, NumberLoci})
                Assert.False(Main.ViewToolStripMenuItem.Enabled OrElse Main.ViewResultsToolStripMenuItem.Enabled)
                Assert.Equal("PopCluster", Main.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindow()
        Run(Sub(Main)
                Main.ExitToolStripMenuItem.PerformClick()
                ' Exit must dispose the main form, not just hide it.
                Assert.True(Main.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        Run(Sub(Main)
                Answer(Ok())
                Main.AboutPopClusterToolStripMenuItem.PerformClick()
                Assert.StartsWith("PopCluster version 1.0.0.0", Messages(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub GuideShowsTheReadme()
        Run(Sub(Main)
                Main.GuideToolStripMenuItem.PerformClick()
                Assert.StartsWith("# PopCluster", Forms.Form4.TextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub UpdateHistoryShowsItsFile()
        Run(Sub(Main)
                Main.UpdateHistoryToolStripMenuItem.PerformClick()
                Assert.StartsWith("PopCluster update history", Forms.Form4.TextBox1.Text)
            End Sub)
    End Sub
End Class
