''' <summary>
''' Reads the sheet loaded in Form1's grid. Options, Profits, Sensitivity Analysis and Reports
''' all read a column's numbers through here.
''' </summary>
Module SheetColumns
    ''' <summary>
    ''' The DataTable that Form1 shows, or Nothing when no sheet is loaded.
    ''' </summary>
    Function LoadedSheet() As DataTable
        Return TryCast(Form1.dataGridView1.DataSource, DataTable)
    End Function

    ''' <summary>
    ''' Fills a column list with the column names of the loaded sheet.
    ''' </summary>
    Sub ListColumns(columnList As ComboBox)
        columnList.Items.Clear()
        Dim sheet As DataTable = LoadedSheet()
        If sheet Is Nothing Then Exit Sub
        For Each column As DataColumn In sheet.Columns
            columnList.Items.Add(column.ColumnName)
        Next
    End Sub

    ''' <summary>
    ''' The values of the cells in the column that hold numbers. Other cells are skipped.
    ''' </summary>
    Function ColumnNumbers(sheet As DataTable, columnName As String) As List(Of Double)
        Dim numbers As New List(Of Double)
        For Each row As DataRow In sheet.Rows
            Dim number As Double
            If Double.TryParse(row(columnName).ToString, number) Then numbers.Add(number)
        Next
        Return numbers
    End Function

    ''' <summary>
    ''' The numbers of the column chosen in columnList. With no sheet loaded, no column of it
    ''' chosen, or a column with no numbers, shows a message and returns Nothing.
    ''' </summary>
    Function ChosenColumnNumbers(columnList As ComboBox) As List(Of Double)
        Dim sheet As DataTable = LoadedSheet()
        If sheet Is Nothing OrElse Not sheet.Columns.Contains(columnList.Text) Then
            MessageBox.Show("Open a sheet and choose one of its columns first")
            Return Nothing
        End If
        Dim numbers As List(Of Double) = ColumnNumbers(sheet, columnList.Text)
        If numbers.Count = 0 Then
            MessageBox.Show("Column " & columnList.Text & " holds no numbers")
            Return Nothing
        End If
        Return numbers
    End Function
End Module
