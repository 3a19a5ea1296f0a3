'STAND-IN for the clustering engine. The real engine is another program and is not rebuilt here.
'Run > Start running launches this with the project's .par path. It writes every result file that the
'front end reads, in its layouts, with values taken plainly from
'the data: clusters are PopData groups (else individual order) modulo K, frequencies are allele
'counts, every F value is the share of homozygous genotypes concerned. It estimates nothing.
Module Engine
    Dim Dir, P As String, NLoci As Integer
    Dim Ids As New List(Of String), Pops As New List(Of String) 'Pops(i) = "" without PopData
    Dim Geno As New List(Of String()) 'two alleles per locus, "" = missing

    Sub Main(ByVal args() As String)
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        Dir = Path.GetDirectoryName(Path.GetFullPath(args(0))) : P = Path.GetFileNameWithoutExtension(args(0))
        Dim Values As New Dictionary(Of String, String)
        For Each aLine In File.ReadAllLines(args(0))
            Dim k As Integer = aLine.IndexOf("!")
            If k > 0 Then Values(aLine.Substring(k)) = aLine.Substring(0, k).Trim.Trim(""""c)
        Next
        Dim Find = Function(key As String) Values.FirstOrDefault(Function(kv) kv.Key.Contains(key)).Value
        NLoci = CInt(Find("Number of loci"))
        Dim DataFile As String = Find("Genotype data file"), PopData As Integer = Val(Find("PopData available"))
        Dim Format, PopFlag, Loc As Integer
        If DataFile Is Nothing Then 'a simulation .par of Form7: the data come first
            DataFile = P & ".dat"
            PopFlag = If(Val(Find("PopFlag=1 probability")) > 0, 1, 0)
            Simulate(New Random(CInt(Find("Random number seed"))), CInt(Find("alleles per locus")), Val(Find("PopFlag=1 probability")), PopData, PopFlag,
                     Find("sample size").Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) CInt(Val(s))).ToArray)
        Else
            Format = CInt(Find("Genotype format")) : PopFlag = Val(Find("PopFlag available"))
            Loc = Val(Find("Individual location available"))
        End If
        ReadData(Path.Combine(Dir, Path.GetFileName(DataFile.Replace("\", "/"))), Format, PopData, PopFlag, Loc)
        Dim Kmin As Integer = CInt(Find("Minimum K")), Kmax As Integer = CInt(Find("Maximum K")), Nrep As Integer = CInt(Find("replicate runs"))

        'run-time rows over about three seconds, so that a run can be watched and stopped
        Dim Cl() As Integer = Clusters(Kmax), All = Enumerable.Range(0, Ids.Count), Loci = Enumerable.Range(0, NLoci)
        Dim H As Double = Homo(All, Loci), LogL As Double = LogLikelihood(Kmax)
        Save(".RunTime", {"Iteration MoveRate CrrtLogL BestLogL Fst Fis Fit Clusters"})
        Save(".RunTimeAdmix", {"Iteration Tolerance IndivAdmixMean Fst PopQ IndivAdmixSD"})
        For it = 1 To 10
            File.AppendAllLines(Path.Combine(Dir, P & ".RunTime"), {Row(it, 1 / it, LogL * (1 + 1 / it), LogL * (1 + 1 / it), H, H, H, Kmax)})
            File.AppendAllLines(Path.Combine(Dir, P & ".RunTimeAdmix"), {Row(it, 1 / it, 1 / Kmax, H, 1 / Kmax, 1 / (it * Kmax))})
            Threading.Thread.Sleep(300)
        Next

        Dim KRows As New List(Of String) From {"K Replicate LogL"}
        For K = Kmin To Kmax
            For r = 1 To Nrep : KRows.Add(Row(K, r, LogLikelihood(K))) : Next
        Next
        Save(".K", KRows)
        Dim Pk As String = String.Join(" ", Enumerable.Range(1, Kmax).Select(Function(c) "Pop_" & c))
        Dim Members = Function(c As Integer) All.Where(Function(i) Cl(i) = c)
        Dim Counts = AlleleCounts(Cl)
        Dim Count = Function(key As String) If(Counts.ContainsKey(key), Counts(key), 0)
        Dim Ks = Enumerable.Range(0, Kmax)
        Dim HomoOf = Function(i As Integer) Homo({i}, Loci)
        Dim First() As String = Loci.Select(Function(l) Alleles(l).FirstOrDefault).ToArray
        'per individual: shares of loci with 0, 1 or 2 copies of the locus's first allele
        Dim Copies = Function(i As Integer) Enumerable.Range(0, 3).Select(Function(n) Loci.Where(Function(l) Geno(i)(2 * l) <> "" AndAlso
            {Geno(i)(2 * l), Geno(i)(2 * l + 1)}.Where(Function(a) a = First(l)).Count = n).Count / NLoci).ToArray

        For r = 1 To Nrep
            Dim Rn As String = "_R" & r
            Dim Report As New List(Of String) From {"Individual PopData Missing"}
            For Each i In All
                Report.Add(Row(Ids(i), If(Pops(i) = "", "0", Pops(i)), Loci.Where(Function(l) Geno(i)(2 * l) = "").Count))
            Next
            Report.Add("Number of assumed populations = " & Kmax)
            Report.Add("Cluster #Members Fst Fis Fit")
            For Each c In Ks
                Dim F As Double = Homo(Members(c), Loci)
                Report.Add(Row(c + 1, Members(c).Count, F, F, F))
            Next
            Report.Add("")
            Report.Add("Index Order      Label :  Inferred clusters 1~" & Kmax)
            For Each i In All
                Report.Add(String.Format("{0,5} {1,5} {2,10} :  ", i + 1, i + 1, Ids(i)) & String.Join(" ", Ks.Select(Function(c) If(Cl(i) = c, "1.000", "0.000"))))
            Next
            Save(Rn & ".txt", Report)
            Save(Rn & ".LocusFst", PerLocus("Locus Fst", Function(l) {Homo(All, {l})}))
            Save(Rn & ".LocusFis", PerLocus("Locus Fis", Function(l) {Homo(All, {l})}))
            Save(Rn & ".Indivffst", All.Select(Function(i) Fs({HomoOf(i), HomoOf(i)})))
            Save(Rn & ".PopFst", Matrix(Kmax, "Pop_", Function(c, d) If(c = d, 0, Homo(Members(c).Concat(Members(d)), Loci))))
            Save(Rn & ".Migration", Matrix(Kmax, "Pop_", Function(c, d) Members(d).Count / Ids.Count))
            Save(Rn & ".Ne", {"Pop Ne"}.Concat(Ks.Select(Function(c) Row("Pop_" & (c + 1), Members(c).Count))))
            Dim Freq As New List(Of String) From {"Locus Allele " & Pk}
            For Each l In Loci
                For Each a In Alleles(l)
                    Freq.Add(Row("Locus_" & (l + 1), a, Fs(Ks.Select(Function(c) Count(c & " " & l & " " & a) / Math.Max(1, Count(c & " " & l))))))
                Next
            Next
            Save(Rn & ".Freq", Freq)
            Save(Rn & ".Hybrid", PerIndiv("Indiv P F1 F2 B F3 F4", Function(i) {HomoOf(i), 1 - HomoOf(i), 0, 0, 0, 0}))
            Save(Rn & ".Generation", PerIndiv("Indiv G0 G1 G2 G3", Function(i) {HomoOf(i), 1 - HomoOf(i), 0, 0}))
            Save(Rn & ".Mean012", PerIndiv("Indiv 0 1 2", Copies))
            Save(Rn & ".Mean12", PerIndiv("Indiv P1 P2", Function(i) {Copies(i)(2) + Copies(i)(1) / 2, Copies(i)(0) + Copies(i)(1) / 2}))
            Save(Rn & ".LocusAdmix", PerLocus("Locus " & Pk, Function(l) Ks.Select(Function(c) Count(c & " " & l) / Math.Max(1, Ks.Sum(Function(d) Count(d & " " & l))))))
            Save(Rn & ".Kinship", Matrix(Ids.Count, "Indiv_", AddressOf Alike))
        Next
        Save(".CoAssign", Matrix(Ids.Count, "Indiv_", Function(i, j) If(Cl(i) = Cl(j), 1, 0)))
        Save(".Relatedness", Matrix(Ids.Count, "Indiv_", AddressOf Alike))
    End Sub

    'Form7's simulated data: random alleles from the .par's seed, and the individuals' true origins
    Sub Simulate(ByVal rnd As Random, ByVal nAllele As Integer, ByVal flagProb As Double, ByVal popData As Integer, ByVal popFlag As Integer, ByVal sizes() As Integer)
        Dim Dat, Admix As New List(Of String), Ped As New List(Of String) From {"Indiv Father Mother Pop"}
        Dim n As Integer = 0
        For s = 1 To sizes.Length
            For j = 1 To sizes(s - 1)
                n += 1
                Dim aLine As String = "Ind" & n & If(popData = 1, " " & s, "") & If(popFlag = 1, " " & If(rnd.NextDouble < flagProb, 1, 0), "")
                For a = 1 To 2 * NLoci : aLine &= " " & rnd.Next(1, nAllele + 1) : Next
                Dat.Add(aLine)
                Admix.Add(String.Join(" ", Enumerable.Range(1, sizes.Length).Select(Function(k) If(k = s, "1.000", "0.000"))))
                Ped.Add(Row("Ind" & n, 0, 0, s))
            Next
        Next
        Save(".dat", Dat) : Save(".TrueAdmix", Admix) : Save(".TruePedigree", Ped)
    End Sub

    'The individuals of a genotype data file of format 0, 1 or 2; codes 2/1/0 = 1/1, 1/2, 2/2
    Sub ReadData(ByVal fileName As String, ByVal format As Integer, ByVal popData As Integer, ByVal popFlag As Integer, ByVal loc As Integer)
        Dim Lines() As String = File.ReadAllLines(fileName).Where(Function(x) x.Trim.Length > 0).ToArray
        Dim Fields = Function(L As Integer) Lines(L).Split({" "c, vbTab, ","c}, StringSplitOptions.RemoveEmptyEntries)
        Dim Pair = Function(s As String, k As Integer) As String()
                       Dim n As Integer = If(k < s.Length, "012".IndexOf(s(k)), -1)
                       Return If(n < 0, {"", ""}, {If(n = 0, "2", "1"), If(n = 2, "1", "2")})
                   End Function
        If format = 2 Then
            Ids.AddRange(Fields(0))
            Dim Head As Integer = 1 + popData + popFlag + loc 'X Y pairs share one line
            For i = 0 To Ids.Count - 1
                Pops.Add(If(popData = 1, Fields(1)(i), ""))
                Dim ii As Integer = i
                Geno.Add(Enumerable.Range(0, NLoci).SelectMany(Function(l) Pair(Lines(Head + l), ii)).ToArray)
            Next
        Else
            For L = 0 To Lines.Length - 1 Step If(format = 0, 1, 2)
                Dim b() As String = Fields(L), Codes As String = If(format = 0, "", Lines(L + 1))
                Ids.Add(b(0)) : Pops.Add(If(popData = 1, b(1), ""))
                Geno.Add(If(format = 0, b.Skip(1 + popData + popFlag + 2 * loc).ToArray, Enumerable.Range(0, NLoci).SelectMany(Function(x) Pair(Codes, x)).ToArray))
            Next
        End If
    End Sub

    'Cluster of each individual for K: its PopData group, else its order, modulo K
    Function Clusters(ByVal K As Integer) As Integer()
        Dim Groups = Pops.Distinct.ToList
        Return Enumerable.Range(0, Ids.Count).Select(Function(i) If(Pops(i) = "", i, Groups.IndexOf(Pops(i))) Mod K).ToArray
    End Function

    'Allele counts by cluster, locus and allele ("c l a"), and typed alleles by cluster and locus ("c l")
    Function AlleleCounts(ByVal cl() As Integer) As Dictionary(Of String, Integer)
        Dim N As New Dictionary(Of String, Integer)
        For i = 0 To Ids.Count - 1
            For a = 0 To 2 * NLoci - 1
                If Geno(i)(a) = "" Then Continue For
                For Each key In {cl(i) & " " & a \ 2 & " " & Geno(i)(a), cl(i) & " " & a \ 2}
                    N(key) = If(N.ContainsKey(key), N(key), 0) + 1
                Next
            Next
        Next
        Return N
    End Function

    'Log-likelihood of the data with the allele frequencies counted in the clusters of K
    Function LogLikelihood(ByVal K As Integer) As Double
        Dim cl() As Integer = Clusters(K), N = AlleleCounts(cl), Sum As Double = 0
        For i = 0 To Ids.Count - 1
            For a = 0 To 2 * NLoci - 1
                If Geno(i)(a) <> "" Then Sum += Math.Log(N(cl(i) & " " & a \ 2 & " " & Geno(i)(a)) / N(cl(i) & " " & a \ 2))
            Next
        Next
        Return Sum
    End Function

    'Share of homozygous genotypes among the typed ones of the individuals at the loci
    Function Homo(ByVal inds As IEnumerable(Of Integer), ByVal loci As IEnumerable(Of Integer)) As Double
        Dim Typed = inds.SelectMany(Function(i) loci.Where(Function(l) Geno(i)(2 * l) <> "").Select(Function(l) Geno(i)(2 * l) = Geno(i)(2 * l + 1))).ToList
        Return If(Typed.Count = 0, 0, Typed.Where(Function(x) x).Count / Typed.Count)
    End Function

    'Share of the loci typed in both individuals where their genotypes are alike (kinship, relatedness)
    Function Alike(ByVal i As Integer, ByVal j As Integer) As Double
        Dim G = Function(x As Integer, l As Integer) String.Join("/", {Geno(x)(2 * l), Geno(x)(2 * l + 1)}.OrderBy(Function(a) a))
        Dim Both = Enumerable.Range(0, NLoci).Where(Function(l) Geno(i)(2 * l) <> "" AndAlso Geno(j)(2 * l) <> "").ToList
        Return If(Both.Count = 0, 0, Both.Where(Function(l) G(i, l) = G(j, l)).Count / Both.Count)
    End Function

    Function Alleles(ByVal l As Integer) As IEnumerable(Of String)
        Return Geno.SelectMany(Function(g) {g(2 * l), g(2 * l + 1)}).Where(Function(a) a <> "").Distinct
    End Function

    'An n x n matrix: a header of column names, then rows label_i v1 .. vn
    Function Matrix(ByVal n As Integer, ByVal label As String, ByVal v As Func(Of Integer, Integer, Double)) As IEnumerable(Of String)
        Dim Ns = Enumerable.Range(0, n)
        Return {String.Join(" ", Ns.Select(Function(i) label & (i + 1)))}.Concat(Ns.Select(Function(i) label & (i + 1) & " " & Fs(Ns.Select(Function(j) v(i, j)))))
    End Function

    Function PerIndiv(ByVal head As String, ByVal v As Func(Of Integer, IEnumerable(Of Double))) As IEnumerable(Of String)
        Return {head}.Concat(Enumerable.Range(0, Ids.Count).Select(Function(i) Ids(i) & " " & Fs(v(i))))
    End Function

    Function PerLocus(ByVal head As String, ByVal v As Func(Of Integer, IEnumerable(Of Double))) As IEnumerable(Of String)
        Return {head}.Concat(Enumerable.Range(0, NLoci).Select(Function(l) "Locus_" & (l + 1) & " " & Fs(v(l))))
    End Function

    Function Fs(ByVal v As IEnumerable(Of Double)) As String
        Return String.Join(" ", v.Select(Function(x) x.ToString("0.0000")))
    End Function

    'Values joined by spaces, fractions with four decimals
    Function Row(ByVal ParamArray v() As Object) As String
        Return String.Join(" ", v.Select(Function(x) If(TypeOf x Is Double, CDbl(x).ToString("0.0000"), CStr(x))))
    End Function

    Sub Save(ByVal ext As String, ByVal lines As IEnumerable(Of String))
        File.WriteAllLines(Path.Combine(Dir, P & ext), lines)
    End Sub
End Module
