Imports System.IO

'Run menu: the engine on the project's .par, and the run-time plots of its progress files
Partial Public Class Form1
    Private Sub StartRunningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartRunningToolStripMenuItem.Click
        If ProjectParFile = "" Then
            MsgBox("No project is open. Open or create a project first.", MsgBoxStyle.Exclamation, "Start running")
            Exit Sub
        End If
        'the engine lies beside PopCluster.exe (CodeBase, as a shadow copy's Location lies elsewhere)
        myProcess = New Process With {.EnableRaisingEvents = True, .SynchronizingObject = Me}
        myProcess.StartInfo.FileName = Path.Combine(Path.GetDirectoryName(New Uri(GetType(Form1).Assembly.CodeBase).LocalPath), "PopClusterEngine.exe")
        myProcess.StartInfo.Arguments = """" & ProjectParFile & """"
        myProcess.StartInfo.UseShellExecute = False
        Try
            myProcess.Start()
        Catch ex As Exception
            MsgBox("The engine " & myProcess.StartInfo.FileName & " cannot start:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Start running")
            Exit Sub
        End Try
        myProcessRunning = True
        SetRunMenus(False)
    End Sub

    Private Sub StopRunningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StopRunningToolStripMenuItem.Click
        If myProcessRunning AndAlso Not myProcess.HasExited Then myProcess.Kill()
    End Sub

    'Raised on the form's thread (SynchronizingObject): menus back, the project read again, a message
    Private Sub myProcess_Exited(sender As Object, e As EventArgs) Handles myProcess.Exited
        myProcessRunning = False
        SetRunMenus(True)
        OpenProject(ProjectParFile)
        MsgBox("The run of project " & ProjectName & " has ended.", MsgBoxStyle.Information, "Run")
    End Sub

    Private Sub SetRunMenus(ByVal idle As Boolean)
        StartRunningToolStripMenuItem.Enabled = idle
        StopRunningToolStripMenuItem.Enabled = Not idle
        ProjectToolStripMenuItem.Enabled = idle
    End Sub

    'Run-time plots: the item's column (all of them for All above) of <ProjectName>.RunTime or .RunTimeAdmix against Iteration
    Private Sub RunTimePlot_Click(sender As Object, e As EventArgs) Handles MoveRateToolStripMenuItem.Click, CrrtLogLikelihhodToolStripMenuItem.Click,
            BtLogLikelihoodToolStripMenuItem.Click, FstToolStripMenuItem.Click, FisToolStripMenuItem.Click, ToolStripMenuItem3.Click, ToolStripMenuItem4.Click,
            AllAboveToolStripMenuItem.Click, ToleranceToolStripMenuItem.Click, IndivAdmixMeanToolStripMenuItem.Click, FstToolStripMenuItem1.Click,
            PopQToolStripMenuItem.Click, IndivAdmixSDToolStripMenuItem.Click, AllAboveToolStripMenuItem1.Click
        Dim Item As ToolStripMenuItem = sender
        Dim Admix As Boolean = ToolStripRunTimeAdmix.DropDownItems.Contains(Item)
        Dim Ext As String = If(Admix, ".RunTimeAdmix", ".RunTime")
        'the items stand in the order of the file's columns, All above last
        Dim Names() As String = If(Admix, {"Tolerance", "IndivAdmixMean", "Fst", "PopQ", "IndivAdmixSD"},
                                   {"MoveRate", "CrrtLogL", "BestLogL", "Fst", "Fis", "Fit", "Clusters"})
        Dim i As Integer = Item.Owner.Items.IndexOf(Item)
        Dim ErrStr = ""
        RunPlot.title = Item.Text & " against iteration"
        RunPlot.LineChart(ProjectPath & "\" & ProjectName & Ext, If(i < Names.Length, {Names(i)}, Names), ErrStr)
        If ErrStr.Length > 0 Then
            MsgBox(ErrStr) : Exit Sub
        End If
        RunPlot.Text = "Run-time plot (File=" & ProjectName & Ext & ")"
        ShowChart(RunPlot)
    End Sub
End Class
