' Validates the inputs on the simulation form's pages, creates a folder for the project, and
' writes every setting into a parameter (.par) file that Form1 then opens. CheckButton_Click
' drives the whole pass. It reads text boxes through ValidInteger and ValidReal, which convert the
' text, check its range and fill an error string that the caller tests after each call.
' Per-population tables are checked through ChkSmpSizeFst. Any failure jumps to a single label
' that shows the error; once every check passes, the file text is built line by line with
' GenNewLine and SmpFstToLine and written in one go.
Imports System.IO
Imports System.Math
Partial Public Class Form7
    ''' <summary>
    ''' ErrMsg is the only error channel: a non-empty value sends control to LastLine. When the user
    ''' declines a prompt, the method leaves through Exit Sub and shows no message. The project
    ''' folder is set up before the replicate, K and page-2 checks run, and the .par text is
    ''' assembled only after all of them pass.
    ''' </summary>
    Private Sub CheckButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckButton.Click
        'Check user inputs carefully to insure all inputs are valid
        Dim NPop, NLoci, NAllele, Nrep, Kmax, Kmin, Seed, Scaler As Integer, _
            FSLamda, HSLamda, SelfRate, Null, DropRate, SAdmix, PopFlg As Single, ErrMsg As String = ""
        Dim NCntPop, PopSize As Integer
        Dim MigrationRate As Single
        Dim IndivAndPopFormat As Integer
        ' Holds the seven hybrid class frequencies (upper bound 6), in the same order as the class
        ' names and text boxes used on page 2.
        Dim ClassFrq(6) As Single
        ' Despite its name, MinDatSize is raised by the page-2 checks to the largest
        ' per-population sample size, while Nind sums all sample sizes; both start at zero.
        Dim MinDatSize As Integer = 0, Nind As Integer = 0
        Call ValidInteger("number of sampled populations", NPop, 1, NPopTextBox.Text, ErrMsg, 1)
        If (ErrMsg.Length > 0) Then GoTo LastLine
        ' IndivAndPopFormat is written to the .par file: 2 for a two-level hierarchy, 0 for list
        ' index 3 (the spatial admixture model) and 1 otherwise. The hierarchy option takes
        ' precedence whenever it is enabled and checked.
        If HierarchyYes.Enabled And HierarchyYes.Checked Then
            IndivAndPopFormat = 2 'The level of hierarchy
            ' A two-level hierarchy needs a perfect square. For example, 9 gives Sqrt 3, squared
            ' back to 9, and is accepted; 8 gives Sqrt 2.83, rounded to 3 and squared to 9, and is
            ' rejected.
            If (Pow(Round(Sqrt(NPop)), 2) <> NPop) Then
                ErrMsg = "For 2-level hierarchical structure, the number of simulated populations must be a square number!"
                GoTo LastLine
            End If
        ElseIf ModelListBox.SelectedIndex = 3 Then
            IndivAndPopFormat = 0
        Else
            IndivAndPopFormat = 1
        End If
        Call ValidInteger("number of loci", NLoci, 1, NLociTextBox.Text, ErrMsg, 1)
        If (ErrMsg.Length > 0) Then GoTo LastLine
        Call ValidInteger("number of alleles per locus", NAllele, 2, NAlleleTextBox.Text, ErrMsg, 1)
        If (ErrMsg.Length > 0) Then GoTo LastLine
        Call ValidReal("mean full sibship size (for Poisson distribution)", FSLamda, 0, 3.4E+38, FSLamdaTextBox.Text, ErrMsg, 1)
        If (ErrMsg.Length > 0) Then GoTo LastLine
        Call ValidReal("mean half sibship size (for Poisson distribution)", HSLamda, 0, 3.4E+38, HSLamdaTextBox.Text, ErrMsg, 1)
        If (ErrMsg.Length > 0) Then GoTo LastLine
        ' The 1e-5 threshold treats tiny values as zero, so at most one kind of sibship can have a
        ' positive mean.
        If ((FSLamda > 0.00001) AndAlso (HSLamda > 0.00001)) Then 'we cannot accept the situation where full and half-sib sizes simultaneously can be > zero
            ErrMsg = "Full & half sibships are NOT allowed to concur!"
            GoTo LastLine
        End If
        Call ValidReal("selfing rate", SelfRate, 0, 1, SelfTextBox.Text, ErrMsg, 1)
        If (ErrMsg.Length > 0) Then GoTo LastLine
        Call ValidReal("null allele frequency", Null, 0, 1, NullAlleleTextBox.Text, ErrMsg, 1)
        If (ErrMsg.Length > 0) Then GoTo LastLine
        If (NAllele = 2 And Null > 0.001) Then
            ErrMsg = "Null allele model NOT applicable to diallelic markers because it would result in monomorphic loci!"
            GoTo LastLine
        End If
        Call ValidReal("dropout rate", DropRate, 0, 1, DropoutTextBox.Text, ErrMsg, 1)
        If (ErrMsg.Length > 0) Then GoTo LastLine
        ' Recessive markers accept neither dropouts nor null alleles; other markers accept either
        ' one, but not both at once.
        If RecessiveYes.Checked Then
            If (DropRate > 0 Or Null > 0) Then ErrMsg = "For recessive markers, allelic dropouts or null alleles are NOT allowed to occur!"
        Else
            If ((DropRate > 0) And (Null > 0)) Then ErrMsg = "Allelic dropouts and null alleles are NOT allowed to concur!"
        End If
        If (ErrMsg.Length > 0) Then GoTo LastLine
        Call ValidInteger("seed of ramdom number", Seed, Integer.MinValue, SeedTextBox.Text, ErrMsg, 1)
        If (ErrMsg.Length > 0) Then GoTo LastLine
        ' Stores the seed as non-positive, so entering 123 or -123 both give -123.
        Seed = -Abs(Seed)

        'Check the project path & name
        If (PrjTextBox.TextLength < 1) Then
            ErrMsg = "No input for project name in page 1"
        ElseIf Not Form2.IsValidFileName(PrjTextBox.Text) Then
            ErrMsg = "Invalid project path and name in page 1!"
        Else
            'Here, project name is valid
            ProjectName = PrjTextBox.Text
            ' Splits the input at the last backslash: "C:\runs\proj1" gives position 7, path
            ' "C:\runs" and name "proj1". Input without a backslash uses CurrentDir as the path.
            Dim PathEndPosition = ProjectName.LastIndexOf("\")
            If PathEndPosition = -1 Then 'No path has been input by user
                ProjectPath = CurrentDir
            Else
                If PathEndPosition + 1 = ProjectName.Length Then
                    ErrMsg = "Only path is given; No project name exists in the input of page 1!"
                    GoTo LastLine
                End If
                ProjectPath = ProjectName.Substring(0, PathEndPosition) 'Exclude name from path
                ProjectName = ProjectName.Substring(PathEndPosition + 1) 'Exclude path from name
            End If

            ' Dir with vbDirectory returns an empty string when the directory cannot be found.
            If (Dir(ProjectPath, vbDirectory) = "") Then
                ErrMsg = "The path, " & ProjectPath & ", defined in page 1 does not exist!"
            Else
                ' The project gets its own folder, named after the project, under the chosen path;
                ' for example C:\runs\proj1.
                Dim ProjectPath1$ = ProjectPath & "\" & ProjectName
                Dim ParText$, strData$
                Dim OutPutHandle As StreamWriter
                'We wriite projects information to a parameter file (.par)
                If Directory.Exists(ProjectPath1) Then
                    ' The user must confirm twice, once to replace and once to delete. Any answer
                    ' other than Yes, including Cancel, leaves without a message and without
                    ' touching the folder.
                    Dim T = MessageBox.Show("Project with name '" & ProjectPath1 & "' already exists. Replace?", "Data checking", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                    Application.DoEvents()
                    If (T <> DialogResult.Yes) Then Exit Sub
                    T = MessageBox.Show("Delete folder '" & ProjectPath1 & "' and all files in it?", "Data checking", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                    If (T <> DialogResult.Yes) Then Exit Sub
                    Try
                        ' Subfolders are removed recursively and files one by one before the
                        ' folder itself, because Directory.Delete without recursion fails on a
                        ' folder that is not empty.
                        For Each strDir In IO.Directory.GetDirectories(ProjectPath1)
                            IO.Directory.Delete(strDir, True)
                        Next
                        For Each strFile In IO.Directory.GetFiles(ProjectPath1)
                            IO.File.Delete(strFile)
                        Next
                    Catch ex As Exception
                        ErrMsg = "Fail to delete the folder because it is in use"
                        GoTo LastLine
                    End Try
                    Try
                        IO.Directory.Delete(ProjectPath1)
                    Catch ex As Exception
                        ErrMsg = "Fail to delete the folder because it is in use"
                        GoTo LastLine
                    End Try
                    Application.DoEvents()
                End If
                Try
                    ' The folder is recreated empty. A failure here is reported as likely illegal
                    ' characters in the page-1 input.
                    Directory.CreateDirectory(ProjectPath1)
                Catch ex As Exception
                    ErrMsg = "Fail to create the new folder: " & ProjectPath1 & "!" & vbCrLf & vbCrLf & _
                    "The file path & name provided on page 1 may contain illigal characters!"
                    GoTo LastLine
                End Try
                ' From here on, ProjectPath names the project folder itself rather than its
                ' parent, so the .par file becomes C:\runs\proj1\proj1.par.
                ProjectPath = ProjectPath1
                ProjectParFile = ProjectPath & "\" & ProjectName & ".par"
                Call ValidInteger("number of replicate runs", Nrep, 1, ReplicateTextBox.Text, ErrMsg, 1)
                If (ErrMsg.Length > 0) Then GoTo LastLine
                ' For list index 2 (the migration model) K is not searched: both bounds are fixed
                ' to the number of sampled populations.
                If (ModelListBox.SelectedIndex <> 2) Then 'For model 1/2 to determine the most likely K
                    Call ValidInteger("minimum K value", Kmin, 1, MinKTextBox.Text, ErrMsg, 1)
                    If (ErrMsg.Length > 0) Then GoTo LastLine
                    Call ValidInteger("maximum K value", Kmax, 1, MaxKTextBox.Text, ErrMsg, 1)
                    If (ErrMsg.Length > 0) Then GoTo LastLine
                    If (Kmax < Kmin) Then
                        ErrMsg = "Upper limit < lower limit for K in page 1!"
                        GoTo LastLine
                    End If
                Else 'for model 3 where the population is fixed and known
                    Kmin = NPop
                    Kmax = NPop
                End If

                Call ValidInteger("the scaling parameter", Scaler, 0, ScalingTextBox.Text, ErrMsg, 1)
                If (ErrMsg.Length > 0) Then GoTo LastLine
                ' Together with the lower bound of 0 passed to ValidInteger, this limits the
                ' scaling parameter to 0 through 4.
                If (Scaler > 4) Then
                    ErrMsg = "Scaling parameter should be = 0/1/2/3/4 for no/weak/medium/strong/very_strong scaling!"
                    GoTo LastLine
                End If
                ' Each of these size prompts leaves without a message if the user answers anything
                ' but Yes.
                If (NLoci > 1000 And (ComputeFreqYes.Checked Or LocusFstYes.Checked)) Then
                    Dim T = MessageBox.Show("With " & NLoci & " loci, output of locus-specific quantities can be huge. Proceed anyway?", "Important Query", MessageBoxButtons.YesNo)
                    If (T <> DialogResult.Yes) Then Exit Sub
                End If

                ' List indexes 0 and 3 share the admixture table DataGridView1, index 1 uses the
                ' hybrid table DataGridView2, and the Else branch (index 2) uses the migration
                ' table DataGridView3.
                If ModelListBox.SelectedIndex = 0 Or ModelListBox.SelectedIndex = 3 Then 'Admixture model only
                    Call ValidReal("admixture parameter", SAdmix, 0, 1, AdmixFre.Text, ErrMsg, 2)
                    If (ErrMsg.Length > 0) Then GoTo LastLine
                    ' The spatial model needs SAdmix strictly above 1/NPop; with 4 populations,
                    ' 0.25 is rejected and 0.26 is accepted.
                    If (ModelListBox.SelectedIndex = 3 And SAdmix <= 1 / NPop) Then
                        ErrMsg = "The Admix parameter value is too small for spatial admxiture model!" & vbCrLf & "It must be > 1/k, where k is the number of simulated populations"
                        GoTo LastLine
                    End If
                    Call ValidReal("prob. of known pop-flag", PopFlg, 0, 1, AdmixPopFlagFre.Text, ErrMsg, 2)
                    If (ErrMsg.Length > 0) Then GoTo LastLine
                    ' Any probability above 1e-8 counts as requiring population source data.
                    If (PopFlg > 0.00000001 And PopDataNo.Checked) Then
                        ErrMsg = "Cannot use pop. source data (defined in page 2) when they are unavailable!"
                        GoTo LastLine
                    End If
                    Dim NSmpPop As Integer = DataGridView1.RowCount
                    ' ChkSmpSizeFst adds to MinDatSize and Nind rather than resetting them. It
                    ' also guarantees the row count equals NPop, which the equal-size loop below
                    ' relies on.
                    Call ChkSmpSizeFst(NSmpPop, IndivAndPopFormat, DataGridView1, ErrMsg, MinDatSize, Nind)
                    If (ErrMsg.Length > 0) Then GoTo LastLine
                    If ModelListBox.SelectedIndex = 3 Then
                        ' Compares the sample size in every other row with that of row 0.
                        Dim Nmax As Integer = DataGridView1.Rows(0).Cells(0).Value
                        For ii As Integer = 1 To NPop - 1
                            If (DataGridView1.Rows(ii).Cells(0).Value <> Nmax) Then
                                ErrMsg = "For spatial admixture model, sample sizes must be equal among populations!"
                                GoTo LastLine
                            End If
                        Next
                    End If

                ElseIf ModelListBox.SelectedIndex = 1 Then 'Hybridization spefic inputs
                    Dim frqname() As String = {"pure-bred (AAAA)", "F1 (AABB)", "F2 (ABAB)", "B1 (AAAB)", "F3_1 (AABC)", "F3_2 (ABAC)", "F4 (ABCD)"}
                    Dim Frqtext() As String = {AAAATextBox.Text, AABBTextBox.Text, ABABTextBox.Text, AAABTextBox.Text, AABCTextBox.Text, ABACTextBox.Text, ABCDTextBox.Text}
                    Dim sumClassFrq As Single = 0
                    For ii As Integer = 0 To 6
                        Call ValidReal("frequency of " & frqname(ii) & " individuals", ClassFrq(ii), 0, 1, Frqtext(ii), ErrMsg, 2)
                        If (ErrMsg.Length > 0) Then GoTo LastLine
                        sumClassFrq += ClassFrq(ii)
                    Next
                    ' The sum is accepted only when it lies strictly between 0.99 and 1.01, which
                    ' tolerates rounding in the entered frequencies.
                    If (sumClassFrq >= 1.01) Or (sumClassFrq <= 0.99) Then
                        ErrMsg = "The sum of frequencies of the 7 classes of individuals (defined in page 2) is NOT 1!"
                        GoTo LastLine
                    End If
                    Call ValidReal("prob. of known pop-flag", PopFlg, 0, 1, HybridPopFlagFre.Text, ErrMsg, 2)
                    If (ErrMsg.Length > 0) Then GoTo LastLine
                    If (PopFlg > 0.00000001 And PopDataNo.Checked) Then
                        ErrMsg = "Cannot use pop. source data (defined in page 2) when they are unavailable!"
                        GoTo LastLine
                    End If
                    Dim NSmpPop As Integer = DataGridView2.RowCount
                    Call ChkSmpSizeFst(NSmpPop, IndivAndPopFormat, DataGridView2, ErrMsg, MinDatSize, Nind)
                    If (ErrMsg.Length > 0) Then GoTo LastLine


                Else 'For model 3 specific inputs
                    Call ValidReal("prob. of known pop-flag", PopFlg, 0, 1, MigPopFlag.Text, ErrMsg, 2)
                    If (ErrMsg.Length > 0) Then GoTo LastLine
                    ' The total number of simulated populations must be at least NPop. Populations
                    ' beyond the first NPop are present in the table but unsampled.
                    Call ValidInteger("total number populations simulated", NCntPop, NPop, NumSimPop.Text, ErrMsg, 2)
                    If (ErrMsg.Length > 0) Then GoTo LastLine
                    ' Each row holds Ne in column 0, the sample size in column 1, and immigration
                    ' rates from every population in columns 2 to NCntPop+1. For example, three
                    ' populations need five columns.
                    If DataGridView3.ColumnCount < 1 Then
                        ErrMsg = "No input for the Ne, sample size and migration rates in page 2"
                    ElseIf DataGridView3.RowCount <> NCntPop Then
                        ErrMsg = "The number of rows (i.e. Nes/sample sizes/migration rates) in the table of page 2 is NOT equal to the number of simulated populations!"
                    Else
                        For ii As Integer = 0 To NCntPop - 1
                            Dim R = DataGridView3.Rows(ii)
                            ' PopSize is reused here: first it holds Ne, which must be at least
                            ' 2, and then the sample size.
                            Call ValidInteger("effective population size", PopSize, 2, R.Cells(0).Value, ErrMsg, 2)
                            If (ErrMsg.Length > 0) Then GoTo LastLine
                            ' The first NPop rows are the sampled populations and need at least
                            ' one individual. The remaining rows pass the check with a lower bound
                            ' of 0 and are then required to be exactly 0.
                            If ii <= NPop - 1 Then
                                Call ValidInteger("sample size", PopSize, 1, R.Cells(1).Value, ErrMsg, 2)
                                If (MinDatSize < PopSize) Then MinDatSize = PopSize
                                Nind += PopSize
                            Else
                                Call ValidInteger("sample size", PopSize, 0, R.Cells(1).Value, ErrMsg, 2)
                                If (PopSize > 0) Then
                                    ErrMsg += vbCrLf & "The last " & NCntPop - NPop & " populations should be unsampled and should thus have 0 sample size"
                                End If
                            End If
                            If (ErrMsg.Length > 0) Then GoTo LastLine

                            Dim SumImmig As Single = 0
                            For jj As Integer = 0 To NCntPop - 1
                                Call ValidReal("migration rate", MigrationRate, 0, 1, R.Cells(2 + jj).Value, ErrMsg, 2)
                                If (ErrMsg.Length > 0) Then GoTo LastLine
                                SumImmig += MigrationRate
                            Next
                            ' Each row's immigration rates must sum to between 0.99 and 1.01,
                            ' inclusive.
                            If (SumImmig < 0.99 Or SumImmig > 1.01) Then
                                ErrMsg = "The sum of immigration rates into pop-" & ii + 1 & ", " & SumImmig.ToString & _
                                    ", is not 1!"
                                GoTo LastLine
                            End If
                            R = Nothing
                        Next
                    End If
                    If (ErrMsg.Length > 0) Then GoTo LastLine
                End If

                If (Nind > 10000 And KMeansYes.Checked) Then
                    Dim T = MessageBox.Show("With " & Nind & " sampled individuals, the K-means method can be slow. Proceed anyway?", "Important Query", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                    If (T <> DialogResult.Yes) Then Exit Sub
                End If
                If (NLoci >= 10000 And YesLocusAdmix.Checked) Then
                    Dim T = MessageBox.Show("With " & NLoci & " loci, the locus-individual admixture file can be huge, taking a lot of hard disk space. Proceed anyway?", "Important Query", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                    If (T <> DialogResult.Yes) Then Exit Sub
                End If

                '===========Output informaiton to the parameter file (.par) ===============
                If (FSLamda > MinDatSize Or HSLamda > MinDatSize) Then
                    ErrMsg = "Mean full (or half) sibship size for Poisson distribution is too large!"
                    GoTo LastLine
                End If
                ParText = ""
                strData = ""
                Dim ModelIndex As Integer = ModelListBox.SelectedIndex
                ' Index 3 is written with the same model code as index 0, namely "1"; the spatial
                ' model is told apart by the IndivAndPopFormat value of 0.
                If (ModelIndex = 3) Then ModelIndex = 0
                strData = ModelIndex + 1
                GenNewLine(ParText, strData, "!Integer, 1/2/3 for Admixture/Hybridization/migration model")

                ' The order of the GenNewLine calls is the file layout: adding, removing or moving
                ' a call shifts the position of every later line.
                If (ModelListBox.SelectedIndex <> 2) Then
                    If (ModelListBox.SelectedIndex = 0) Or (ModelListBox.SelectedIndex = 3) Then
                        GenNewLine(ParText, SAdmix.ToString, "!Real, Prb of individual admixture")
                        ' Abs(+Checked) writes 1 or 0, because True converts to -1 in VB and Abs
                        ' turns that into 1.
                        strData = Abs(+PopDataYes.Checked)
                    Else
                        strData = ""
                        For ii As Integer = 0 To 6
                            strData += ClassFrq(ii).ToString & " "
                        Next
                        GenNewLine(ParText, strData, "!REAL, Paaaa, Paabb, Pabab, Paaab, Paabc, Pabac, Pabcd")
                        strData = Abs(+HybridPopDataYes.Checked)
                    End If
                    ' strData still holds the population-data flag chosen above, and it is written
                    ' two lines later, after the population count.
                    GenNewLine(ParText, IndivAndPopFormat.ToString, "!Integer, 1/2=Hierarchy level = 1/2, 0=Spatial model")
                    GenNewLine(ParText, NPop.ToString, "!Integer, Number of sampled populations")
                    GenNewLine(ParText, strData, "!Boolean, 0/1= PopData available =No/Yes")
                    GenNewLine(ParText, PopFlg.ToString, "!REAL, PopFlag=1 probability")
                    GenNewLine(ParText, NLoci.ToString, "!Integer, Number of loci")
                    GenNewLine(ParText, NAllele.ToString, "!Integer, Number of alleles per locus")
                    GenNewLine(ParText, FreqDistListBox.SelectedIndex.ToString, "!Integer, FreDist mode, [0,1,2,3,4]=[Uniform,equal,Triagular,Triagular^2,Triagular^4]")
                    If (ModelListBox.SelectedIndex <> 1) Then
                        ' Index 1 (hybrid) uses DataGridView2; indexes 0 and 3 use DataGridView1.
                        Call SmpFstToLine(ParText, DataGridView1, NPop, IndivAndPopFormat)
                    Else
                        Call SmpFstToLine(ParText, DataGridView2, NPop, IndivAndPopFormat)
                    End If

                Else 'ModelListBox.SelectedIndex=2
                    GenNewLine(ParText, NCntPop.ToString, "!Integer, Number of all simulated populations")
                    strData = ""
                    ' Writes Ne from column 0 of every simulated population on one line, then one
                    ' line of immigration rates per population.
                    With DataGridView3
                        For ii As Integer = 0 To NCntPop - 1
                            strData = strData & .Rows(ii).Cells(0).Value.ToString & " "
                        Next
                    End With
                    GenNewLine(ParText, strData, "!Ne of each simulated pop")
                    With DataGridView3
                        For ii As Integer = 0 To NCntPop - 1
                            strData = ""
                            For jj As Integer = 0 To NCntPop - 1
                                strData = strData & .Rows(ii).Cells(2 + jj).Value.ToString & " "
                            Next
                            GenNewLine(ParText, strData, "!REAL, Immigration rate into pop " & ii.ToString)
                        Next
                    End With
                    ' Writes 1 when RadioButton2 is checked and 0 otherwise.
                    GenNewLine(ParText, Abs(+RadioButton2.Checked).ToString, "!Boolean, 0/1=Sampling before migration = No/Yes")
                    GenNewLine(ParText, NPop.ToString, "!Integer, Number of sampled populations")
                    ' The PopFlag value is written here as the text typed in the box, not as the
                    ' parsed number.
                    GenNewLine(ParText, MigPopFlag.Text, "!REAL, PopFlag=1 probability")
                    GenNewLine(ParText, NLoci.ToString, "!Integer, Number of loci")
                    GenNewLine(ParText, NAllele.ToString, "!Integer, Number of alleles per locus")
                    GenNewLine(ParText, FreqDistListBox.SelectedIndex.ToString, "!Integer, FreDist mode, [0,1,2,3,4]=[Uniform,equal,Triagular,Triagular^2,Triagular^4]")
                    strData = ""
                    ' Only the first NPop rows, the sampled populations, contribute sample sizes.
                    For ii As Integer = 0 To NPop - 1
                        strData += DataGridView3.Rows(ii).Cells(1).Value.ToString & " "
                    Next
                    Call GenNewLine(ParText, strData, "!Integer, sample size for each pop, @ means equal")

                End If
                GenNewLine(ParText, FSLamda.ToString, "!REAL, FSLamda, mean Full sibship size for Poisson distribution")
                GenNewLine(ParText, HSLamda.ToString, "!REAL, HSLamda, mean Full sibship size for Poisson distribution")
                GenNewLine(ParText, SelfRate.ToString, "!REAL, selfing rate")
                GenNewLine(ParText, Abs(+RecessiveYes.Checked).ToString, "!Boolean, 1/0=Recessive marker model = YES/NO")
                GenNewLine(ParText, Null.ToString, "!REAL, Null allele frequency")
                GenNewLine(ParText, DropRate.ToString, "!REAL, Allelic dropout rate")
                GenNewLine(ParText, Seed.ToString, "!INTEGER, Random number seed")

                ' Writes the output prefix in quotes, such as "C:\runs\proj1\proj1", built from
                ' the project folder and the name again.
                GenNewLine(ParText, """" & ProjectPath & "\" & ProjectName & """", "!String, Output file path & name")
                GenNewLine(ParText, Nrep.ToString, "!Integer, number of replicate runs")
                GenNewLine(ParText, Kmin.ToString, "!Integer, Minimum K value")
                GenNewLine(ParText, Kmax.ToString, "!Integer, Maximum K value")
                GenNewLine(ParText, Scaler.ToString, "!Integer, 0/1/2/3 for no/weak/medium/strong scaling")
                GenNewLine(ParText, SearchMethodListBox.SelectedIndex.ToString, "!Integer, clustering search method: assign prob/relatedness")
                GenNewLine(ParText, Abs(+ComputeFreqYes.Checked).ToString, "!Boolean, 0/1 output allele frequency estimates = No/Yes")
                GenNewLine(ParText, Abs(+LocusFstYes.Checked).ToString, "!Boolean, 0/1 output locus-Fst estimates = No/Yes")
                GenNewLine(ParText, Abs(+KMeansYes.Checked).ToString, "!Boolean, 0/1 use K-Means method = No/Yes")
                GenNewLine(ParText, Abs(+YesLocusAdmix.Checked).ToString, "!Boolean, 0/1 compute locus admixture = No/Yes")
                GenNewLine(ParText, RelatednessListBox.SelectedIndex.ToString, "!Integer, 0/1/2: Compute relatedness = No/Wang/LynchRitland")
                GenNewLine(ParText, Abs(+KinshipRadioButtonYes.Checked).ToString, "!Boolean, 0/1 infer kinship = No/Yes")
                GenNewLine(ParText, FrePriorListBox.SelectedIndex.ToString, "!Integer, 0/1/2=Undefined/equal/unequal prior allele freq")
                'The model output data into a file
                OutPutHandle = New StreamWriter(ProjectParFile)
                Try
                    OutPutHandle.WriteLine(ParText)
                Catch ex As Exception
                    ErrMsg = "Error writing inputs to file: " & ProjectParFile & "!"
                End Try
                OutPutHandle.Close()
                If (ErrMsg.Length > 0) Then GoTo LastLine
                MessageBox.Show("Inputs saved to file " & ProjectParFile, "Checking & saving inputs", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' SavedParFile is updated only when Form1.OpenProject reports success. Exit Sub
                ' keeps the success path from reaching the error box below.
                If Form1.OpenProject(ProjectParFile) Then SavedParFile = ProjectParFile
                Exit Sub
            End If 'Check the project path (2nd)
        End If 'Check the project path (1st)
' All validation failures end here and show the current ErrMsg as an error.
LastLine:
        MessageBox.Show(ErrMsg, "Checking & saving inputs", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Appends two lines to the .par text: the sample sizes, then one Fst value for every table
    ''' row. In a two-level hierarchy the first Round(Sqrt(NPop)) rows have no sample size written,
    ''' so with 9 populations the sizes come from rows 3 to 8 while Fst covers rows 0 to 8.
    ''' </summary>
    Private Sub SmpFstToLine(ByRef Line As String, DGV As DataGridView, NPop As Integer, Hierarchy As Integer)
        Dim str As String = "", StartingPop As Integer = 0
        If (Hierarchy = 2) Then StartingPop = Round(Sqrt(NPop)) 'For 2-level hierarchical structure
        With DGV
            For ii As Integer = StartingPop To .RowCount - 1
                str &= .Rows(ii).Cells(0).Value.ToString & " "
            Next
            GenNewLine(Line, str, "!Integer, sample size (#individuals) for each pop, @ means equal")
            str = ""
            For ii As Integer = 0 To .RowCount - 1
                str &= .Rows(ii).Cells(1).Value.ToString & " "
            Next
            GenNewLine(Line, str, "!REAL, Fst for each population, @ means equal")
        End With
    End Sub

    ''' <summary>
    ''' Values shorter than 30 characters are padded to 32, so the '!' comments line up in one
    ''' column; for example, "5" is followed by 31 spaces. Values of 30 characters or more are
    ''' followed by just two spaces.
    ''' </summary>
    Private Sub GenNewLine(ByRef line As String, ByVal newLine As String, ByVal commt As String)
        If (newLine.Length < 30) Then
            line &= newLine.PadRight(32) & commt & vbCrLf
        Else
            line &= newLine & "  " & commt & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Checks a page-2 table against the population count, then each row: a sample size of at least
    ''' 1 in column 0 (skipped for the first Round(Sqrt(npop)) rows of a two-level hierarchy) and an
    ''' Fst between 0.00001 and 0.99999 in column 1. It stops at the first bad row, leaving the
    ''' message in ErrMsg. It raises minSmp to the largest sample size seen and adds every size to
    ''' smpSize, on top of what the caller passed in.
    ''' </summary>
    Private Sub ChkSmpSizeFst(ByVal npop As Integer, ByVal Hierarchy As Integer, _
        ByVal DGV As DataGridView, ByRef ErrMsg As String, ByRef minSmp As Integer, _
        ByRef smpSize As Integer)
        If (DGV.ColumnCount < 1) Then
            ErrMsg = "No input for the sample sizes and Fst values in page 2!"
        ElseIf DGV.RowCount <> npop Then
            ErrMsg = "The number of rows (i.e. sample sizes or Fst values) in the table of page 2 is NOT equal to the number of sampled populations!"
        Else
            Dim StartingPop As Integer = 0
            If (Hierarchy = 2) Then 'For 2-level hierarchical structure
                StartingPop = Round(Sqrt(npop))
            End If
            For ii As Integer = 0 To npop - 1
                Dim Nind As Integer
                If ii >= StartingPop Then
                    Call ValidInteger("sample size", Nind, 1, DGV.Rows(ii).Cells(0).Value, ErrMsg, 2)
                    If (ErrMsg.Length > 0) Then Exit Sub
                    If (minSmp < Nind) Then minSmp = Nind
                    smpSize += Nind
                End If
                Dim AFst As Single = 0
                Call ValidReal("parameter Fst", AFst, 0.00001, 0.99999, DGV.Rows(ii).Cells(1).Value, ErrMsg, 2)
                If (ErrMsg.Length > 0) Then Exit Sub
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clears err on entry, so each call overwrites the previous error and the caller must test err
    ''' right after it. Empty text gives a "no input" message, a failed conversion an "invalid"
    ''' message, and a value below minN a range message. There is no upper bound.
    ''' </summary>
    Public Sub ValidInteger(ByVal c As String, ByRef n As Integer, ByVal minN As Integer, ByVal MyText As String, ByRef err As String, ByVal pg As Integer)
        'c=variable name; n=the integer value of cc & min=minimum; err=error message for output, pg=page index
        err = ""
        If MyText.Length < 1 Then
            err = "No input for the " & c & " in page " & pg
        Else
            Try
                n = MyText
                If (n < minN) Then
                    err = "The " & c & " must be >= " & minN & " in page " & pg
                End If
            Catch ex As Exception
                err = "Invalid input for the " & c & " in page " & pg
            End Try
            If (err.Length = 0) Then
                ' Rejects fractional input that the conversion above rounded. For example, "3.7"
                ' sets n to 4, which can pass the minimum, but CInt gives 4 while CSng gives 3.7,
                ' so it is rejected.
                If CInt(MyText) <> CSng(MyText) Then
                    err = "The input for the " & c & " in page " & pg & " is NOT a valid integer"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like ValidInteger but with an inclusive range and no integer check. With a range of 0
    ''' to 1, "1" is accepted, "1.2" is out of range and "abc" is invalid. The err value is again
    ''' cleared on entry.
    ''' </summary>
    Public Sub ValidReal(ByVal c As String, ByRef r As Single, ByVal minR As Single, ByVal maxR As Single, _
            ByVal MyText As String, ByRef err As String, ByVal pg As Integer)
        'c=variable name; r=the real value of cc & minR & maxR=min & max real values; err=error message for output
        'pg = page index; text = text in the control
        err = ""
        If MyText.Length < 1 Then
            err = "No input for the " & c & " in page " & pg
        Else
            Try
                r = MyText
                If (r < minR) Or (r > maxR) Then
                    err = "The " & c & " is out of the range [" & minR & ", " & maxR & "] in page " & pg
                End If
            Catch ex As Exception
                err = "Invalid input for the " & c & " in page " & pg
            End Try
        End If
    End Sub

End Class
