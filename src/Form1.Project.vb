Imports System.IO

Partial Public Class Form1
    'Beside the program (the test runner's Application.StartupPath is its own folder, not the program's)
    Private ReadOnly ProgramDir As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>
    ''' Capped at six paths by OpenProject's Take(6), which matches the six dropdown items that the
    ''' MouseEnter handler fills; the missing-project handler rewrites it without the missing path.
    ''' </summary>
    Private ReadOnly RecentFile As String = Path.Combine(ProgramDir, "RecentProjects.txt") 'recent .par files, newest first

    ''' <summary>
    ''' A new Form2 is created for each click and shown modally, and the Using block disposes it
    ''' once the dialog closes.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Using Dialog As New Form2
            Dialog.ShowDialog()
        End Using
    End Sub

    Private Sub OpenProjectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenProjectToolStripMenuItem.Click
        ' OpenProject runs only when the dialog returns OK, so cancelling leaves the current
        ' project as it was.
        Using dlg As New OpenFileDialog With {.Title = "Open a project", .Filter = "Project files (*.par)|*.par", .InitialDirectory = CurrentDir}
            If dlg.ShowDialog() = DialogResult.OK Then OpenProject(dlg.FileName)
        End Using
    End Sub

    Private Sub SimulationParametersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SimulationParametersToolStripMenuItem.Click
        ' Form7 is the default instance, so a second click shows the same window again; Activate
        ' brings it to the front if it is already open.
        Form7.Show()
        Form7.Activate()
    End Sub

    Private Function RecentProjects() As List(Of String)
        ' With no list file the menu simply shows no entries; blank lines are dropped so a
        ' trailing newline never becomes an empty menu item.
        If Not File.Exists(RecentFile) Then Return New List(Of String)
        Return File.ReadAllLines(RecentFile).Where(Function(s) s <> "").ToList
    End Function

    Private Sub RecentProjectsToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles RecentProjectsToolStripMenuItem.MouseEnter
        ' The list is read again on every mouse entry, so it always matches the file that
        ' OpenProject or the missing-project handler last wrote; indices 0 to 5 assume the
        ' dropdown holds at least six items, and with two recent paths only items 0 and 1 are
        ' visible.
        Dim Recent = RecentProjects()
        For i = 0 To 5
            Dim Item = RecentProjectsToolStripMenuItem.DropDownItems(i)
            Item.Visible = i < Recent.Count
            If i < Recent.Count Then Item.Text = Recent(i)
        Next
    End Sub

    Private Sub ProjectNToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Project1ToolStripMenuItem.Click, Project2ToolStripMenuItem.Click,
            Project3ToolStripMenuItem.Click, Project4ToolStripMenuItem.Click, Project5ToolStripMenuItem.Click, Project6ToolStripMenuItem.Click
        ' The item's text is the full .par path, put there by the MouseEnter handler.
        Dim ParFile As String = CType(sender, ToolStripItem).Text
        If File.Exists(ParFile) Then OpenProject(ParFile) : Exit Sub
        MsgBox("Project file " & ParFile & " does not exist!", MsgBoxStyle.Exclamation)
        ' A path that no longer exists is removed from the list by exact string comparison, so it
        ' disappears from the menu on the next mouse entry.
        File.WriteAllLines(RecentFile, RecentProjects().Where(Function(s) s <> ParFile))
    End Sub

    Private Sub CloseProjectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseProjectToolStripMenuItem.Click
        CloseProject()
    End Sub

    Public Sub CloseProject()
        ' Empties every shared project field and disables both View menus, so results cannot be
        ' viewed until another project is opened.
        ProjectPath = "" : ProjectName = "" : ProjectParFile = "" : ProjectDataFile = ""
        NumberIndiv = 0 : NumberLoci = 0 : CompactGtype = 0 : PopDataExist = 0 : PopFlagExist = 0 : IndivLoc = False
        ViewToolStripMenuItem.Enabled = False
        ViewResultsToolStripMenuItem.Enabled = False
        Text = "PopCluster"
    End Sub

    'Reads a .par by the comments of its lines into the shared project state
    Public Function OpenProject(ByVal ParFile As String) As Boolean
        ' Each line with a "!" after its first character becomes an entry: the text from "!" to
        ' the end is the key, and the text before it, trimmed of spaces and double quotes, is the
        ' value. For example "data.dat" ! Genotype data file gives the key "! Genotype data file"
        ' and the value data.dat. When two lines have the same key, the later one wins.
        Dim Values As New Dictionary(Of String, String)
        Try
            For Each aLine In File.ReadAllLines(ParFile)
                Dim p As Integer = aLine.IndexOf("!")
                If p > 0 Then Values(aLine.Substring(p)) = aLine.Substring(0, p).Trim.Trim(""""c)
            Next
            ' Matches by substring against the keys; when no key contains the text, FirstOrDefault
            ' yields a default pair whose Value is Nothing, and that is how the two kinds of
            ' project are told apart.
            Dim Find = Function(key As String) Values.FirstOrDefault(Function(kv) kv.Key.Contains(key)).Value
            Dim DataFile As String = Find("Genotype data file")
            NumberLoci = CInt(Find("Number of loci"))
            PopDataExist = Val(Find("PopData available"))
            If DataFile IsNot Nothing Then 'a project of New project
                ' Only the name after the last \ or / is kept, because the data file is always
                ' looked up in ProjectPath; with neither separator present, LastIndexOfAny returns
                ' -1 and the whole string is kept.
                ProjectDataFile = DataFile.Substring(DataFile.LastIndexOfAny({"\"c, "/"c}) + 1)
                NumberIndiv = CInt(Find("Number of individuals"))
                CompactGtype = CInt(Find("Genotype format"))
                PopFlagExist = Val(Find("PopFlag available"))
                ' True only when the value is exactly 1.
                IndivLoc = Val(Find("Individual location available")) = 1
            Else 'a simulation project of Form7, whose data file the engine writes
                ' The data file is named after the .par, so C:\x\sim.par gives sim.dat.
                ProjectDataFile = Path.GetFileNameWithoutExtension(ParFile) & ".dat"
                NumberIndiv = 0
                ' Sums the space-separated sample sizes, so "20 30 50" gives 100; without that
                ' key, Find returns Nothing and Split throws, which the Catch reports.
                For Each Smp In Find("sample size").Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                    NumberIndiv += Val(Smp)
                Next
                CompactGtype = 0
                PopFlagExist = If(Val(Find("PopFlag=1 probability")) > 0, 1, 0)
                IndivLoc = False
            End If
        Catch ex As Exception
            MsgBox("File " & ParFile & " is not a readable project file!" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            Return False
        End Try
        ' These fields are set only after the parse succeeds, so a failed open keeps the previous
        ' project's path and name.
        ProjectParFile = ParFile
        ProjectPath = Path.GetDirectoryName(ParFile)
        ProjectName = Path.GetFileNameWithoutExtension(ParFile)
        ViewToolStripMenuItem.Enabled = True
        ViewResultsToolStripMenuItem.Enabled = True
        Text = "PopCluster (Project=" & ProjectName & ")"
        Dim Recent = RecentProjects()
        ' Removing the path and then inserting it at the front moves a reopened project to the top
        ' without duplicating it.
        Recent.Remove(ParFile)
        Recent.Insert(0, ParFile)
        Try
            File.WriteAllLines(RecentFile, Recent.Take(6))
        Catch ex As Exception 'a program folder without write access keeps no list
        End Try
        Return True
    End Function

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' Kills a run started from the Run menu so that it does not continue after the window
        ' closes.
        If myProcessRunning Then myProcess.Kill()
        Close()
    End Sub

    Private Sub AboutPopClusterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutPopClusterToolStripMenuItem.Click
        ' Name and version come from the executing assembly's metadata.
        Dim Asm = Reflection.Assembly.GetExecutingAssembly().GetName()
        MsgBox(Asm.Name & " version " & Asm.Version.ToString & vbCrLf & "A front end for a population-genetics clustering engine", MsgBoxStyle.Information, "About")
    End Sub

    Private Sub GuideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GuideToolStripMenuItem.Click
        ' The guide is read from the program's own folder, not from the project folder.
        ViewDataInTextBox("Guide", Path.Combine(ProgramDir, "README.md"))
    End Sub

    Private Sub UpdateHistoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateHistoryToolStripMenuItem.Click
        ViewDataInTextBox("Update history", Path.Combine(ProgramDir, "UpdateHistory.txt"))
    End Sub
End Class
