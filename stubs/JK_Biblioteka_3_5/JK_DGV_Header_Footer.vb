' Stand-in for JK_Biblioteka_3_5 (the author's own library, not to be had): the one-row filter
' grid under a list grid.
Public Class JK_DGV_Header_Footer_Class

    Public Class JK_DGV_Header_Footer
        Inherits DataGridView

        Private ReadOnly _Lista As DataGridView

        ''' <summary>Puts a one-row grid with the list grid's columns under it.</summary>
        Public Sub New(ByVal _DGV As DataGridView)
            _Lista = _DGV
            AllowUserToAddRows = False
            RowHeadersVisible = _DGV.RowHeadersVisible
            ColumnHeadersVisible = False
            ScrollBars = ScrollBars.None
            Dock = DockStyle.Bottom
            Height = RowTemplate.Height + 4
            For Each c As DataGridViewColumn In _DGV.Columns
                Columns.Add(New DataGridViewTextBoxColumn With {.Name = c.Name, .DataPropertyName = c.DataPropertyName, .Width = c.Width, .Visible = c.Visible})
            Next
            Rows.Add()
            AddHandler _DGV.ColumnWidthChanged, Sub(s, e) Columns(e.Column.Index).Width = e.Column.Width
            _DGV.Parent.Controls.Add(Me)
            _DGV.BringToFront()
        End Sub

        ''' <summary>The SQL condition of the filled cells, over each column's DataPropertyName, joined with " and ".</summary>
        Public Function JK_DGV_Header_Footer_Oddaj_Filtr(ByVal _Like As Boolean) As String
            EndEdit()
            Dim warunki As New List(Of String)
            For Each c As DataGridViewCell In Rows(0).Cells
                Dim w = Convert.ToString(c.Value).Trim.Replace("'", "''")
                If w = "" OrElse Columns(c.ColumnIndex).DataPropertyName = "" Then Continue For
                warunki.Add(Columns(c.ColumnIndex).DataPropertyName & If(_Like, " like '%" & w & "%'", " = '" & w & "'"))
            Next
            Return String.Join(" and ", warunki)
        End Function

        Public Sub JK_DGV_Header_Footer_Wyczysc()
            For Each c As DataGridViewCell In Rows(0).Cells
                c.Value = Nothing
            Next
        End Sub
    End Class
End Class
