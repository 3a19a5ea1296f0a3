'Form7's field checks on leaving, its table loading and keying-in, and Simulate Genotype Data
Partial Public Class Form7
    Private SavedParFile As String = "" 'the .par that Check and Save wrote last

    'Checks an integer field on leaving it as CheckButton_Click checks it
    Private Sub IntegerTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NPopTextBox.Leave, NLociTextBox.Leave, _
            NAlleleTextBox.Leave, SeedTextBox.Leave, ReplicateTextBox.Leave, MinKTextBox.Leave, MaxKTextBox.Leave, ScalingTextBox.Leave
        Dim ErrMsg As String = "", n As Integer, MyText As String = sender.Text
        If sender Is NPopTextBox Then
            ValidInteger("number of sampled populations", n, 1, MyText, ErrMsg, 1)
        ElseIf sender Is NLociTextBox Then
            ValidInteger("number of loci", n, 1, MyText, ErrMsg, 1)
        ElseIf sender Is NAlleleTextBox Then
            ValidInteger("number of alleles per locus", n, 2, MyText, ErrMsg, 1)
        ElseIf sender Is SeedTextBox Then
            ValidInteger("seed of ramdom number", n, Integer.MinValue, MyText, ErrMsg, 1)
        ElseIf sender Is ReplicateTextBox Then
            ValidInteger("number of replicate runs", n, 1, MyText, ErrMsg, 1)
        ElseIf sender Is ScalingTextBox Then
            ValidInteger("the scaling parameter", n, 0, MyText, ErrMsg, 1)
            If ErrMsg.Length = 0 And n > 4 Then ErrMsg = "Scaling parameter should be = 0/1/2/3/4 for no/weak/medium/strong/very_strong scaling!"
        ElseIf ModelListBox.SelectedIndex <> 2 Then 'the migration model fixes K
            ValidInteger(If(sender Is MinKTextBox, "minimum", "maximum") & " K value", n, 1, MyText, ErrMsg, 1)
        End If
        If ErrMsg.Length > 0 Then MessageBox.Show(ErrMsg, "Checking inputs", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    'Checks a real field on leaving it as CheckButton_Click checks it
    Private Sub RealTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FSLamdaTextBox.Leave, HSLamdaTextBox.Leave, _
            SelfTextBox.Leave, NullAlleleTextBox.Leave, DropoutTextBox.Leave, AdmixFre.Leave, AdmixPopFlagFre.Leave
        Dim ErrMsg As String = "", r As Single, MyText As String = sender.Text
        If sender Is FSLamdaTextBox Then
            ValidReal("mean full sibship size (for Poisson distribution)", r, 0, 3.4E+38, MyText, ErrMsg, 1)
        ElseIf sender Is HSLamdaTextBox Then
            ValidReal("mean half sibship size (for Poisson distribution)", r, 0, 3.4E+38, MyText, ErrMsg, 1)
        ElseIf sender Is SelfTextBox Then
            ValidReal("selfing rate", r, 0, 1, MyText, ErrMsg, 1)
        ElseIf sender Is NullAlleleTextBox Then
            ValidReal("null allele frequency", r, 0, 1, MyText, ErrMsg, 1)
        ElseIf sender Is DropoutTextBox Then
            ValidReal("dropout rate", r, 0, 1, MyText, ErrMsg, 1)
        ElseIf sender Is AdmixFre Then
            ValidReal("admixture parameter", r, 0, 1, MyText, ErrMsg, 2)
        Else
            ValidReal("prob. of known pop-flag", r, 0, 1, MyText, ErrMsg, 2)
        End If
        If ErrMsg.Length > 0 Then MessageBox.Show(ErrMsg, "Checking inputs", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    'Checks the project path-name on leaving it as CheckButton_Click checks it
    Private Sub PrjTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrjTextBox.Leave
        Dim ErrMsg As String = "", p As Integer = PrjTextBox.Text.LastIndexOf("\")
        If (PrjTextBox.TextLength < 1) Then
            ErrMsg = "No input for project name in page 1"
        ElseIf Not Form2.IsValidFileName(PrjTextBox.Text) Then
            ErrMsg = "Invalid project path and name in page 1!"
        ElseIf p + 1 = PrjTextBox.TextLength Then
            ErrMsg = "Only path is given; No project name exists in the input of page 1!"
        ElseIf p > -1 AndAlso Dir(PrjTextBox.Text.Substring(0, p), vbDirectory) = "" Then
            ErrMsg = "The path, " & PrjTextBox.Text.Substring(0, p) & ", defined in page 1 does not exist!"
        End If
        If ErrMsg.Length > 0 Then MessageBox.Show(ErrMsg, "Checking inputs", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    'Loads a file of a header line and a row per population into the grid of the button's page:
    'sample size and Fst, or (LoadNe) Ne, sample size and the immigration rate from each simulated population
    Private Sub LoadFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdmixFstLoad.Click, HybridFstLoad.Click, LoadNe.Click
        Dim DGV As DataGridView = If(sender Is LoadNe, DataGridView3, If(sender Is HybridFstLoad, DataGridView2, DataGridView1))
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim Rows As New List(Of String())
        Try
            For Each aLine In IO.File.ReadAllLines(OpenFileDialog1.FileName).Skip(1)
                Dim b() As String = aLine.Split({" "c, vbTab, ","c}, StringSplitOptions.RemoveEmptyEntries)
                If b.Length > 0 Then Rows.Add(b)
            Next
            If Rows.Count < 1 Then Throw New Exception("No row of values follows the header line.")
            Dim NCol As Integer = If(DGV Is DataGridView3, 2 + Rows.Count, 2)
            For ii As Integer = 0 To Rows.Count - 1
                If Rows(ii).Length <> NCol Then Throw New Exception("Row " & ii + 1 & " has " & Rows(ii).Length & " values, not " & NCol & ".")
                If Not Rows(ii).All(Function(v) IsNumeric(v)) Then Throw New Exception("Row " & ii + 1 & " holds a value that is not a number.")
            Next
        Catch ex As Exception
            MessageBox.Show("File " & OpenFileDialog1.FileName & " is not loaded:" & vbCrLf & ex.Message, "Loading data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        FillGrid(DGV, Rows)
    End Sub

    'Key in data: one empty row per sampled population to type sample size and Fst into
    Private Sub KeyIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click, Button3.Click
        Dim NPop As Integer, ErrMsg As String = ""
        Call ValidInteger("number of sampled populations", NPop, 1, NPopTextBox.Text, ErrMsg, 1)
        If ErrMsg.Length > 0 Then
            MessageBox.Show(ErrMsg, "Key in data", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            FillGrid(If(sender Is Button2, DataGridView1, DataGridView2), Enumerable.Repeat({"", ""}, NPop).ToList)
        End If
    End Sub

    'Shows the rows in the grid through a new workTable
    Private Sub FillGrid(ByVal DGV As DataGridView, ByVal Rows As List(Of String()))
        workTable = New DataTable("MyTable")
        If DGV Is DataGridView3 Then workTable.Columns.Add("Ne")
        workTable.Columns.Add("Sample size")
        If DGV Is DataGridView3 Then
            For ii As Integer = 1 To Rows.Count
                workTable.Columns.Add("Rate from pop " & ii)
            Next
        Else
            workTable.Columns.Add("Fst")
        End If
        For Each b In Rows
            workTable.Rows.Add(b)
        Next
        DGV.DataSource = workTable
    End Sub

    'Simulate Genotype Data: the saved .par becomes the current project and Run > Start running starts the engine on it
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If SavedParFile = "" Then
            MessageBox.Show("Check and save the inputs first!", "Simulate genotype data", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf Form1.OpenProject(SavedParFile) Then
            Form1.StartRunningToolStripMenuItem.PerformClick()
        End If
    End Sub
End Class
