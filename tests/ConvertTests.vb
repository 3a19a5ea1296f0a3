'Project > Convert to Dat: VCF and PED files become genotype data files
Imports PopCluster

Public Class ConvertTests
    <Fact>
    Public Sub VcfBecomesFormat1()
        Run(Sub(Main)
                ' The three samples cover phased and unphased calls, a missing call, a
                ' multi-allelic site, a site whose FORMAT puts DP before GT, and a sample with no
                ' GT value.
                Dim Vcf = MakeFile("proj\proj.vcf", "##fileformat=VCFv4.2", "#CHROM POS ID REF ALT QUAL FILTER INFO FORMAT s1 s2 s3",
                                   "1 10 . A G . . . GT 0/0 0|1 1/1", "1 20 . C T . . . GT:DP ./.:3 1/0:5 0/0:2",
                                   "1 30 . G A,C . . . GT 1/2 0/0 x/0", "2 5 . T C . . . DP:GT 4:0/0 4:1/1 4")
                ' The lines are written with spaces so they read easily, then turned into the
                ' tab-separated layout that VCF requires.
                File.WriteAllText(Vcf, File.ReadAllText(Vcf).Replace(" ", vbTab))
                Answer(Pick(Vcf), Ok())
                Main.ConvertToolStripMenuItem.PerformClick()
                ' Format 1 writes one digit per locus, the count of reference alleles: s1 gives
                ' 0/0 to 2, ./. to 9, 1/2 to 0 and 0/0 to 2, so 2902; s3's x/0 and its bare 4 both
                ' become 9.
                Assert.Equal({"s1", "2902", "s2", "1120", "s3", "0299"}, File.ReadAllLines(Path.Combine(Root, "proj\proj.dat")))
                Assert.Contains("3 individuals, 4 loci, genotype format 1", Messages(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub PedBecomesFormat0()
        Run(Sub(Main)
                ' A, C, G and t become 1, 2, 3 and 4, 0 stays missing and a numeric allele is
                ' kept, so i2 gives 0 0 4 2; the tab separator and the trailing empty line still
                ' leave 2 individuals.
                Dim Ped = MakeFile("p.ped", "f1 i1 0 0 1 -9 A A C G", "f1" & vbTab & "i2 0 0 2 -9 0 0 t 2", "")
                Answer(Pick(Ped), Ok())
                Main.Ped2DatToolStripMenuItem.PerformClick()
                Assert.Equal({"i1 1 1 2 3", "i2 0 0 4 2"}, File.ReadAllLines(Path.Combine(Root, "p.dat")))
                Assert.Contains("2 individuals, 2 loci, genotype format 0", Messages(0))
            End Sub)
    End Sub

    <Theory>
    <InlineData("v.vcf", "##fileformat=VCFv4.2|1 10 . A G . . . GT 0/0", "no sample header")>
    <InlineData("p.ped", "f1 i1 0 0 1 -9 A A C G|f1 i2 0 0 2 -9 A A C", "Line 2 of file")>
    Public Sub BadFileGivesMessageAndNoDat(ByVal name As String, ByVal lines As String, ByVal msg As String)
        Run(Sub(Main)
                Answer(Pick(MakeFile(name, lines.Split("|"c))), Ok())
                If name.EndsWith("vcf") Then Main.ConvertToolStripMenuItem.PerformClick() Else Main.Ped2DatToolStripMenuItem.PerformClick()
                Assert.Contains(msg, Messages(0))
                ' The VCF lacks its #CHROM sample header and the second PED line holds only three
                ' allele columns; either failure must leave no .dat behind.
                Assert.False(File.Exists(Path.Combine(Root, Path.ChangeExtension(name, ".dat"))))
            End Sub)
    End Sub
End Class
