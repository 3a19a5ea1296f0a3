Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Data.OleDb
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub GenotypeDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenotypeDataToolStripMenuItem.Click
        If CompactGtype > 2 Then
            MsgBox("Genotype data cannot be viewed.")
            Exit Sub
        End If

        Dim numLC(1) As Integer '--- number of data columns
        Dim LocusRange(1) As Integer : LocusRange(0) = 1 : LocusRange(1) = NumberLoci 'Start, end locus

        'Set a loci range: ChosenLociPerPage loci/column
        Dim ChosenLociPerPage = If(CompactGtype < 2, 99, 999)
        ' With over 100000 individuals, at most 20 loci are offered per view to keep the table
        ' small.
        If NumberIndiv > 100000 Then ChosenLociPerPage = 19
        Dim MyTitle As String, MyMsg As String
        ' The user is asked for a range only when the loci exceed one page. The end locus is
        ' capped at start + ChosenLociPerPage; for example, start 1 with 99 allows loci 1 to 100.
        If NumberLoci > ChosenLociPerPage + 1 Then
            Dim value As Object = Nothing 'for input range values
            MyTitle = "Input locus range to show genotype data"
            MyMsg = "Enter the start locus (1~" & NumberLoci.ToString & ")"
            myInputBoxInt(value, MyMsg, MyTitle, "1", 1, NumberLoci)
            If value = "" Then Exit Sub
            LocusRange(0) = value
            ' numLC(0) is used here only as the upper bound of the end locus; it is reassigned
            ' below.
            numLC(0) = Math.Min(LocusRange(0) + ChosenLociPerPage, NumberLoci)
            MyTitle = "Input locus range to show genotype data"
            MyMsg = "Enter the end locus (" & LocusRange(0).ToString & "~" & numLC(0) & ")"
            myInputBoxInt(value, MyMsg, MyTitle, numLC(0), LocusRange(0), numLC(0))
            If value = "" Then Exit Sub
            LocusRange(1) = value
        End If

        ' NumHeadFields counts the header fields between the ID and the genotypes.
        Dim NumHeadFields As Integer = PopDataExist + PopFlagExist
        If IndivLoc = True Then NumHeadFields = NumHeadFields + 2

        '--- clear common table cells and create an empty grid
        If Form3.DataGridView1.ColumnCount > 0 Then clearFormTable()
        Form3.DataGridView1.VirtualMode = True
        Form3.DataGridView1.Visible = False
        Form3.workTable = New DataTable("MyTable")

        Dim IndivRange(1) As Integer
        If CompactGtype < 2 Then
            ' One ID column, NumHeadFields header columns and two allele columns per locus. For example,
            ' PopData and PopFlag with loci 1 to 10 give 23 columns.
            numLC(1) = 1 + NumHeadFields + (LocusRange(1) - LocusRange(0) + 1) * 2
            numLC(0) = NumberIndiv
        Else
            ' In the transposed layout, individuals are columns and loci are rows.
            numLC(0) = 1 + NumHeadFields + (LocusRange(1) - LocusRange(0) + 1)
            IndivRange(0) = 1
            IndivRange(1) = NumberIndiv

            ' At most 500 individuals are offered per view. For example, start 1 allows an end of
            ' up to 500, giving 501 columns with the row head.
            If NumberIndiv > 500 Then
                Dim value As Object = Nothing 'for input range values
                MyTitle = "Input individual range to show genotype data"
                MyMsg = "Enter the start individual (1~" & NumberIndiv.ToString & ")"
                myInputBoxInt(value, MyMsg, MyTitle, "1", 1, NumberIndiv)
                If value = "" Then Exit Sub
                IndivRange(0) = value
                Dim MyStr As String = Math.Min(IndivRange(0) + 499, NumberIndiv).ToString
                MyTitle = "Input individual range To show genotype data"
                MyMsg = "Enter the end individual (" & IndivRange(0).ToString & "~" & MyStr & ")"
                myInputBoxInt(value, MyMsg, MyTitle, MyStr, IndivRange(0), MyStr)
                If value = "" Then Exit Sub
                IndivRange(1) = value
            End If
            numLC(1) = IndivRange(1) - IndivRange(0) + 2
        End If

        Dim MyCName(numLC(1) - 1), MyDType(numLC(1) - 1) As String
        Dim MyCWidth(1) As Integer '--- column width
        If CompactGtype < 2 Then
            MyCName(0) = "IndividualID"
            If PopDataExist > 0 Then MyCName(1) = "PopData"
            If PopFlagExist > 0 Then MyCName(PopDataExist + 1) = "PopFlag"
            If IndivLoc = True Then
                MyCName(PopDataExist + PopFlagExist + 1) = "IndivLoc(X)"
                MyCName(PopDataExist + PopFlagExist + 2) = "IndivLoc(Y)"
            End If

            MyCWidth(0) = 12 : MyCWidth(1) = 0
            Dim I1 As Integer = NumHeadFields
            For J2 = LocusRange(0) To LocusRange(1)
                I1 = I1 + 1 : MyCName(I1) = "L" & J2.ToString & "_A1"
                I1 = I1 + 1 : MyCName(I1) = "L" & J2.ToString & "_A2"
            Next J2
        Else
            MyCName(0) = "RowHead"
            For J2 = IndivRange(0) To IndivRange(1)
                MyCName(J2 - IndivRange(0) + 1) = "Indiv_" & J2
            Next J2
        End If

        For J9 = 0 To numLC(1) - 1
            MyDType(J9) = "String"
        Next J9

        '--- adding columns and setting column properties
        For jc = 0 To MyCName.Length - 1
            Form3.workTable.Columns.Add(MyCName(jc), System.Type.GetType("System." & MyDType(jc)))
            Form3.workTable.Columns(jc).AllowDBNull = True
        Next jc

        '--- setting the DataSource property of the DataGridView to the DataTable
        Try
            Form3.DataGridView1.DataSource = Form3.workTable
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Dim fileStrm As New FileStream(ProjectPath & "\" & ProjectDataFile, FileMode.Open, FileAccess.Read)
        Dim strmReader As New StreamReader(fileStrm)

        ' BeginLoadData suspends notifications, index upkeep and constraints until EndLoadData,
        ' which speeds up bulk loading.
        Form3.workTable.BeginLoadData() 'begin loading orders

        Dim RowValues(numLC(1) - 1) As String : Dim NumLine As Integer = 0
        Try
            Dim InLine As String '--- read data, line by line and analyze them
            While strmReader.Peek > -1
                Cursor.Current = Cursors.WaitCursor
                InLine = Trim(strmReader.ReadLine)
                If InLine.Length < 1 Then
                    Continue While 'another errTrap, at 2012-1-6
                Else
                    If CompactGtype < 2 Then
                        Do While InStr(InLine, vbTab) <> 0
                            InLine = Replace(Trim(InLine), vbTab, " ")
                        Loop
                        '-----replace the comma ,
                        Do While InStr(InLine, ",") <> 0
                            InLine = Replace(Trim(InLine), ",", " ")
                        Loop
                        ' Each Replace pass only halves a run of spaces (four spaces become two),
                        ' so the loop repeats until single spaces separate every field.
                        Do While InStr(InLine, "  ") <> 0
                            InLine = Replace(Trim(InLine), "  ", " ")
                        Loop

                        ' SPP(0..NumHeadFields) hold the separator after the ID and after each header
                        ' field. SPP has five slots because NumHeadFields is at most 4 (PopData, PopFlag,
                        ' X, Y).
                        Dim SPP(4) As Integer : SPP(0) = InLine.IndexOf(" ")
                        ' A line with no space is taken as an ID only.
                        If SPP(0) <= 0 Then SPP(0) = InLine.Length
                        RowValues(0) = InLine.Substring(0, SPP(0))
                        If RowValues(0).Length > MyCWidth(0) Then MyCWidth(0) = RowValues(0).Length
                        Dim J3 As Integer
                        For J3 = 1 To NumHeadFields
                            SPP(J3) = InLine.IndexOf(" ", SPP(J3 - 1) + 1) 'next positions
                            If SPP(J3) <= 0 Then SPP(J3) = InLine.Length
                            RowValues(J3) = InLine.Substring(SPP(J3 - 1) + 1, SPP(J3) - SPP(J3 - 1) - 1)
                            If RowValues(J3).Length > MyCWidth(1) Then MyCWidth(1) = RowValues(J3).Length
                        Next J3

                        ' These branches leave SPP(4) at the separator before the first allele,
                        ' whatever NumHeadFields is.
                        If NumHeadFields = 0 Then
                            SPP(4) = SPP(0)
                        Else
                            For J4 = NumHeadFields + 1 To 4
                                SPP(J4) = SPP(J4 - 1)
                            Next J4
                        End If
                        '--- divide loci data alleles into columns
                        Dim LL3 As Integer = (LocusRange(0) - 1) * 2 + 1
                        ' LL3 and LL4 are the first and last allele positions of the chosen loci.
                        ' For example, loci 3 to 5 give LL3 = 5 and LL4 = 10.
                        Dim LL4 As Integer = LocusRange(1) * 2
                        Dim LL1 As Integer = NumHeadFields, LL2 As Integer = 0 'loci order & allele order
                        Dim LastPos As Integer = InLine.Length - 1 'last position of the line
                        If CompactGtype = 0 Then
                            For J3 = SPP(4) + 1 To LastPos
                                If InLine.Substring(J3, 1) <> " " Then
                                    Continue For
                                Else
                                    LL2 = LL2 + 1 'new allele order
                                    If LL2 >= LL3 Then
                                        LL1 = LL1 + 1
                                        RowValues(LL1) = InLine.Substring(SPP(4) + 1, J3 - SPP(4) - 1)
                                        If LL2 = LL4 Then Exit For
                                    End If
                                    SPP(4) = J3
                                End If
                                '------
                            Next J3
                            ' The last allele of a line has no trailing space, so the loop above
                            ' cannot reach it. It is taken here when the range ends at the final
                            ' locus.
                            If LocusRange(1) = NumberLoci Then
                                RowValues(LL1 + 1) = InLine.Substring(SPP(4) + 1, LastPos - SPP(4))
                            End If
                        Else
                            ' In this format the ID line is followed by a line with one code
                            ' character per locus.
                            InLine = Trim(strmReader.ReadLine)
                            For J7 = LocusRange(0) To LocusRange(1)
                                Dim myLetter As String = InLine.Substring(J7 - 1, 1)
                                ' A code of 0, 1 or 2 maps to allele pairs 2/2, 1/2 and 1/1. Any
                                ' other character shows as missing (M/M).
                                If myLetter = "0" Then
                                    RowValues(LL1 + 1) = "2" : RowValues(LL1 + 2) = "2"
                                ElseIf myLetter = "1" Then
                                    RowValues(LL1 + 1) = "1" : RowValues(LL1 + 2) = "2"
                                ElseIf myLetter = "2" Then
                                    RowValues(LL1 + 1) = "1" : RowValues(LL1 + 2) = "1"
                                Else
                                    RowValues(LL1 + 1) = "M" : RowValues(LL1 + 2) = "M"
                                End If
                                LL1 = LL1 + 2
                            Next J7
                        End If
                    Else
                        '--- transposed data: header rows, then one row per locus
                        NumLine = NumLine + 1
                        ' Header lines come before the locus lines. With IndivLoc, NumHeadFields counts X
                        ' and Y as two fields, but they share one line, so the header spans NumHeadFields
                        ' lines instead of 1 + NumHeadFields.
                        If NumLine <= If(IndivLoc, 0, 1) + NumHeadFields Then
                            Dim MyArray() As String = InLine.Split(" "c)
                            For J5 = IndivRange(0) - 1 To IndivRange(1) - 1
                                RowValues(J5 - IndivRange(0) + 2) = MyArray(J5)
                            Next J5
                            If NumLine = 1 Then
                                RowValues(0) = "IndivID"
                            ElseIf IndivLoc AndAlso NumLine = NumHeadFields Then
                                RowValues(0) = "IndivLoc(X)"
                                For J6 = (IndivRange(0) - 1) * 2 To (IndivRange(1) - 1) * 2 Step 2
                                    RowValues(J6 \ 2 - IndivRange(0) + 2) = MyArray(J6)
                                Next J6
                                Form3.workTable.LoadDataRow(RowValues, True)
                                NumLine = NumLine + 1
                                RowValues(0) = "IndivLoc(Y)"
                                For J6 = (IndivRange(0) - 1) * 2 + 1 To (IndivRange(1) - 1) * 2 + 1 Step 2
                                    RowValues(J6 \ 2 - IndivRange(0) + 2) = MyArray(J6)
                                Next J6
                            ElseIf NumLine = 2 Then
                                RowValues(0) = "PopData"
                            ElseIf NumLine = 3 Then
                                RowValues(0) = "PopFlag"
                            End If
                        Else
                            If NumLine < 1 + NumHeadFields + LocusRange(0) Then Continue While
                            If NumLine <= 1 + NumHeadFields + LocusRange(1) Then
                                For J5 = IndivRange(0) - 1 To IndivRange(1) - 1
                                    ' Each character on a locus line is one individual's code, so
                                    ' zero-based position J5 is individual J5 + 1.
                                    RowValues(J5 - IndivRange(0) + 2) = InLine.Substring(J5, 1)
                                Next J5
                                RowValues(0) = "Locus_" & (NumLine - NumHeadFields - 1)
                            Else
                                Exit While
                            End If
                        End If
                    End If
                    Form3.workTable.LoadDataRow(RowValues, True)
                End If

            End While

            '--- adding new rows
            Form3.workTable.EndLoadData()
            strmReader.Close() : Cursor.Current = Cursors.Default : Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.Message)
            strmReader.Close()
            Form3.workTable.Clear()
            Cursor.Current = Cursors.Default
            Exit Sub
        End Try

        Cursor.Current = Cursors.WaitCursor

        '--- fine tuning
        Form3.DataGridView1.SuspendLayout()
        With Form3.DataGridView1
            '--- setting common column widths
            If CompactGtype < 2 Then
                ' Widths are about 8 pixels per character of the longest text seen.
                .Columns(0).Width = MyCWidth(0) * 8 'data column width
            Else
                .Columns(0).Width = 60
            End If

            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            For I5 = 1 To .ColumnCount - 1
                .Columns(I5).Width = 40
                .Columns(I5).SortMode = DataGridViewColumnSortMode.NotSortable
            Next I5
            If CompactGtype < 2 Then
                If MyCWidth(1) > 2 Then .Columns(1).Width = MyCWidth(1) * 8
            End If
        End With
        Form3.Text = "Genotype data"

        Form3.Show() 'show first
        Form3.Form3DataGridView1ReformCmn1()

        Form3.DataGridView1.ResumeLayout()
        Form3.DataGridView1.Visible = True
        If Form3.WindowState = FormWindowState.Minimized Then Form3.WindowState = FormWindowState.Normal
        Form3.Activate()
        Form3.Focus()
        Cursor.Current = Cursors.Default : Application.DoEvents()

    End Sub

    '............... copies a value in an input box
    'An input value is checked with the range [Lfirst, Llast]
    'This is a parallel version of Function InputBoxInt.
    Sub intValid(ByVal myValue As String, ByVal Lfirst As Integer, Llast As Integer, ByRef ErrMsg As String, ByRef value As Integer)
        If myValue Is "" Then
            ErrMsg = "No input!"
            Exit Sub
        End If

        Try 'if the text input is found to be an integer and within its range
            ' Assigning the text to an Integer converts it. Non-numeric text throws and is
            ' reported in the Catch. ErrMsg is left unchanged when the value is in range.
            value = myValue
            If value < Lfirst Or value > Llast Then
                ErrMsg = "Input out of the range [" & Lfirst & ", " & Llast & "]!"
            End If
        Catch ex As Exception ' exception --- value = "" '--- no input or not a number
            ErrMsg = "The input, '" & myValue & "', is not a positive integer!"
        End Try

    End Sub

    '- menu to read and show a file of project parameter settings
    Private Sub ProjectSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectSettingToolStripMenuItem.Click
        ViewDataInTextBox("Project Setting (Parameters)", ProjectParFile)
    End Sub

    '- menu to find and show result data in a DGV file
    Private Sub AllResultsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllResultsToolStripMenuItem.Click

        '--- name a result file
        Dim MyFileName As String = ""
        ResultFileName(MyFileName, "")

        ' An empty name means no result file was chosen.
        If MyFileName.Length < 1 Then Exit Sub
        ViewDataInTextBox("File = " & MyFileName, MyFileName)

    End Sub

    '- menu to show a result data in a table
    Private Sub TableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableToolStripMenuItem.Click
        Dim MyFileName As String = ""
        ResultFileName(MyFileName, "")
        If MyFileName.Length < 1 Then Exit Sub

        ' .......... Show contents of a selected file in the table
        If Form3.DataGridView1.ColumnCount > 0 Then clearFormTable()
        Form3.DataGridView1.VirtualMode = True
        Form3.DataGridView1.Visible = False
        Form3.DataGridView1.SuspendLayout()
        Form3.workTable = New DataTable("MyTable")

        Dim MyArray() As String
        Dim InLine As String, MyStr As String

        Dim dLine(0) As String '--- reads in data, line by line and analyze them
        Dim fileStrm As New FileStream(MyFileName, FileMode.Open, FileAccess.Read)
        Dim strmReader As New StreamReader(fileStrm)

        Form3.workTable.BeginLoadData() '--- begin loading orders
        Dim NumPops As Integer = 0
        '.... Read record to get the max length of string descriptions.
        MyStr = "IndividualID"
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim Lx As Integer = 0
            While strmReader.Peek > -1

                ' On the first pass only, NumberIndiv + 1 lines are skipped before searching for
                ' the table header.
                If Lx = 0 Then
                    Lx = 1
                    For J2 = 0 To NumberIndiv
                        strmReader.ReadLine()
                    Next J2
                End If

                '--- read data, line by line and analyze them
                InLine = strmReader.ReadLine

                If InLine.Length < 5 Then
                    Continue While
                ElseIf InLine.Contains("Index") = False Then
                    Continue While
                Else

                    Dim IQtype As Integer = 0 'index type
                    ' The header marks the value format. "(*1000)" means integers scaled by 1000,
                    ' "(*1)" means fixed-width fields, and anything else means a field width
                    ' measured from the first row.
                    If InLine.Contains("(*1000)") = True Then
                        IQtype = 2
                    ElseIf InLine.Contains("(*1)") = True Then
                        IQtype = 1
                    End If

                    Dim indexValue As Double = If(IQtype = 2, 0.001, 1) 'Q index value

                    Dim QIndex(1) As String '--- [0] = converted values
                    ' A lookup table avoids repeated scaling. For example, QIndex(250) holds 250 *
                    ' 0.001 = 0.25 as text.
                    If IQtype = 2 Then
                        ReDim QIndex(1000) 'prepare all converted data if required
                        For I2 = 0 To 1000
                            QIndex(I2) = (I2 * indexValue)
                        Next I2
                    End If

                    Dim Spos(1) As Integer
                    ' Spos(0) is the space after "Order", where the ID field starts. Spos(1) is
                    ' that field's length up to the space after "Label".
                    Spos(0) = InLine.IndexOf("Order") : Spos(0) = InLine.IndexOf(" ", Spos(0))
                    Spos(1) = InLine.IndexOf("Label") : Spos(1) = InLine.IndexOf(" ", Spos(1)) - Spos(0)

                    Dim sL(1) As Integer
                    sL(0) = InLine.IndexOf(":") + 1
                    Do Until InLine.Substring(sL(0), 1) <> " "
                        sL(0) = sL(0) + 1
                    Loop

                    ' sL(0) points at the character just before the first value after the colon,
                    ' so each fixed-width field includes its leading space.
                    sL(0) = sL(0) - 1

                    ' The population count is the number written after "~" in the header.
                    NumPops = InLine.IndexOf("~") + 1 'to locate the start position
                    NumPops = InLine.Substring(NumPops)
                    Dim MyDType(NumPops) As String, MyCName(NumPops) As String 'declare arrays
                    ReDim dLine(NumPops) 'string array for reading and Q values

                    MyDType(0) = "String" : MyCName(0) = "IndividualID"
                    For Lx = 1 To NumPops
                        MyCName(Lx) = "Pop_" & Lx.ToString
                        MyDType(Lx) = "Single"
                    Next Lx

                    '--- adding columns and setting column properties
                    For Lx = 0 To NumPops
                        Form3.workTable.Columns.Add(MyCName(Lx), System.Type.GetType("System." & MyDType(Lx)))
                        Form3.workTable.Columns(Lx).AllowDBNull = True
                    Next Lx

                    '--- setting the DataSource property of the DataGridView to the DataTable

                    Try : Form3.DataGridView1.DataSource = Form3.workTable
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        strmReader.Close()
                        Exit Sub
                    End Try

                    Dim Lrows(1) As Integer : Lrows(0) = 1 : Lrows(1) = NumberIndiv

                    '--- show a part of all if the table is large (the list of pops)
                    If NumPops > 5000 Then 'may need to adjust the limit
                        Dim Answer As Object = Nothing, MyTitle, MyMsg As String
                        MyMsg = NumberIndiv.ToString & " indivs (rows) and " & NumPops.ToString & " pops (cols)!" & vbNewLine _
                            & "The table is too big. It may fail to show!" & vbNewLine _
                            & "Continue anyway (Y/N)?" & vbNewLine _
                            & "If yes, it will continue showing data." & vbNewLine _
                            & "If no, it will show selected 100 individuals (rows)."
                        MyTitle = "Showing admixture of many individuals & populations"
                        myInputBoxYesNo(Answer, MyMsg, MyTitle, "N")
                        If Answer Is "" Then Exit Sub '--- Note that it does not compare with the input here.
                        If Answer = "N" Or Answer = "n" Then
                            MyMsg = "Enter the 1st individual between 1 and " & NumberIndiv.ToString
                            MyTitle = "Input the 1st individual to show in a table"
                            myInputBoxInt(Answer, MyMsg, MyTitle, "1", 1, NumberIndiv)
                            If Answer Is "" Then Exit Sub
                            Lrows(0) = Answer
                            Lrows(1) = Min(Lrows(0) + 99, NumberIndiv)
                        End If
                    End If
                    '----- get and skip the line(s) of previous line(s)
                    For Lx = 1 To Lrows(0) - 1
                        InLine = strmReader.ReadLine()
                    Next Lx

                    '--- get a table of rows
                    sL(1) = -999
                    Dim ValueWidth As Integer = 6 'general length of each admix data
                    For Lx = Lrows(0) To Lrows(1)

                        InLine = strmReader.ReadLine

                        If IQtype = 0 Then
                            ' The field width is measured once, on the first row read, and reused
                            ' for every row. The last column takes the rest of the line.
                            If sL(1) = -999 Then
                                sL(1) = InLine.IndexOf(" ", sL(0) + 1)
                                sL(1) = sL(1) - sL(0)
                            End If
                            dLine(0) = InLine.Substring(Spos(0), Spos(1))
                            Dim kX As Integer = sL(0)
                            '--- read Q values for each row by a constant lenggeth when available

                            For Lx1 = 1 To NumPops - 1
                                dLine(Lx1) = InLine.Substring(kX, sL(1))
                                kX = kX + sL(1)
                            Next Lx1
                            dLine(NumPops) = InLine.Substring(kX)
                            '---- get an individual row
                        ElseIf IQtype = 1 Then
                            Dim kX As Integer = InLine.IndexOf(" ")
                            dLine(0) = InLine.Substring(0, kX)
                            kX = InLine.IndexOf(":") + 1
                            '--- read Q values for each row by a constant lenggeth when available
                            For Lx1 = 0 To NumPops - 1
                                ' In the "(*1)" format, each value is exactly 6 characters wide,
                                ' starting right after the colon.
                                dLine(Lx1 + 1) = InLine.Substring(kX, ValueWidth)
                                kX = kX + ValueWidth
                            Next Lx1
                            '---- get an individual row
                        Else  '--- separated by " " such as output with *1000 (QIndex) 
                            Dim kX As Integer = InLine.IndexOf(" ")
                            dLine(0) = InLine.Substring(0, kX)
                            kX = InLine.IndexOf(":")
                            MyArray = InLine.Substring(kX + 2).Split(" ")
                            For Lx1 = 0 To NumPops - 1
                                ' Each integer is used as an index into QIndex, so it must lie
                                ' between 0 and 1000.
                                dLine(Lx1 + 1) = QIndex(MyArray(Lx1))
                            Next Lx1
                        End If
                        If MyStr.Length < dLine(0).Length Then MyStr = dLine(0)

                        Form3.workTable.LoadDataRow(dLine, True)
                    Next
                    ' Only the first "Index" table in the file is shown.
                    Exit While
                End If '//if it has a structure table;
            End While
            If NumPops < 1 Then Throw New InvalidDataException("No Index table of assignments in file " & MyFileName)
            '--- adding new rows
            Form3.workTable.EndLoadData()
            strmReader.Close() : Cursor.Current = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
            strmReader.Close()
            Cursor.Current = Cursors.Default
            Exit Sub
        End Try

        Cursor.Current = Cursors.WaitCursor

        '--- fine tuning
        With Form3.DataGridView1
            '--- setting the width of the first column(s)
            .Columns(0).Width = MyStr.Length * 8

            For I1 = 1 To .ColumnCount - 1
                .Columns(I1).Width = 40
                .Columns(I1).DefaultCellStyle.Format = "0.000"
                .Columns(I1).SortMode = DataGridViewColumnSortMode.NotSortable

            Next I1
        End With

        With Form3
            .Text = "Individual admixture (File=" & MyFileName.Substring(MyFileName.LastIndexOf("\") + 1) & ")"
        End With

        Cursor.Current = Cursors.WaitCursor
        ' With fewer than 20 populations, the grid is made visible and reformatted before and
        ' after Show. Wider tables stay hidden until after Show.
        If NumPops < 20 Then Form3.DataGridView1.Visible = True

        Form3.Show() 'show first in order to update DataGridView1 properties
        If NumPops < 20 Then Form3.Form3DataGridView1Reform()
        If Form3.DataGridView1.Visible = False Then Form3.DataGridView1.Visible = True
        Form3.Form3DataGridView1ReformCmn1()

        Form3.DataGridView1.ResumeLayout()
        If Form3.WindowState = FormWindowState.Minimized Then Form3.WindowState = FormWindowState.Normal
        Form3.Activate() : Form3.Focus()

        Cursor.Current = Cursors.Default
    End Sub

End Class
