'Text viewer of ViewDataInTextBox
Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Monospace font, no word wrap and both scroll bars keep columns of fixed-width text lined up,
    ''' and ReadOnly stops edits.
    ''' </summary>
    Friend TextBox1 As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Font = New Font(FontFamily.GenericMonospace, 9)}

    Public Sub New()
        ClientSize = New Size(800, 500)
        Controls.Add(TextBox1)
    End Sub
End Class
