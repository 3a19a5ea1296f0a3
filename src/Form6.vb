' Lets the user pick one colour per population, shown as a grid of square buttons whose count
' comes from NumberPops, which must be set before the form loads. Load builds the buttons, and
' clicking one opens Form5's colour dialog to recolour it. The defaults button fills distinct
' palette or random colours, and Save and Load write or read them as ARGB integers. OK copies each
' button's colour into SelectedColor as an "&H" hex string before closing, and closing disposes
' the buttons, so callers read SelectedColor, not the buttons.
Imports System.Windows.Forms.Application
Imports System.IO
Public Class Form6
    ''' <summary>
    ''' Number of colour buttons; it sizes ColorBtn and SelectedColor at load time.
    ''' </summary>
    Public NumberPops As Integer

    Dim ColorBtn() As Button
    ''' <summary>
    ''' Filled only when OK is pressed, with index i holding button i's RGB as "&amp;HRRGGBB".
    ''' </summary>
    Public SelectedColor() As String

    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form stays hidden and its action buttons stay disabled while the grid is built, so
        ' no handler can run against a partly filled ColorBtn array.
        SuspendLayout()
        Visible = False
        Cursor.Current = Cursors.WaitCursor
        DoEvents()
        Button1.Enabled = False
        Button2.Enabled = False
        LoadButton.Enabled = False
        SaveButton.Enabled = False

        Dim diamsize, perrow, nrows, startitem, enditem, lastitem As Integer

        ReDim ColorBtn(NumberPops - 1)
        ReDim SelectedColor(NumberPops - 1)

        diamsize = 40
        perrow = 20
        ' Ceiling division: 45 populations give 45 \ 20 = 2, and 2 * 20 < 45 raises it to 3 rows.
        nrows = NumberPops \ perrow
        If nrows * perrow < NumberPops Then nrows = nrows + 1

        Dim SpecialLabels(5) As String

        ' Outside hybrid mode the six slots stay Nothing, so every button falls back to a numeric
        ' label.
        If Form5.Text.Contains("hybrid") Then
            SpecialLabels = {"P", "F1", "F2", "B", "F3", "F4"}
        End If

        lastitem = -1

        For r = 1 To nrows
            Cursor.Current = Cursors.WaitCursor
            DoEvents()
            startitem = (r - 1) * perrow
            enditem = Math.Min((r * perrow), NumberPops) - 1
            For i = startitem To enditem
                lastitem = lastitem + 1
                ColorBtn(lastitem) = New Button()
                With ColorBtn(lastitem)
                    .BackColor = Color.Gray
                    ' The lastitem > 5 test short-circuits first, so SpecialLabels is only indexed
                    ' within 0 to 5.
                    If lastitem > 5 OrElse SpecialLabels(lastitem) Is Nothing Then
                        .Text = (lastitem + 1).ToString
                    Else
                        .Text = SpecialLabels(lastitem)
                    End If

                    ' Column within the row times 40 plus a 20 pixel margin; rows start at y = 40
                    ' because r begins at 1, e.g. item 23 sits at column 3 of row 2, point (140,
                    ' 80).
                    .Location = New Point(20 + (i - ((r - 1) * perrow)) * diamsize, r * diamsize)
                    .Size = New Size(diamsize, diamsize)
                    .Visible = True
                End With
                AddHandler ColorBtn(lastitem).Click, AddressOf HandleDynamicButtonClick
                Controls.Add(ColorBtn(lastitem))
                DoEvents()
            Next i
            Cursor.Current = Cursors.Default
        Next r
        Button1.Enabled = True
        Button2.Enabled = True
        LoadButton.Enabled = True
        SaveButton.Enabled = True
        ResumeLayout()
        Visible = True
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Recovers the button's array index from its caption, since the handler is shared by every
    ''' button.
    ''' </summary>
    Private Sub HandleDynamicButtonClick(sender As Object, e As EventArgs)
        Dim B = CType(sender, Button)
        Dim result As DialogResult
        result = Form5.ColorDialog1.ShowDialog


        Dim SpecialLabels(5) As String
        SpecialLabels = {"P", "F1", "F2", "B", "F3", "F4"}

        If result = Windows.Forms.DialogResult.OK Then
            Dim mycolor As Color
            mycolor = Form5.ColorDialog1.Color
            Dim special_label As Integer = -1

            For n = 0 To 5
                If B.Text = SpecialLabels(n) Then
                    special_label = n
                    Exit For
                End If
            Next n
            ' A special caption maps to its position, e.g. "F2" gives 2, and any other caption is
            ' read as a 1-based number, so "7" gives index 6.
            special_label = If(special_label > -1, special_label, CInt(B.Text) - 1)

            ColorBtn(special_label).BackColor = mycolor
            Dim rgb(2) As Integer
            rgb(0) = mycolor.R
            rgb(1) = mycolor.G
            rgb(2) = mycolor.B
            ToolTip1.SetToolTip(ColorBtn(special_label), "RGB(" + rgb(0).ToString + "," + rgb(1).ToString + "," + rgb(2).ToString + ")")
        End If
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DialogResult = DialogResult.OK
        Dim i As Integer

        For i = 0 To NumberPops - 1
            ' For an opaque colour ToArgb gives eight hex digits "FFRRGGBB", and Substring(2)
            ' drops the alpha pair, e.g. pure red becomes "&HFF0000".
            SelectedColor(i) = "&H" + ColorBtn(i).BackColor.ToArgb.ToString("X6").Substring(2)
        Next i
        Me.Close()

    End Sub

    ''' <summary>
    ''' Only recolours the buttons; SelectedColor changes only when OK is pressed.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        'default colors
        Cursor.Current = Cursors.WaitCursor
        SuspendLayout()
        Dim Palette(11, 2) As Byte
        Palette(0, 0) = 255 : Palette(0, 1) = 0 : Palette(0, 2) = 0
        Palette(1, 0) = 0 : Palette(1, 1) = 255 : Palette(1, 2) = 0
        Palette(2, 0) = 0 : Palette(2, 1) = 0 : Palette(2, 2) = 255
        Palette(3, 0) = 0 : Palette(3, 1) = 255 : Palette(3, 2) = 255
        Palette(4, 0) = 255 : Palette(4, 1) = 0 : Palette(4, 2) = 255
        Palette(5, 0) = 255 : Palette(5, 1) = 255 : Palette(5, 2) = 0
        Palette(6, 0) = 255 : Palette(6, 1) = 165 : Palette(6, 2) = 0
        Palette(7, 0) = 128 : Palette(7, 1) = 0 : Palette(7, 2) = 255
        Palette(8, 0) = 0 : Palette(8, 1) = 255 : Palette(8, 2) = 127
        Palette(9, 0) = 0 : Palette(9, 1) = 127 : Palette(9, 2) = 255
        Palette(10, 0) = 176 : Palette(10, 1) = 157 : Palette(10, 2) = 185
        Palette(11, 0) = 255 : Palette(11, 1) = 0 : Palette(11, 2) = 127
        Dim rgb(2) As Byte


        Dim rnd As New Random
        Dim Picked(11) As Integer
        Picked(0) = -1 : Picked(1) = -1 : Picked(2) = -1 : Picked(3) = -1 : Picked(4) = -1 : Picked(5) = -1 : Picked(6) = -1 : Picked(7) = -1 : Picked(8) = -1 : Picked(9) = -1 : Picked(10) = -1 : Picked(11) = -1

        For i = 0 To NumberPops - 1
            If i < 12 Then
                Do Until Picked(i) > -1
                    ' Draws a palette row from 0 to min(NumberPops, 12) - 1, e.g. 0 to 4 for five
                    ' populations, so the first buttons get a random ordering of the leading
                    ' palette rows.
                    Dim pick As Integer = rnd.Next(1, Math.Min(NumberPops + 1, 13)) - 1
                    Dim foundmatch = False
                    ' Rejects a row already used by an earlier button; there are as many rows in
                    ' range as buttons below 12, so a free one always remains.
                    For k = 0 To i - 1
                        If pick = Picked(k) Then
                            foundmatch = True
                            Exit For
                        End If

                    Next k
                    If Not foundmatch Then Picked(i) = pick
                Loop
                rgb(2) = Palette(Picked(i), 2)
                rgb(1) = Palette(Picked(i), 1)
                rgb(0) = Palette(Picked(i), 0)
            Else
                Dim TriesAfterRandom = 0

                ' From the thirteenth button on, random RGB values are drawn until none of the
                ' earlier buttons has the same colour.
                Do
                    rgb(0) = CByte(rnd.Next(0, 256))
                    rgb(1) = CByte(rnd.Next(0, 256))
                    rgb(2) = CByte(rnd.Next(0, 256))

                    Dim foundmatch = 0
                    For k = 0 To i - 1
                        Dim Z = ColorBtn(k).BackColor
                        If Z.R = rgb(0) And Z.G = rgb(1) And Z.B = rgb(2) Then
                            foundmatch = 1
                            Exit For
                        End If
                    Next

                    If Not foundmatch = 1 Then Exit Do
                    TriesAfterRandom = TriesAfterRandom + 1
                Loop Until TriesAfterRandom > 99999
            End If

            ColorBtn(i).BackColor = Color.FromArgb(rgb(0), rgb(1), rgb(2))
            ToolTip1.SetToolTip(ColorBtn(i), "RGB(" + rgb(0).ToString + "," + rgb(1).ToString + "," + rgb(2).ToString + ")")
        Next i
        ResumeLayout()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Removes and disposes every dynamic button, so SelectedColor is the only result that outlives
    ''' the form.
    ''' </summary>
    Private Sub Form6_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Cursor.Current = Cursors.WaitCursor
        SuspendLayout()
        For i = 0 To NumberPops - 1
            Controls.Remove(ColorBtn(i))
            ColorBtn(i).Dispose()
        Next
        ResumeLayout()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        Dim result As DialogResult
        Dim ColorValues As String = ""
        SaveFileDialog1.Title = "Save the selected colors to a file"
        result = SaveFileDialog1.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            For j = 0 To NumberPops - 1
                ' Writes all colours on one line as signed ARGB integers, each followed by a
                ' space.
                ColorValues = ColorValues & ColorBtn(j).BackColor.ToArgb() & " "
            Next
            ' ".color" is added to a chosen name that lacks it, and an existing file is replaced.
            Dim ColorFile As String = SaveFileDialog1.FileName
            If Not ColorFile.EndsWith(".color") Then ColorFile += ".color"
            Try
                My.Computer.FileSystem.WriteAllText(ColorFile, ColorValues, False)
            Catch ex As Exception
                MsgBox("Error saving colors to file " + ColorFile + vbCrLf + "The file is in use & cannot be changed.")

            End Try
        End If
    End Sub


    Private Sub LoadButton_Click(sender As Object, e As EventArgs) Handles LoadButton.Click
        'fetches colors from the file and sets the buttons to them
        Dim OpenFileDialog1 As New OpenFileDialog()
        Dim ImportingFile As StreamReader
        OpenFileDialog1.Title = "Open File Dialog"
        OpenFileDialog1.InitialDirectory = ProjectPath + "\"
        OpenFileDialog1.Filter = "All files|*.color"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Fname As String = OpenFileDialog1.FileName
            ' Every line is applied from button 0, so a later line overwrites colours set by an
            ' earlier one.
            ImportingFile = New StreamReader(Fname)
            Dim linecount As Integer = 0
            Do While (ImportingFile.Peek() > -1)
                Dim colorline As String
                Try
                    ' Trim strips the trailing space Save writes, so Split yields no empty item
                    ' that CInt would reject.
                    colorline = Trim(ImportingFile.ReadLine)
                    Dim C() As String = colorline.Split(" "c)
                    ' Fewer values than buttons leave the remaining buttons unchanged; extra
                    ' values are ignored.
                    For i = 0 To Math.Min(NumberPops, C.Length) - 1
                        ColorBtn(i).BackColor = Color.FromArgb(CInt(C(i)))
                        Dim rgb(2) As Integer
                        rgb(0) = ColorBtn(i).BackColor.R
                        rgb(1) = ColorBtn(i).BackColor.G
                        rgb(2) = ColorBtn(i).BackColor.B
                        ToolTip1.SetToolTip(ColorBtn(i), "RGB(" + rgb(0).ToString + "," + rgb(1).ToString + "," + rgb(2).ToString + ")")
                        DoEvents()
                    Next

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            Loop
            ImportingFile.Close()

        End If
    End Sub

End Class
