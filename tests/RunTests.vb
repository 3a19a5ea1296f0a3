Imports PopCluster

''' <summary>
''' Runs the main form's run menu through Ui.Run, which executes each test body on the UI thread,
''' and checks which menu items are enabled before and after a run. Dialogs are answered from the
''' queue that Answer fills, so each Ok must be queued before its message box can appear. WaitForEnd
''' holds the body until the first message box has been recorded, which is how a test learns that
''' the run has ended.
''' </summary>
Public Class RunTests
    'Pumps the UI until the run's end message has been answered
    Friend Shared Sub WaitForEnd()
        ' The body runs on the UI thread, so the Ticker that answers the end message can fire only
        ' while this loop pumps events; an unanswered message is never added to Messages and the
        ' loop ends at the 90 s deadline.
        Dim Until = Now.AddSeconds(90)
        Do While Messages.Count = 0
            If Now > Until Then Throw New TimeoutException("The run did not end")
            Application.DoEvents() : Threading.Thread.Sleep(20)
        Loop
    End Sub

    <Fact>
    Public Sub StartRunsTheEngineToTheEnd()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                Main.StartRunningToolStripMenuItem.PerformClick()
                ' While a run is going, Stop is the only one of these three items that is enabled.
                Assert.True(Main.StopRunningToolStripMenuItem.Enabled AndAlso Not Main.StartRunningToolStripMenuItem.Enabled AndAlso Not Main.ProjectToolStripMenuItem.Enabled)
                ' Queued for the end message, since the run is already going and its message is
                ' modal.
                Answer(Ok())
                WaitForEnd()
                Assert.Contains("ended", Messages(0))
                Assert.True(Main.StartRunningToolStripMenuItem.Enabled AndAlso Main.ProjectToolStripMenuItem.Enabled AndAlso Not Main.StopRunningToolStripMenuItem.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub StopEndsTheRunEarly()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                Main.StartRunningToolStripMenuItem.PerformClick()
                Answer(Ok())
                Main.StopRunningToolStripMenuItem.PerformClick()
                WaitForEnd()
                Assert.Contains("ended", Messages(0))
                ' A run stopped right after it starts leaves no proj_R1.txt result file.
                Assert.False(File.Exists(Path.Combine(Root, "proj", "proj_R1.txt")))
                Assert.True(Main.StartRunningToolStripMenuItem.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub StartWithNoProjectSaysSo()
        Run(Sub(Main)
                ' Queued before the click because PerformClick returns only after the modal
                ' message box is closed.
                Answer(Ok())
                Main.StartRunningToolStripMenuItem.PerformClick()
                Assert.Contains("No project", Messages(0))
                Assert.False(Main.StopRunningToolStripMenuItem.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub RunTimePlotDrawsItsColumnOrSaysTheFileIsMissing()
        Run(Sub(Main)
                OpenThroughMenu(Main, MakeProject(0))
                ' Fst is the fifth column of the header, and there are two iteration rows to plot.
                MakeFile("proj\proj.RunTime", "Iteration MoveRate CrrtLogL BestLogL Fst Fis Fit Clusters", "1 1.0 -30 -30 0.1 0.2 0.3 2", "2 0.5 -20 -20 0.2 0.1 0.3 2")
                Main.FstToolStripMenuItem.PerformClick()
                Assert.True(Forms.RunPlot.Visible)
                Assert.Equal("Run-time plot (File=proj.RunTime)", Forms.RunPlot.Text)
                Assert.Equal("Fst against iteration", Forms.RunPlot.title)
                Answer(Ok())
                Main.PopQToolStripMenuItem.PerformClick()
                ' The PopQ plot reads proj.RunTimeAdmix, which this test never writes, so only the
                ' missing-file message is shown.
                Assert.Contains("proj.RunTimeAdmix does not exist", Messages(0))
            End Sub)
    End Sub
End Class
