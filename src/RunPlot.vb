Imports System.IO
Imports System.Drawing.Drawing2D

'XY charts: LogL against K, and run-time values against the iteration
Public Class RunPlot
    Inherits System.Windows.Forms.Form

    Public title As String = ""
    ''' <summary>
    ''' Zoom keeps the drawing's aspect ratio when the window is resized.
    ''' </summary>
    Friend PictureBox1 As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}

    Public Sub New()
        ClientSize = New Size(820, 620)
        Controls.Add(PictureBox1)
    End Sub

    'Draws each series of (x, y) points with axes; lines when joined, else dots
    Public Sub DrawXY(ByVal xName As String, ByVal x()() As Double, ByVal y()() As Double, ByVal names() As String, ByVal joined As Boolean)
        ' The plot box is 560 by 480 at (80, 40). That leaves a left margin for the Y labels and a
        ' 160-pixel right margin for the legend.
        Dim bmp As New Bitmap(800, 600), g = Graphics.FromImage(bmp)
        g.Clear(Color.White) : g.SmoothingMode = SmoothingMode.AntiAlias
        ' All series share one range. Min and Max throw on an empty sequence, so callers must pass
        ' at least one point.
        Dim X0 = x.SelectMany(Function(a) a).Min, X1 = x.SelectMany(Function(a) a).Max
        Dim Y0 = y.SelectMany(Function(a) a).Min, Y1 = y.SelectMany(Function(a) a).Max
        ' Widening an empty range by 1 avoids a division by zero. A single point at x = 3 gives an
        ' axis from 3 to 4.
        If X1 = X0 Then X1 = X0 + 1
        If Y1 = Y0 Then Y1 = Y0 + 1
        Dim L = 80, T = 40, W = 560, H = 480
        ' Px maps X0 to 80 and X1 to 640. Py is flipped so that Y0 lands on the bottom edge at 520
        ' and Y1 on the top edge at 40.
        Dim Px = Function(v As Double) CSng(L + (v - X0) / (X1 - X0) * W)
        Dim Py = Function(v As Double) CSng(T + H - (v - Y0) / (Y1 - Y0) * H)
        g.DrawRectangle(Pens.Black, L, T, W, H)
        g.DrawString(title, Font, Brushes.Black, L, 10)
        g.DrawString(xName, Font, Brushes.Black, L + W \ 2, T + H + 22)
        ' Five labels sit at the quarters of each axis. Integer division places them, for example
        ' W * 1 \ 4 = 140 pixels from the left.
        For i = 0 To 4
            g.DrawString((X0 + (X1 - X0) * i / 4).ToString("G5"), Font, Brushes.Black, L + W * i \ 4 - 10, T + H + 4)
            g.DrawString((Y0 + (Y1 - Y0) * i / 4).ToString("G5"), Font, Brushes.Black, 2, T + H - H * i \ 4 - 6)
        Next
        ' The eight colours repeat, so a ninth series is red again.
        Dim Colors() As Color = {Color.Red, Color.Blue, Color.Green, Color.Orange, Color.Purple, Color.Brown, Color.Teal, Color.Black}
        For s = 0 To y.Length - 1
            Using p As New Pen(Colors(s Mod Colors.Length), 2), b As New SolidBrush(Colors(s Mod Colors.Length))
                For i = 0 To y(s).Length - 1
                    ' Lines join points in array order, not sorted by x. A one-point series draws
                    ' nothing when joined.
                    If joined AndAlso i > 0 Then g.DrawLine(p, Px(x(s)(i - 1)), Py(y(s)(i - 1)), Px(x(s)(i)), Py(y(s)(i)))
                    If Not joined Then g.FillEllipse(b, Px(x(s)(i)) - 4, Py(y(s)(i)) - 4, 8, 8)
                Next
                ' Legend entries stack 16 pixels apart, so names needs at least as many entries as
                ' y has series.
                g.DrawString(names(s), Font, b, L + W + 10, T + s * 16)
            End Using
        Next
        PictureBox1.Image = bmp
    End Sub

    'Lines of the named columns of a table file (a header line of names) against its first column; err = message, "" when drawn
    Public Sub LineChart(ByVal fileName As String, ByVal columns() As String, ByRef err As String)
        If Not File.Exists(fileName) Then err = "File " & fileName & " does not exist!" : Exit Sub
        ' Blank lines are dropped first, so Lines(0) is the first non-blank line, the header.
        Dim Lines() As String = File.ReadAllLines(fileName).Where(Function(l) l.Trim.Length > 0).ToArray()
        Dim Sep() As Char = {" "c, vbTab}
        Dim Names() As String = If(Lines.Length > 0, Lines(0).Split(Sep, StringSplitOptions.RemoveEmptyEntries), {})
        ' A column name missing from the header gives -1, which the next check rejects.
        Dim Cols() As Integer = columns.Select(Function(c) Array.IndexOf(Names, c)).ToArray()
        If Lines.Length < 2 OrElse Cols.Contains(-1) Then err = "No rows of " & String.Join(", ", columns) & " in file " & fileName : Exit Sub
        Dim x(Lines.Length - 2) As Double, y(columns.Length - 1)() As Double
        For s = 0 To columns.Length - 1 : ReDim y(s)(Lines.Length - 2) : Next
        Try
            For i = 1 To Lines.Length - 1
                Dim b() As String = Lines(i).Split(Sep, StringSplitOptions.RemoveEmptyEntries)
                ' InvariantCulture reads "1.5" the same way in every locale. A row too short for a
                ' wanted column throws here and is reported as malformed.
                x(i - 1) = Double.Parse(b(0), Globalization.CultureInfo.InvariantCulture)
                For s = 0 To columns.Length - 1
                    y(s)(i - 1) = Double.Parse(b(Cols(s)), Globalization.CultureInfo.InvariantCulture)
                Next
            Next
        Catch ex As Exception
            err = "File " & fileName & " has a malformed row: " & ex.Message : Exit Sub
        End Try
        ' Every series shares the same x array, and the first header name labels the X axis.
        DrawXY(Names(0), Enumerable.Repeat(x, columns.Length).ToArray, y, columns, True)
        err = ""
    End Sub

    'LogL against K of all replicates from <ProjectName>.K; err = message, "" when drawn
    Public Sub createScatterChart(ByRef err As String)
        Dim FileName As String = ProjectPath & "\" & ProjectName & ".K"
        If Not File.Exists(FileName) Then err = "File " & FileName & " does not exist!" : Exit Sub
        Dim Ks As New List(Of Double), LogLs As New List(Of Double)
        For Each aLine In File.ReadLines(FileName)
            Dim b() As String = aLine.Split({" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
            Dim K, LogL As Double
            ' Lines whose first or third field does not parse, such as the header "K Replicate
            ' LogL", are skipped.
            If b.Length >= 3 AndAlso Double.TryParse(b(0), K) AndAlso Double.TryParse(b(2), LogL) Then Ks.Add(K) : LogLs.Add(LogL)
        Next
        If Ks.Count < 1 Then err = "No K and LogL values in file " & FileName : Exit Sub
        ' This draws one series of dots, so replicates at the same K stack vertically.
        DrawXY("K", {Ks.ToArray}, {LogLs.ToArray}, {"LogL"}, False)
        err = ""
    End Sub
End Class
