'Small projects made by hand for the tests, in the project and genotype data layouts
Public Module Fixture
    ''' <summary>
    ''' Indexed by genotype format: format 0 holds ID, PopData and two alleles for each of the 3
    ''' loci on one line; format 1 puts ID and PopData on one line and a digit per locus on the
    ''' next; format 2 lists all IDs, then all PopData, then one line per locus with a digit per
    ''' individual.
    ''' </summary>
    Public ReadOnly GenotypeData()() As String = {
        New String() {"ind1 1 1 2 2 2 1 3", "ind2 1 1 1 2 1 3 3", "ind3 2 2 2 1 1 1 1", "ind4 2 1 2 2 2 3 3"},
        New String() {"ind1 1", "210", "ind2 1", "1x0", "ind3 2", "022", "ind4 2", "1 0"},
        New String() {"ind1 ind2 ind3 ind4", "1 1 2 2", "2012", "1x01", "0220"}}

    'A project of 4 individuals (PopData 1 1 2 2) and 3 loci in the given genotype format; returns its .par
    Public Function MakeProject(ByVal format As Integer, Optional ByVal name As String = "proj") As String
        ' The .par names the data file without a folder, so the data file is written beside the
        ' .par in the project folder.
        MakeFile(name & "\" & name & ".dat", GenotypeData(format))
        Return MakeFile(name & "\" & name & ".par",
            """" & name & ".dat""                      !String, Genotype data file",
            "4                               !Integer, Number of individuals",
            "3                               !Integer, Number of loci",
            format & "                               !Integer, Genotype format 0/1/2",
            "1                               !Boolean, 0/1= PopData available =No/Yes",
            "0                               !Boolean, 0/1= PopFlag available =No/Yes",
            "0                               !Boolean, 0/1= Individual location available =No/Yes",
            """" & Root & "\" & name & "\" & name & """  !String, Output file path & name",
            "1                               !Integer, number of replicate runs",
            "1                               !Integer, Minimum K value",
            "2                               !Integer, Maximum K value")
    End Function

    'The main report of replicate 1 with K = 2
    Public Function MakeReport(Optional ByVal withIndex As Boolean = True) As String
        Dim Lines As New List(Of String) From {"Individual PopData Missing", "ind1 1 0", "ind2 1 0", "ind3 2 0", "ind4 2 0",
            "Number of assumed populations = 2", "Cluster #Members Fst Fis Fit", "1 2 0.1000 0.0500 0.1450", "2 2 0.2000 -0.0500 0.1600", ""}
        If withIndex Then
            Lines.Add("Index Order      Label :  Inferred clusters 1~2")
            Dim Q() As String = {"0.900 0.100", "0.800 0.200", "0.300 0.700", "0.000 1.000"}
            For i = 1 To 4
                ' Right-aligned widths 5, 5 and 10 give index, order and label before the colon,
                ' for example 1, 1 and ind1 followed by 0.900 0.100.
                Lines.Add(String.Format("{0,5} {1,5} {2,10} :  {3}", i, i, "ind" & i, Q(i - 1)))
            Next
        End If
        ' The report goes into proj, so it pairs with a project made by MakeProject under its
        ' default name.
        Return MakeFile("proj\proj_R1.txt", Lines.ToArray)
    End Function

    'Opens the project through Project > Open project...
    Public Sub OpenThroughMenu(ByVal main As PopCluster.Form1, ByVal parFile As String)
        ' The answer is set up before the click, so the chooser that the menu opens already has
        ' its reply waiting when it appears.
        Answer(Pick(parFile))
        main.OpenProjectToolStripMenuItem.PerformClick()
    End Sub
End Module
