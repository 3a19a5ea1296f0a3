'Project > New project: checks the entries, makes the project folder with its data file and .par, and opens it
Imports System.IO

Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are filled in New by the Add helper, which returns Control, so each assignment narrows
    ''' back to the TextBox or CheckBox that was passed in.
    ''' </summary>
    Friend PrjTextBox, DataTextBox, NIndTextBox, NLociTextBox, MinKTextBox, MaxKTextBox, RepTextBox As TextBox
    ''' <summary>
    ''' DropDownList allows only the three listed values, and the chosen Text is written into the
    ''' .par file unchanged.
    ''' </summary>
    Friend FormatComboBox As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend PopDataCheckBox, PopFlagCheckBox, LocCheckBox As CheckBox
    ''' <summary>
    ''' The fixed location puts the button beside the data-file box, which Add places on row 1 at y
    ''' = 10 + 32 = 42.
    ''' </summary>
    Friend WithEvents BrowseButton As New Button With {.Text = "Browse...", .Location = New Point(520, 39)}
    ''' <summary>
    ''' A doubled ampersand shows a single "&amp;" instead of marking a mnemonic key.
    ''' </summary>
    Friend WithEvents SaveButton As New Button With {.Text = "Check && save", .Width = 120}

    Public Sub New()
        Text = "New project"
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(610, 390)
        FormatComboBox.Items.AddRange({"0", "1", "2"})
        FormatComboBox.SelectedIndex = 0
        Dim Row As Integer = 0
        ' Add puts the caption at x = 10 and the control at x = 250 on the current row, then
        ' advances Row, so call order gives screen order. The third call (Row = 2) puts the label
        ' at y = 77 and the control at y = 74.
        Dim Add = Function(caption As String, c As Control) As Control
                      Controls.Add(New Label With {.Text = caption, .Location = New Point(10, 13 + 32 * Row), .AutoSize = True})
                      c.Location = New Point(250, 10 + 32 * Row)
                      c.Width = 260
                      Controls.Add(c)
                      Row += 1
                      Return c
                  End Function
        PrjTextBox = Add("Project path\name", New TextBox)
        DataTextBox = Add("Genotype data file", New TextBox)
        NIndTextBox = Add("Number of individuals", New TextBox)
        NLociTextBox = Add("Number of loci", New TextBox)
        ' The returned control is discarded because the combo box is already a field.
        Add("Genotype format 0/1/2", FormatComboBox)
        PopDataCheckBox = Add("PopData available", New CheckBox)
        PopFlagCheckBox = Add("PopFlag available", New CheckBox)
        LocCheckBox = Add("Individual location available", New CheckBox)
        MinKTextBox = Add("Minimum K", New TextBox)
        MaxKTextBox = Add("Maximum K", New TextBox)
        RepTextBox = Add("Number of replicate runs", New TextBox)
        ' After eleven Add calls Row is 11, so the button sits at y = 362, inside the 390-pixel
        ' client height.
        SaveButton.Location = New Point(250, 10 + 32 * Row)
        Controls.AddRange({BrowseButton, SaveButton})
    End Sub

    Private Sub BrowseButton_Click(sender As Object, e As EventArgs) Handles BrowseButton.Click
        Using dlg As New OpenFileDialog With {.Title = "Genotype data file", .InitialDirectory = CurrentDir}
            If dlg.ShowDialog() = DialogResult.OK Then DataTextBox.Text = dlg.FileName
        End Using
    End Sub

    'Shows the first error and stays open; otherwise writes the project and opens it
    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        ' N receives the five parsed values in the same order as Names and Boxes, so N(2) and N(3)
        ' are the K limits and N(4) is the replicate count.
        Dim N(4) As Integer, ErrMsg As String = ""
        Dim Names() As String = {"number of individuals", "number of loci", "minimum K value", "maximum K value", "number of replicate runs"}
        Dim Boxes() As TextBox = {NIndTextBox, NLociTextBox, MinKTextBox, MaxKTextBox, RepTextBox}
        Dim PathName As String = PrjTextBox.Text.Trim, DataFile As String = DataTextBox.Text.Trim
        ' The text splits at its last slash or backslash, so "C:\work\run1" gives PrjPath
        ' "C:\work" and PrjName "run1". With no separator p is -1, so the whole text becomes the
        ' name inside CurrentDir.
        Dim p As Integer = PathName.LastIndexOfAny({"\"c, "/"c})
        Dim PrjPath As String = If(p < 0, CurrentDir, PathName.Substring(0, p)), PrjName As String = PathName.Substring(p + 1)
        Dim Folder As String = PrjPath & "\" & PrjName
        ' The ElseIf chain keeps only the first failing check, and a message set here also stops
        ' the integer checks below.
        If Not IsValidFileName(PathName) OrElse PrjName = "" Then
            ErrMsg = "Invalid project path and name!"
        ElseIf Not Directory.Exists(PrjPath) Then
            ErrMsg = "The path, " & PrjPath & ", does not exist!"
        ElseIf Not File.Exists(DataFile) Then
            ErrMsg = "The genotype data file, " & DataFile & ", does not exist!"
        ElseIf Path.GetFullPath(DataFile.Replace("\", "/")).StartsWith(Path.GetFullPath(Folder.Replace("\", "/")) & Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase) Then
            ErrMsg = "The genotype data file lies inside the project folder, which would be replaced!"
        End If
        For i = 0 To 4
            ' The ErrMsg guard means only the first invalid box is reported.
            If ErrMsg = "" Then Form7.ValidInteger(Names(i), N(i), 1, Boxes(i).Text, ErrMsg, 1)
        Next
        ' Equal limits pass, so a single K value is allowed.
        If ErrMsg = "" AndAlso N(3) < N(2) Then ErrMsg = "Upper limit < lower limit for K!"
        If ErrMsg <> "" Then
            MsgBox(ErrMsg, MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If

        ' An existing folder is replaced only on a Yes reply. Any other answer leaves the disk
        ' untouched and the dialog open.
        If Directory.Exists(Folder) AndAlso MsgBox("Project with name '" & Folder & "' already exists. Replace it and all files in it?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, Text) <> MsgBoxResult.Yes Then Exit Sub
        Dim DataName As String = DataFile.Substring(DataFile.LastIndexOfAny({"\"c, "/"c}) + 1)
        Dim ParFile As String = Folder & "\" & PrjName & ".par"
        'a line as Form7's GenNewLine writes it
        Dim ParLine = Function(value As String, comment As String) If(value.Length < 30, value.PadRight(32), value & "  ") & comment
        Dim Flag = Function(c As CheckBox) If(c.Checked, "1", "0")
        Try
            ' A failure at any step of this block shows the message and keeps the dialog open.
            If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
            Directory.CreateDirectory(Folder)
            File.Copy(DataFile, Folder & "\" & DataName)
            ' The lines follow this fixed order, which differs from the form's: the replicate
            ' count comes before the K limits. String values are written in double quotes.
            File.WriteAllLines(ParFile, {ParLine("""" & DataName & """", "!String, Genotype data file"),
                ParLine(N(0), "!Integer, Number of individuals"),
                ParLine(N(1), "!Integer, Number of loci"),
                ParLine(FormatComboBox.Text, "!Integer, Genotype format 0/1/2"),
                ParLine(Flag(PopDataCheckBox), "!Boolean, 0/1= PopData available =No/Yes"),
                ParLine(Flag(PopFlagCheckBox), "!Boolean, 0/1= PopFlag available =No/Yes"),
                ParLine(Flag(LocCheckBox), "!Boolean, 0/1= Individual location available =No/Yes"),
                ParLine("""" & Folder & "\" & PrjName & """", "!String, Output file path & name"),
                ParLine(N(4), "!Integer, number of replicate runs"),
                ParLine(N(2), "!Integer, Minimum K value"),
                ParLine(N(3), "!Integer, Maximum K value")})
        Catch ex As Exception
            MsgBox("Fail to create the project in " & Folder & "!" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End Try
        ' The dialog closes only when OpenProject reports success.
        If Form1.OpenProject(ParFile) Then Close()
    End Sub

    'True when the path-and-name can be a folder on this system
    Public Function IsValidFileName(ByVal PathName As String) As Boolean
        ' Empty or blank input, or any invalid path character, is rejected at once.
        If PathName.Trim.Length < 1 OrElse PathName.IndexOfAny(Path.GetInvalidPathChars()) >= 0 Then Return False
        Dim Name As String = PathName.Substring(PathName.LastIndexOfAny({"\"c, "/"c}) + 1)
        ' Only the last segment is checked against file-name characters and the extra list. A
        ' drive colon in the path is therefore allowed, but "C:\data\run:1" fails.
        Return Name.IndexOfAny(Path.GetInvalidFileNameChars()) < 0 AndAlso Name.IndexOfAny(":*?""<>|".ToCharArray) < 0
    End Function
End Class
