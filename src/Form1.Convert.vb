'Project > Convert to Dat: a VCF or PED file becomes a genotype data file <name>.dat beside it
Partial Public Class Form1
    'VCF: each sample an individual, each variant line a locus, written in genotype format 1
    Private Sub ConvertToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConvertToolStripMenuItem.Click
        Dim InFile As String = "" : ResultFileName(InFile, ".vcf")
        If InFile = "" Then Exit Sub
        Dim Samples() As String = {}, Loci As New List(Of Char())
        For Each aLine In IO.File.ReadLines(InFile)
            If aLine.StartsWith("##") OrElse aLine.Trim = "" Then Continue For
            Dim b() As String = aLine.Split(vbTab)
            If aLine.StartsWith("#CHROM") Then Samples = b.Skip(9).ToArray : Continue For
            If Samples.Length = 0 Then Exit For 'a variant before the sample header
            ' The code of a sample is the number of REF alleles (0) in its GT field; 9 = missing.
            Dim GT As Integer = If(b.Length > 9, Array.IndexOf(b(8).Split(":"c), "GT"), -1)
            Dim Codes(Samples.Length - 1) As Char
            For i = 0 To Samples.Length - 1
                Codes(i) = "9"c
                If GT < 0 OrElse 9 + i >= b.Length Then Continue For
                Dim f() As String = b(9 + i).Split(":"c)
                If GT >= f.Length Then Continue For
                Dim a() As String = f(GT).Split("/"c, "|"c)
                If a.Length = 2 AndAlso a.All(Function(x) x <> "" AndAlso x.All(AddressOf Char.IsDigit)) Then Codes(i) = ChrW(48 + a.Count(Function(x) x = "0"))
            Next
            Loci.Add(Codes)
        Next
        If Samples.Length = 0 Then
            MsgBox("File " & InFile & " has no sample header line (#CHROM ... FORMAT and the sample names)!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim Lines As New List(Of String)
        For i = 0 To Samples.Length - 1
            Lines.Add(Samples(i))
            Lines.Add(New String(Loci.Select(Function(c) c(i)).ToArray))
        Next
        WriteDat(InFile, Lines, Samples.Length, Loci.Count, 1)
    End Sub

    'PED: family, individual, father, mother, sex, phenotype, two alleles per locus; written in genotype format 0
    Private Sub Ped2DatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Ped2DatToolStripMenuItem.Click
        Dim InFile As String = "" : ResultFileName(InFile, ".ped")
        If InFile = "" Then Exit Sub
        Dim Lines As New List(Of String), NumLoci As Integer = 0
        Dim Code = Function(a As String) If(a.Length = 1 AndAlso "ACGT".Contains(a.ToUpper), CStr("ACGT".IndexOf(a.ToUpper) + 1), a)
        For Each aLine In IO.File.ReadLines(InFile)
            Dim b() As String = aLine.Split({" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
            If b.Length = 0 Then Continue For
            If b.Length Mod 2 = 1 Then
                MsgBox("Line " & Lines.Count + 1 & " of file " & InFile & " has an odd number of alleles!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            NumLoci = (b.Length - 6) \ 2
            Lines.Add(b(1) & " " & String.Join(" ", b.Skip(6).Select(Code)))
        Next
        WriteDat(InFile, Lines, Lines.Count, NumLoci, 0)
    End Sub

    'Writes <name>.dat beside the input file and tells what New project needs to know of it
    Private Sub WriteDat(ByVal inFile As String, ByVal lines As List(Of String), ByVal nind As Integer, ByVal nloci As Integer, ByVal format As Integer)
        Dim DatFile As String = IO.Path.ChangeExtension(inFile, ".dat")
        IO.File.WriteAllLines(DatFile, lines)
        MsgBox("File " & DatFile & " is written: " & nind & " individuals, " & nloci & " loci, genotype format " & format & ".", MsgBoxStyle.Information, "Convert to Dat")
    End Sub
End Class
