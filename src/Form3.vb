'Table viewer: results and data are loaded into workTable and shown in DataGridView1
Public Class Form3
    Inherits System.Windows.Forms.Form

    Public workTable As DataTable
    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Text = "Form3"
        ClientSize = New Size(900, 500)
        Controls.Add(DataGridView1)
    End Sub

    'Numbers the rows in the row headers
    Public Sub Form3DataGridView1Reform()
        DataGridView1.RowHeadersWidth = 60
        For i = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(i).HeaderCell.Value = (i + 1).ToString
        Next
    End Sub

    'Freezes the first column and makes the headers bold
    Public Sub Form3DataGridView1ReformCmn1()
        DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font(DataGridView1.Font, FontStyle.Bold)
        If DataGridView1.ColumnCount > 0 Then DataGridView1.Columns(0).Frozen = True
    End Sub
End Class
