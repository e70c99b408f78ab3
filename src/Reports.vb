''' <summary>
''' Reports: a summary of the sheet loaded in Form1, one line per column.
''' </summary>
Public Class Reports
    Private Sub GenerateButton_Click(sender As Object, e As EventArgs) Handles GenerateButton.Click
        Dim sheet As DataTable = LoadedSheet()
        If sheet Is Nothing Then
            MessageBox.Show("Open a sheet first")
            Exit Sub
        End If
        Dim lines As New List(Of String)
        For Each column As DataColumn In sheet.Columns
            Dim numbers As List(Of Double) = ColumnNumbers(sheet, column.ColumnName)
            ' Average, Min and Max throw on an empty list, so a column with no parseable cells,
            ' such as a text-only column, gets its own line instead of the figures.
            If numbers.Count = 0 Then
                lines.Add(column.ColumnName & ": no numbers")
            Else
                lines.Add(String.Format("{0}: {1} numbers, sum {2:N2}, average {3:N2}, minimum {4:N2}, maximum {5:N2}", column.ColumnName,
                                        numbers.Count, numbers.Sum(), numbers.Average(), numbers.Min(), numbers.Max()))
            End If
        Next
        ' Setting Lines replaces the box's whole text, so each click shows only the latest report.
        ReportBox.Lines = lines.ToArray()
    End Sub
End Class
