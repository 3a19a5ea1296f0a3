Imports System.IO

Partial Public Class Form1
    Private Sub OpenProjectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenProjectToolStripMenuItem.Click
        Using dlg As New OpenFileDialog With {.Title = "Open a project", .Filter = "Project files (*.par)|*.par", .InitialDirectory = CurrentDir}
            If dlg.ShowDialog() = DialogResult.OK Then OpenProject(dlg.FileName)
        End Using
    End Sub

    Private Sub SimulationParametersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SimulationParametersToolStripMenuItem.Click
        Form7.Show()
        Form7.Activate()
    End Sub

    Private Sub CloseProjectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseProjectToolStripMenuItem.Click
        CloseProject()
    End Sub

    Public Sub CloseProject()
        ProjectPath = "" : ProjectName = "" : ProjectParFile = "" : ProjectDataFile = ""
        NumberIndiv = 0 : NumberLoci = 0 : CompactGtype = 0 : PopDataExist = 0 : PopFlagExist = 0 : IndivLoc = False
        ViewToolStripMenuItem.Enabled = False
        ViewResultsToolStripMenuItem.Enabled = False
        Text = "PopCluster"
    End Sub

    'Reads a .par by the comments of its lines into the shared project state
    Public Function OpenProject(ByVal ParFile As String) As Boolean
        Dim Values As New Dictionary(Of String, String)
        Try
            For Each aLine In File.ReadAllLines(ParFile)
                Dim p As Integer = aLine.IndexOf("!")
                If p > 0 Then Values(aLine.Substring(p)) = aLine.Substring(0, p).Trim.Trim(""""c)
            Next
            Dim Find = Function(key As String) Values.FirstOrDefault(Function(kv) kv.Key.Contains(key)).Value
            Dim DataFile As String = Find("Genotype data file")
            NumberLoci = CInt(Find("Number of loci"))
            PopDataExist = Val(Find("PopData available"))
            If DataFile IsNot Nothing Then 'a project of New project
                ProjectDataFile = DataFile.Substring(DataFile.LastIndexOfAny({"\"c, "/"c}) + 1)
                NumberIndiv = CInt(Find("Number of individuals"))
                CompactGtype = CInt(Find("Genotype format"))
                PopFlagExist = Val(Find("PopFlag available"))
                IndivLoc = Val(Find("Individual location available")) = 1
            Else 'a simulation project of Form7, whose data file the engine writes
                ProjectDataFile = Path.GetFileNameWithoutExtension(ParFile) & ".dat"
                NumberIndiv = 0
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
        ProjectParFile = ParFile
        ProjectPath = Path.GetDirectoryName(ParFile)
        ProjectName = Path.GetFileNameWithoutExtension(ParFile)
        ViewToolStripMenuItem.Enabled = True
        ViewResultsToolStripMenuItem.Enabled = True
        Text = "PopCluster (Project=" & ProjectName & ")"
        Return True
    End Function
End Class
