Imports System.IO

'Shared project state and the helpers that the forms call
Module Module1
    ''' <summary>
    ''' Other code builds file paths as ProjectPath &amp; "\" &amp; name, as createScatterChart does
    ''' for the .K file, so a trailing backslash here would double it.
    ''' </summary>
    Public ProjectPath As String = "" 'project folder, no trailing \
    Public ProjectName As String = ""
    Public ProjectParFile As String = "" 'full path of the .par
    Public ProjectDataFile As String = "" 'genotype data file name inside ProjectPath
    Public CurrentDir As String = Directory.GetCurrentDirectory()
    ''' <summary>
    ''' FindNPopNind reads NumberIndiv as the least number of rows that a Q-like file must hold.
    ''' </summary>
    Public NumberIndiv, NumberLoci, CompactGtype, PopDataExist, PopFlagExist As Integer
    Public IndivLoc As Boolean

    'Asks until the text is an integer in [first, last]; value = "" when cancelled or left empty
    Public Sub myInputBoxInt(ByRef value As Object, ByVal msg As String, ByVal title As String, ByVal defaultValue As String, ByVal first As Integer, ByVal last As Integer)
        ' The loop asks again until the text is accepted or left empty. InputBox also returns ""
        ' on Cancel, so the caller cannot tell a cancel from an empty answer.
        Do
            Dim MyText As String = InputBox(msg, title, defaultValue)
            If MyText = "" Then value = "" : Exit Sub
            Dim ErrMsg As String = "", n As Integer
            ' An empty ErrMsg from Form1.intValid counts as acceptance. The parsed n is not used,
            ' so value receives the typed text and not a number.
            Form1.intValid(MyText, first, last, ErrMsg, n)
            If ErrMsg = "" Then value = MyText : Exit Sub
            MsgBox(ErrMsg, MsgBoxStyle.Exclamation, title)
            ' The rejected text comes back as the next default, so the user can edit it instead of
            ' retyping it.
            defaultValue = MyText
        Loop
    End Sub

    'Asks until the text is Y/y/N/n; value = "" when cancelled
    Public Sub myInputBoxYesNo(ByRef value As Object, ByVal msg As String, ByVal title As String, ByVal defaultValue As String)
        Do
            Dim MyText As String = Trim(InputBox(msg, title, defaultValue))
            If MyText = "" Then value = "" : Exit Sub
            ' The length check is needed because Contains also matches substrings such as "Yy" or
            ' "nN". Only a single letter is accepted.
            If "YyNn".Contains(MyText) AndAlso MyText.Length = 1 Then value = MyText : Exit Sub
            MsgBox("Please answer Y or N!", MsgBoxStyle.Exclamation, title)
        Loop
    End Sub

    ''' <summary>
    ''' Unbinds Form3's grid before clearing its columns, then empties the old workTable in place.
    ''' showTable calls this only when the grid already has columns.
    ''' </summary>
    Public Sub clearFormTable()
        Form3.DataGridView1.DataSource = Nothing
        Form3.DataGridView1.Columns.Clear()
        If Form3.workTable IsNot Nothing Then
            Form3.workTable.Clear()
            Form3.workTable.Columns.Clear()
        End If
    End Sub

    Public Sub ViewDataInTextBox(ByVal title As String, ByVal fileName As String)
        If Not File.Exists(fileName) Then
            MsgBox("File " & fileName & " does not exist!", MsgBoxStyle.Exclamation, title)
            Exit Sub
        End If
        Form4.Text = title
        ' First turning every CRLF into LF and then every LF into CRLF gives Windows line ends to
        ' both Unix and Windows text. A single LF-to-CRLF pass would turn an existing CRLF into CR
        ' CR LF.
        Form4.TextBox1.Text = File.ReadAllText(fileName).Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
        ' Puts the caret at the start with nothing selected.
        Form4.TextBox1.Select(0, 0)
        Form4.Show()
        Form4.Activate()
    End Sub

    'Lets the user pick a file of the project; name = "" when cancelled
    Public Sub ResultFileName(ByRef name As String, ByVal ext As String)
        Using dlg As New OpenFileDialog()
            dlg.InitialDirectory = ProjectPath
            ' With ext ".K" the filter reads "*.K|*.K", so the description and the pattern are the
            ' same text. An empty ext lists all files.
            dlg.Filter = If(ext = "", "All files|*.*", "*" & ext & "|*" & ext)
            name = If(dlg.ShowDialog() = DialogResult.OK, dlg.FileName, "")
        End Using
    End Sub

    Public Sub QFileName(ByRef name As String, ByVal ext As String)
        ResultFileName(name, ext)
    End Sub

    'Columns (npop) and rows (nind) of a Q-like file; nind = 0 with a message when malformed
    Public Sub FindNPopNind(ByVal ext As String, ByVal fileName As String, ByRef npop As Integer, ByRef nind As Integer)
        ' Both outputs start at zero, so every failing path below leaves nind = 0 to signal
        ' failure.
        npop = 0 : nind = 0
        Dim Lines() As String = File.ReadAllLines(fileName)
        Dim ErrMsg As String = ""
        ' For "_f" reports, the lines before the "Label" line are scanned, and Val reads the
        ' number that leads a "populations assumed" line. For example, "  3 populations assumed"
        ' gives 3, while a line that starts with words gives 0.
        If ext.Contains("_f") Then
            Dim L As Integer = 0
            While L < Lines.Length AndAlso Not Lines(L).Contains("Label")
                If Lines(L).Contains("populations assumed") Then npop = Val(Lines(L))
                L += 1
            End While
            ' The scan starts after the Label line. If no Label line exists, L already equals
            ' Lines.Length and no row is counted.
            For L = L + 1 To Lines.Length - 1
                If Trim(Lines(L)).Length < 1 Then Exit For
                Dim p As Integer = Lines(L).IndexOf(":")
                ' Each population takes six characters after the colon. With npop = 3 and the
                ' colon at index 20, a row needs at least 20 + 2 + 18 = 40 characters.
                If p < 0 OrElse Lines(L).Length < p + 2 + 6 * npop Then ErrMsg = "Row " & nind + 1 & " is short!" : Exit For
                nind += 1
            Next
        Else
            ' The first non-blank line fixes npop. Later rows may be longer, but a shorter row
            ' stops reading with an error.
            For Each aLine In Lines
                Dim b() As String = aLine.Split({" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
                If b.Length < 1 Then Continue For
                If npop = 0 Then npop = b.Length
                If b.Length < npop Then ErrMsg = "Row " & nind + 1 & " is short!" : Exit For
                nind += 1
            Next
        End If
        ' More rows than NumberIndiv are accepted, but fewer rows are an error.
        If ErrMsg = "" AndAlso (npop < 1 OrElse nind < NumberIndiv) Then ErrMsg = "It holds " & nind & " individuals and " & npop & " populations, the project has " & NumberIndiv & " individuals."
        If ErrMsg <> "" Then
            MsgBox("File " & fileName & " cannot be read:" & vbCrLf & ErrMsg, MsgBoxStyle.Exclamation)
            nind = 0
        End If
    End Sub

    'Picks a main report and reads its number of assumed populations
    Public Sub FileNameNumPop(ByRef name As String, ByRef npop As Integer)
        npop = 0
        ResultFileName(name, "")
        If name.Length < 1 Then Exit Sub
        For Each aLine In File.ReadLines(name)
            ' Val reads the text after the first "=". If the line has no "=", IndexOf gives -1 and
            ' the whole line goes to Val.
            If aLine.Contains("assumed populations") Then npop = Val(aLine.Substring(aLine.IndexOf("=") + 1)) : Exit Sub
        Next
        MsgBox("No number of assumed populations in file " & name, MsgBoxStyle.Exclamation)
    End Sub

    'Shows a whitespace table (first line = column names, first column = row label) in Form3
    Public Sub showTable(ByVal fileName As String, ByVal what As String, ByVal title As String)
        If Form3.DataGridView1.ColumnCount > 0 Then clearFormTable()
        Form3.workTable = New DataTable("MyTable")
        Try
            Dim Lines() As String = File.ReadAllLines(fileName)
            Dim Sep() As Char = {" "c, vbTab, ","c}
            ' An empty file makes Lines(0) throw, and the Catch below reports it as a read error.
            Dim Names As New List(Of String)(Lines(0).Split(Sep, StringSplitOptions.RemoveEmptyEntries))
            'a matrix header names only the value columns
            If Lines.Length > 1 AndAlso Lines(1).Split(Sep, StringSplitOptions.RemoveEmptyEntries).Length = Names.Count + 1 Then Names.Insert(0, "Row")
            For Each cName In Names
                Form3.workTable.Columns.Add(cName, GetType(String))
            Next
            For L = 1 To Lines.Length - 1
                Dim b() As String = Lines(L).Split(Sep, StringSplitOptions.RemoveEmptyEntries)
                If b.Length < 1 Then Continue For
                ' Blank lines are skipped. A row of the wrong width aborts the load before the
                ' grid is bound, so nothing is shown.
                If b.Length <> Form3.workTable.Columns.Count Then Throw New Exception("Line " & L + 1 & " has " & b.Length & " values, the header " & Form3.workTable.Columns.Count & ".")
                Form3.workTable.Rows.Add(b)
            Next
        Catch ex As Exception
            MsgBox("Error reading the " & what & " in file " & fileName & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        Form3.DataGridView1.DataSource = Form3.workTable
        ' Only the part after the last backslash of the file name goes into the window title.
        Form3.Text = title & " (File=" & fileName.Substring(fileName.LastIndexOf("\") + 1) & ")"
        Form3.Show()
        Form3.Form3DataGridView1Reform()
        Form3.Form3DataGridView1ReformCmn1()
        If Form3.WindowState = FormWindowState.Minimized Then Form3.WindowState = FormWindowState.Normal
        Form3.Activate()
    End Sub
End Module
