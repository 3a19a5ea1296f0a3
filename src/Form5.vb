Imports System.IO
Imports System.Drawing.Drawing2D

'Charts of results, drawn with System.Drawing into PictureBox1
Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each row is one pie or bar and each column one population. Callers size and fill it before
    ''' calling a chart method, and the subsample pie uses a single row.
    ''' </summary>
    Public data(,) As Double
    ''' <summary>
    ''' Every chart method except BarChart refills this from Form6 through TakeColors, which
    ''' replaces any values a caller set.
    ''' </summary>
    Public BarColor() As Integer 'RGB of each population, from Form6.SelectedColor
    Friend ColorDialog1 As New ColorDialog()
    Friend PictureBox1 As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}

    Public Sub New()
        ClientSize = New Size(820, 620)
        Controls.Add(PictureBox1)
    End Sub

    ''' <summary>
    ''' Every chart draws on an 800 x 600 white bitmap, and the Zoom picture box scales it to the
    ''' window. The Graphics object is handed back through g.
    ''' </summary>
    Private Function NewCanvas(ByRef g As Graphics) As Bitmap
        Dim bmp As New Bitmap(800, 600)
        g = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        g.SmoothingMode = SmoothingMode.AntiAlias
        Return bmp
    End Function

    Private Sub TakeColors(ByVal npop As Integer)
        ' Form6.SelectedColor must hold at least npop entries.
        ReDim BarColor(npop - 1)
        For k = 0 To npop - 1
            BarColor(k) = CInt(Form6.SelectedColor(k))
        Next
    End Sub

    Private Function PopBrush(ByVal k As Integer) As Brush
        ' The outer FromArgb forces alpha to 255, so a stored RGB integer with a zero alpha byte
        ' still paints opaque.
        Return New SolidBrush(Color.FromArgb(255, Color.FromArgb(BarColor(k))))
    End Function

    'Colour boxes with the population names (or the given names) at the right edge
    Private Sub DrawLegend(ByVal g As Graphics, ByVal npop As Integer, Optional ByVal names() As String = Nothing)
        ' The legend holds at most 40 entries, 14 pixels apart, so the last box is at y = 566,
        ' inside the 600-pixel canvas. Names, when given, need that many entries.
        For k = 0 To Math.Min(npop, 40) - 1
            g.FillRectangle(PopBrush(k), 700, 20 + k * 14, 12, 12)
            g.DrawString(If(names Is Nothing, "Pop_" & (k + 1), names(k)), Font, Brushes.Black, 716, 18 + k * 14)
        Next
    End Sub

    'The pie of row r of data, a slice per population, in the square of side diam at (x, y)
    Private Sub DrawPie(ByVal g As Graphics, ByVal r As Integer, ByVal npop As Integer, ByVal x As Single, ByVal y As Single, ByVal diam As Single)
        ' Slices are shares of the row total, starting at 12 o'clock (-90 degrees) and sweeping
        ' clockwise. For values 0.25 and 0.75 the sweeps are 90 and 270. A row whose total is zero
        ' or less draws nothing.
        Dim Total As Double = 0
        For k = 0 To npop - 1 : Total += data(r, k) : Next
        Dim Start As Single = -90
        For k = 0 To npop - 1
            If Total <= 0 Then Exit For
            Dim Sweep = CSng(360 * data(r, k) / Total)
            g.FillPie(PopBrush(k), x, y, diam, diam, Start, Sweep)
            Start += Sweep
        Next
    End Sub

    'One pie per row of data, a slice per population, with the row's label at its top left when labels are given
    Public Sub SubSamplePieChart(ByVal npop As Integer, Optional ByVal labels() As String = Nothing)
        TakeColors(npop)
        Dim g As Graphics = Nothing, bmp = NewCanvas(g)
        Dim nrow As Integer = data.GetLength(0)
        ' Pies fill a near-square grid. Ten rows give 4 per line, Diam = 580 \ 4 - 10 = 135, and a
        ' step of 145 pixels.
        Dim PerLine As Integer = CInt(Math.Ceiling(Math.Sqrt(nrow)))
        Dim Diam As Integer = 580 \ PerLine - 10
        For r = 0 To nrow - 1
            Dim X = 10 + (r Mod PerLine) * (Diam + 10), Y = 10 + (r \ PerLine) * (Diam + 10)
            DrawPie(g, r, npop, X, Y, Diam)
            ' When labels are given they need one entry per row.
            If labels IsNot Nothing Then g.DrawString(labels(r), Font, Brushes.Black, X, Y)
        Next
        DrawLegend(g, npop)
        PictureBox1.Image = bmp
    End Sub

    'One pie per row of data centred at its (x, y), the ranges of x and y scaled to the plot
    Public Sub XYPieChart(ByVal x() As Double, ByVal y() As Double, ByVal npop As Integer)
        TakeColors(npop)
        Dim g As Graphics = Nothing, bmp = NewCanvas(g)
        ' Each upper bound is at least the lower bound plus 1e-6, so equal coordinates do not
        ' divide by zero. x maps to 60..660 and y to 540..40, with larger y drawn higher.
        Dim X0 = x.Min, X1 = Math.Max(x.Max, X0 + 0.000001), Y0 = y.Min, Y1 = Math.Max(y.Max, Y0 + 0.000001)
        ' The diameter shrinks with the row count within 10..60 pixels: 25 rows give 60 and 100
        ' rows give 30.
        Dim Diam = CSng(Math.Max(10, Math.Min(60, 300 / Math.Sqrt(data.GetLength(0)))))
        For r = 0 To data.GetLength(0) - 1
            DrawPie(g, r, npop, CSng(60 + (x(r) - X0) / (X1 - X0) * 600) - Diam / 2, CSng(540 - (y(r) - Y0) / (Y1 - Y0) * 500) - Diam / 2, Diam)
        Next
        g.DrawString("X " & X0.ToString("G5") & " ~ " & X1.ToString("G5") & ",  Y " & Y0.ToString("G5") & " ~ " & Y1.ToString("G5"), Font, Brushes.Black, 40, 575)
        DrawLegend(g, npop)
        PictureBox1.Image = bmp
    End Sub

    'One bar per row of data (labels below), a segment per column in the colours chosen in Form6; names = the columns' legend
    Public Sub StackedBarChart(ByVal labels() As String, ByVal npop As Integer, Optional ByVal names() As String = Nothing)
        TakeColors(npop)
        Dim g As Graphics = Nothing, bmp = NewCanvas(g)
        ' Each bar gets 620 / nrow pixels of width. Segments stack upward from y = 520 in
        ' proportion to the row total, so 0.2 and 0.8 give 100 and 400 pixels.
        Dim nrow As Integer = data.GetLength(0), Wide As Single = 620.0F / nrow, H As Single = 500
        For r = 0 To nrow - 1
            Dim Total As Double = 0
            For k = 0 To npop - 1 : Total += data(r, k) : Next
            Dim Y As Single = 20 + H
            For k = 0 To npop - 1
                If Total <= 0 Then Exit For
                Dim Part = CSng(H * data(r, k) / Total)
                g.FillRectangle(PopBrush(k), 60 + r * Wide, Y - Part, Wide, Part)
                Y -= Part
            Next
            ' Labels are drawn only with 40 or fewer bars.
            If nrow <= 40 Then g.DrawString(labels(r), Font, Brushes.Black, 60 + r * Wide, 24 + H)
        Next
        g.DrawRectangle(Pens.Black, 60, 20, 620, H)
        DrawLegend(g, npop, names)
        PictureBox1.Image = bmp
    End Sub

    'One bar per value, from zero, with the values' range on the left
    Public Sub BarChart(ByVal labels() As String, ByVal values() As Double)
        Dim g As Graphics = Nothing, bmp = NewCanvas(g)
        ' The range always includes zero so bars start from a baseline. All-zero values give Hi =
        ' 1.
        Dim Lo As Double = Math.Min(0, values.Min), Hi As Double = Math.Max(0, values.Max)
        If Hi = Lo Then Hi = Lo + 1
        Dim Wide As Single = 680.0F / values.Length, H As Single = 500
        ' Py maps Lo to y = 520 and Hi to y = 20. With Lo = -1 and Hi = 3, Py(0) = 395.
        Dim Py = Function(v As Double) CSng(20 + H - (v - Lo) / (Hi - Lo) * H)
        For i = 0 To values.Length - 1
            Dim Y0 = Py(0), Y1 = Py(values(i))
            ' Each bar takes 80% of its slot, centred, and spans from the zero line to the value,
            ' so negative values hang below it.
            g.FillRectangle(Brushes.SteelBlue, 90 + i * Wide + Wide * 0.1F, Math.Min(Y0, Y1), Wide * 0.8F, Math.Abs(Y1 - Y0))
            If values.Length <= 40 Then g.DrawString(labels(i), Font, Brushes.Black, 90 + i * Wide, 24 + H)
        Next
        g.DrawRectangle(Pens.Black, 90, 20, 680, H)
        g.DrawString(Hi.ToString("G5"), Font, Brushes.Black, 2, 14)
        g.DrawString(Lo.ToString("G5"), Font, Brushes.Black, 2, 14 + H)
        PictureBox1.Image = bmp
    End Sub

    'Heat map of an n x n matrix file (a header line, then rows: label v1 .. vn); err = True on failure
    Public Sub createMigrateChart(ByVal fileName As String, ByVal n As Integer, ByVal kind As String, ByRef err As Boolean)
        ' err stays True on every early exit and is cleared only after the image is set.
        err = True
        Dim M(n - 1, n - 1) As Double, Labels(n - 1) As String
        Try
            ' Blank lines are dropped, and the first remaining line is the header, so exactly n +
            ' 1 lines must remain.
            Dim Rows = File.ReadAllLines(fileName).Where(Function(x) x.Trim.Length > 0).ToArray()
            If Rows.Length - 1 <> n Then Throw New Exception(Rows.Length - 1 & " rows instead of " & n & ".")
            For i = 0 To n - 1
                ' Fields may be separated by spaces, tabs or commas. The invariant culture reads
                ' "." as the decimal point whatever the system locale.
                Dim b() As String = Rows(i + 1).Split({" "c, vbTab, ","c}, StringSplitOptions.RemoveEmptyEntries)
                If b.Length <> n + 1 Then Throw New Exception("Row " & i + 1 & " has " & b.Length - 1 & " values instead of " & n & ".")
                Labels(i) = b(0)
                For j = 0 To n - 1 : M(i, j) = Double.Parse(b(j + 1), Globalization.CultureInfo.InvariantCulture) : Next
            Next
        Catch ex As Exception
            MsgBox("The " & kind & " file " & fileName & " is not a " & n & " x " & n & " matrix:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        Dim Lo As Double = Double.MaxValue, Hi As Double = Double.MinValue
        ' The colour runs from white at Lo to red at Hi. With Lo = 0 and Hi = 0.5, a cell of 0.25
        ' gets t = 0.5 and RGB(255, 128, 128). If all values are equal, every cell is full red.
        For Each v In M : Lo = Math.Min(Lo, v) : Hi = Math.Max(Hi, v) : Next
        Dim g As Graphics = Nothing, bmp = NewCanvas(g)
        ' Cells are 540 / n pixels, so n = 20 gives 27-pixel squares.
        Dim Cell As Single = 540.0F / n, Left As Single = 80, Top As Single = 30
        For i = 0 To n - 1
            For j = 0 To n - 1
                Dim t As Double = If(Hi > Lo, (M(i, j) - Lo) / (Hi - Lo), 1)
                Using b As New SolidBrush(Color.FromArgb(255, CInt(255 * (1 - t)), CInt(255 * (1 - t))))
                    g.FillRectangle(b, Left + j * Cell, Top + i * Cell, Cell, Cell)
                End Using
            Next
            ' Row labels are drawn only when n is 40 or less.
            If n <= 40 Then g.DrawString(Labels(i), Font, Brushes.Black, 2, Top + i * Cell + Cell / 2 - 6)
        Next
        g.DrawString(kind & ": " & Lo.ToString("0.####") & " (white) to " & Hi.ToString("0.####") & " (red)", Font, Brushes.Black, Left, 575)
        PictureBox1.Image = bmp
        err = False
    End Sub
End Class
