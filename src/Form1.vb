Imports System.ComponentModel
Imports ClosedXML.Excel
''' <summary>
''' This is the main window. It loads a sheet into dataGridView1 as a DataTable of strings, saves
''' the grid to a banded xlsx, and opens the other tool windows.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' When True, the next grid click writes Form5.result into the clicked cell and clears the
    ''' flag, so each arming writes at most one cell.
    ''' </summary>
    Public updateCheck As Boolean = False
    Sub New()
        InitializeComponent()
        ' ShowDialog is modal, so construction waits here until the welcome form is closed, before
        ' this form appears.
        WelcomeForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs only when the user accepts a file in the dialog. It always loads worksheet 1 of the
    ''' chosen file.
    ''' </summary>
    Public Sub openFileDialog1_FileOk(ByVal sender As Object, ByVal e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        'Refresh DataGrid for Site New
        dataGridView1.DataSource = Nothing
        'Open file with ClosedXML module 
        Dim PathInput As String = OpenFileDialog1.FileName

        'Display the ClosedXML file
        Label1.Text = OpenFileDialog1.FileName

        'define the default workbook and worksheet (1) becomes active regardless of order of worksheets
        ' The Try also covers opening the file, so a file that is not a readable xlsx shows the
        ' message below.
        Try
            Using workbook As XLWorkbook = New XLWorkbook(PathInput)
                ' Worksheet(Integer) picks the sheet by its 1-based position in the workbook.
                Dim worksheet As IXLWorksheet = workbook.Worksheet(1)
                'make a new table to dump data into
                Dim dt As DataTable = New DataTable
                ' Only the first row the enumeration yields becomes headers. Every later row becomes
                ' data.
                Dim firstRow As Boolean = True
                ' Column number of the header row's first cell, from which data cells are placed.
                Dim firstColumn As Integer

                'Runs through the entirety of worksheet 1 from top to bottom and from 
                '1st column to last based on # of filled cells
                ' The grid is rebound after every row, so a failure partway through leaves the
                ' rows read so far on screen, including a blank row for the one that failed. An
                ' empty worksheet yields no rows, so the grid stays cleared.
                For Each row As IXLRow In worksheet.Rows

                    'checking to see if currently examined row is the first
                    If firstRow Then
                        firstColumn = row.FirstCellUsed().Address.ColumnNumber
                        ' Header cell text becomes the column names. A repeated header text makes
                        ' Columns.Add throw, which ends the load with the message below.
                        For Each cell As IXLCell In row.Cells
                            'load first row into datatable dt as datacolumns if first row
                            dt.Columns.Add(cell.Value.ToString)
                        Next
                        'all other rows are not first rows
                        firstRow = False
                    Else
                        'Creates space for a new row right off of the bat
                        dt.Rows.Add()
                        ' Only filled cells are yielded, so each value is placed by its column
                        ' address, counted from the header row's first cell. A cell past the last
                        ' header or before the first makes indexing throw, and the catch shows the
                        ' message.
                        Dim colIndex As Integer = 0
                        'loops through cells in current row
                        For Each cell As IXLCell In row.Cells()
                            'gets the columnn index of currently examined cell, counted from the header row's first cell,
                            'to add in data
                            colIndex = cell.Address.ColumnNumber - firstColumn
                            dt.Rows(dt.Rows.Count - 1)(colIndex) = cell.Value.ToString
                        Next
                    End If
                    'Load completed dt datatable into datagridview dataGridView1
                    dataGridView1.DataSource = dt
                Next
            End Using
        Catch ex As Exception
            'display error to user
            MessageBox.Show("Filetype is invalid or first row does not define columns of data properly")
        End Try

    End Sub
    ''' <summary>
    ''' Form2 is the VB default instance, so repeated clicks bring up the same window while it is
    ''' open.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Open options menu
        Form2.Show()
    End Sub
    ''' <summary>
    ''' This only sets up and shows the dialog. The file is read in openFileDialog1_FileOk.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        'from toolstripmenuitem for open: open file with type .xlsx
        With OpenFileDialog1
            ' Only xls, xlsx and xlsm files are listed.
            .Filter = "Spreadsheets|*.xls;*.xlsx;*.xlsm"
        End With
        OpenFileDialog1.InitialDirectory = "C:\"
        OpenFileDialog1.Title = "Open a spreadsheet"
        ' The return value is not checked. Loading happens in the FileOk handler, which fires only
        ' on accept.
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub NewBlankSheetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewBlankSheetToolStripMenuItem.Click
        'deletes data in table and also resets it for use with a blank sheet (same function as toolstriptool "new")
        dataGridView1.DataSource = Nothing
        ' Clearing the path means the worksheet menu items have no file to open until one is
        ' chosen again.
        OpenFileDialog1.FileName = Nothing
    End Sub
    '----------WORKSHEET LOADER--------'
    'ToolStripMenuItem Worksheet1: load 1st Worksheet from the opened filename else raise alert
    Private Sub Worksheet1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Worksheet1ToolStripMenuItem.Click
        'Refresh DataGrid for Site New
        dataGridView1.DataSource = Nothing
        'Open file with ClosedXML module 
        Dim PathInput As String = OpenFileDialog1.FileName

        'Display the ClosedXML file
        Label1.Text = OpenFileDialog1.FileName
        ' The outer Try wraps the Using, so failing to open the path shows "First worksheet could
        ' not load". The inner Try only covers reading rows.
        Try
            'define the default workbook and worksheet (1) becomes active regardless of order of worksheets
            Using workbook As XLWorkbook = New XLWorkbook(PathInput)
                Dim worksheet As IXLWorksheet = workbook.Worksheet(1)
                'make a new table to dump data into
                Dim dt As DataTable = New DataTable
                Dim firstRow As Boolean = True
                Dim firstColumn As Integer

                'Runs through the entirety of worksheet 1 from top to bottom and from 
                '1st column to last based on # of filled cells
                Try
                    For Each row As IXLRow In worksheet.Rows

                        'checking to see if currently examined row is the first
                        If firstRow Then
                            firstColumn = row.FirstCellUsed().Address.ColumnNumber
                            For Each cell As IXLCell In row.Cells
                                'load first row into datatable dt as datacolumns if first row
                                dt.Columns.Add(cell.Value.ToString)
                            Next
                            'all other rows are not first rows
                            firstRow = False
                        Else
                            'Creates space for a new row right off of the bat
                            dt.Rows.Add()
                            Dim colIndex As Integer = 0
                            'loops through cells in current row
                            For Each cell As IXLCell In row.Cells()
                                'gets the columnn index of currently examined cell, counted from the header row's first cell,
                                'to add in data
                                colIndex = cell.Address.ColumnNumber - firstColumn
                                dt.Rows(dt.Rows.Count - 1)(colIndex) = cell.Value.ToString
                            Next
                        End If
                        'Load completed dt datatable into datagridview dataGridView1
                        dataGridView1.DataSource = dt
                    Next
                Catch ex As Exception
                    'display error to user
                    MessageBox.Show("Filetype is invalid or first row does not define columns of data properly")
                End Try
            End Using
        Catch ex As Exception
            'display error to user
            MessageBox.Show("First worksheet could not load")
        End Try
    End Sub

    'ToolStripMenuItem Worksheet2: load 2nd Worksheet from the opened filename
    Private Sub Worksheet2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Worksheet2ToolStripMenuItem.Click
        'Refresh DataGrid for Site New
        dataGridView1.DataSource = Nothing
        'Open file with ClosedXML module 
        Dim PathInput As String = OpenFileDialog1.FileName

        'Display the ClosedXML file
        Label1.Text = OpenFileDialog1.FileName

        'define the workbook and worksheet (2) becomes active regardless of order of worksheets
        ' This Try starts before the workbook is opened, so a missing or unreadable file lands in
        ' its catch. It covers the sheet lookup, which throws when the workbook has fewer sheets
        ' than the requested position. In that case the grid stays cleared.
        Try
            Using workbook As XLWorkbook = New XLWorkbook(PathInput)
                ' Position 2 means the second sheet in workbook order, not a sheet named 2.
                Dim worksheet As IXLWorksheet = workbook.Worksheet(2)
                'make a new table to dump data into
                Dim dt As DataTable = New DataTable
                Dim firstRow As Boolean = True
                Dim firstColumn As Integer

                'Runs through the entirety of worksheet 2 from top to bottom and from 
                '1st column to last based on # of filled cells
                Try
                    For Each row As IXLRow In worksheet.Rows

                        'checking to see if currently examined row is the first
                        If firstRow Then
                            firstColumn = row.FirstCellUsed().Address.ColumnNumber
                            For Each cell As IXLCell In row.Cells
                                'load first row into datatable dt as datacolumns if first row
                                dt.Columns.Add(cell.Value.ToString)
                            Next
                            'all other rows are not first rows
                            firstRow = False
                        Else
                            'Creates space for a new row right off of the bat
                            dt.Rows.Add()
                            Dim colIndex As Integer = 0
                            'loops through cells in current row
                            For Each cell As IXLCell In row.Cells()
                                'gets the columnn index of currently examined cell, counted from the header row's first cell,
                                'to add in data
                                colIndex = cell.Address.ColumnNumber - firstColumn
                                dt.Rows(dt.Rows.Count - 1)(colIndex) = cell.Value.ToString
                            Next
                        End If
                        'Load completed dt datatable into datagridview dataGridView1
                        dataGridView1.DataSource = dt
                    Next
                Catch ex As Exception
                    'display error to user
                    MessageBox.Show("Filetype is invalid or first row does not define columns of data properly")
                End Try
            End Using
        Catch ex As Exception
            MessageBox.Show("Worksheet page not found, try a different spreadsheet file")
        End Try
    End Sub


    'ToolStripMenuItem Worksheet3: load 3rd Worksheet from the opened filename else raise alert
    Private Sub Worksheet3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Worksheet3ToolStripMenuItem.Click
        'Refresh DataGrid for Site New
        dataGridView1.DataSource = Nothing
        'Open file with ClosedXML module 
        Dim PathInput As String = OpenFileDialog1.FileName

        'Display the ClosedXML file
        Label1.Text = OpenFileDialog1.FileName

        'define the workbook and worksheet (3) becomes active regardless of order of worksheets
        Try
            Using workbook As XLWorkbook = New XLWorkbook(PathInput)
                ' Position 3 means the third sheet in workbook order. A workbook with fewer sheets
                ' lands in the outer catch.
                Dim worksheet As IXLWorksheet = workbook.Worksheet(3)
                'make a new table to dump data into
                Dim dt As DataTable = New DataTable
                Dim firstRow As Boolean = True
                Dim firstColumn As Integer

                'Runs through the entirety of worksheet 3 from top to bottom and from 
                '1st column to last based on # of filled cells
                Try
                    For Each row As IXLRow In worksheet.Rows

                        'checking to see if currently examined row is the first
                        If firstRow Then
                            firstColumn = row.FirstCellUsed().Address.ColumnNumber
                            For Each cell As IXLCell In row.Cells
                                'load first row into datatable dt as datacolumns if first row
                                dt.Columns.Add(cell.Value.ToString)
                            Next
                            'all other rows are not first rows
                            firstRow = False
                        Else
                            'Creates space for a new row right off of the bat
                            dt.Rows.Add()
                            Dim colIndex As Integer = 0
                            'loops through cells in current row
                            For Each cell As IXLCell In row.Cells()
                                'gets the columnn index of currently examined cell, counted from the header row's first cell,
                                'to add in data
                                colIndex = cell.Address.ColumnNumber - firstColumn
                                dt.Rows(dt.Rows.Count - 1)(colIndex) = cell.Value.ToString
                            Next
                        End If
                        'Load completed dt datatable into datagridview dataGridView1
                        dataGridView1.DataSource = dt
                    Next
                Catch ex As Exception
                    'display error to user
                    MessageBox.Show("Filetype is invalid or first row does not define columns of data properly")
                End Try
            End Using
        Catch ex As Exception
            MessageBox.Show("Worksheet page not found, try a different spreadsheet file")
        End Try
    End Sub


    'ToolStripMenuItem Worksheet4: load 4th Worksheet from the opened filename else raise alert
    Private Sub Worksheet4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Worksheet4ToolStripMenuItem.Click
        'Refresh DataGrid for Site New
        dataGridView1.DataSource = Nothing
        'Open file with ClosedXML module 
        Dim PathInput As String = OpenFileDialog1.FileName

        'Display the ClosedXML file
        Label1.Text = OpenFileDialog1.FileName

        'define the workbook and worksheet (4) becomes active regardless of order of worksheets
        Try
            Using workbook As XLWorkbook = New XLWorkbook(PathInput)
                ' Position 4 means the fourth sheet in workbook order. A workbook with fewer
                ' sheets lands in the outer catch.
                Dim worksheet As IXLWorksheet = workbook.Worksheet(4)
                'make a new table to dump data into
                Dim dt As DataTable = New DataTable
                Dim firstRow As Boolean = True
                Dim firstColumn As Integer

                'Runs through the entirety of worksheet 4 from top to bottom and from 
                '1st column to last based on # of filled cells
                Try
                    For Each row As IXLRow In worksheet.Rows

                        'checking to see if currently examined row is the first
                        If firstRow Then
                            firstColumn = row.FirstCellUsed().Address.ColumnNumber
                            For Each cell As IXLCell In row.Cells
                                'load first row into datatable dt as datacolumns if first row
                                dt.Columns.Add(cell.Value.ToString)
                            Next
                            'all other rows are not first rows
                            firstRow = False
                        Else
                            'Creates space for a new row right off of the bat
                            dt.Rows.Add()
                            Dim colIndex As Integer = 0
                            'loops through cells in current row
                            For Each cell As IXLCell In row.Cells()
                                'gets the columnn index of currently examined cell, counted from the header row's first cell,
                                'to add in data
                                colIndex = cell.Address.ColumnNumber - firstColumn
                                dt.Rows(dt.Rows.Count - 1)(colIndex) = cell.Value.ToString
                            Next
                        End If
                        'Load completed dt datatable into datagridview dataGridView1
                        dataGridView1.DataSource = dt
                    Next
                Catch ex As Exception
                    'display error to user
                    MessageBox.Show("Filetype is invalid or first row does not define columns of data properly")
                End Try
            End Using
        Catch ex As Exception
            MessageBox.Show("Worksheet page not found, try a different spreadsheet file")
        End Try
    End Sub


    'ToolStripMenuItem Worksheet5: load 5th Worksheet from the opened filename else raise alert
    Private Sub Worksheet5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Worksheet5ToolStripMenuItem.Click
        'Refresh DataGrid for Site New
        dataGridView1.DataSource = Nothing
        'Open file with ClosedXML module 
        Dim PathInput As String = OpenFileDialog1.FileName

        'Display the ClosedXML file
        Label1.Text = OpenFileDialog1.FileName

        'define the workbook and worksheet (5) becomes active regardless of order of worksheets
        Try
            Using workbook As XLWorkbook = New XLWorkbook(PathInput)
                ' Position 5 means the fifth sheet in workbook order. A workbook with fewer sheets
                ' lands in the outer catch.
                Dim worksheet As IXLWorksheet = workbook.Worksheet(5)
                'make a new table to dump data into
                Dim dt As DataTable = New DataTable
                Dim firstRow As Boolean = True
                Dim firstColumn As Integer

                'Runs through the entirety of worksheet 5 from top to bottom and from 
                '1st column to last based on # of filled cells
                Try
                    For Each row As IXLRow In worksheet.Rows

                        'checking to see if currently examined row is the first
                        If firstRow Then
                            firstColumn = row.FirstCellUsed().Address.ColumnNumber
                            For Each cell As IXLCell In row.Cells
                                'load first row into datatable dt as datacolumns if first row
                                dt.Columns.Add(cell.Value.ToString)
                            Next
                            'all other rows are not first rows
                            firstRow = False
                        Else
                            'Creates space for a new row right off of the bat
                            dt.Rows.Add()
                            Dim colIndex As Integer = 0
                            'loops through cells in current row
                            For Each cell As IXLCell In row.Cells()
                                'gets the columnn index of currently examined cell, counted from the header row's first cell,
                                'to add in data
                                colIndex = cell.Address.ColumnNumber - firstColumn
                                dt.Rows(dt.Rows.Count - 1)(colIndex) = cell.Value.ToString
                            Next
                        End If
                        'Load completed dt datatable into datagridview dataGridView1
                        dataGridView1.DataSource = dt
                    Next
                Catch ex As Exception
                    'display error to user
                    MessageBox.Show("Filetype is invalid or first row does not define columns of data properly")
                End Try
            End Using
        Catch ex As Exception
            MessageBox.Show("Worksheet page not found, try a different spreadsheet file")
        End Try
    End Sub
    ''' <summary>
    ''' Every click clears updateCheck and closes Form5, whether or not a value was written.
    ''' </summary>
    Private Sub dataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dataGridView1.CellClick
        If updateCheck = True AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            ' RowIndex and ColumnIndex come from the clicked cell. The value replaces whatever the
            ' cell held. A header click has an index of -1 and writes nothing.
            dataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Form5.result
        End If
        updateCheck = False
        Form5.Close()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        'Open About Page
        About.Show()

    End Sub
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        'Save a File
        Dim dt As New DataTable()
        ' TryCast yields Nothing when the grid is not bound to a DataTable, for example after New
        ' Blank Sheet. The empty table above is then saved.
        dt = If(TryCast(dataGridView1.DataSource, DataTable), dt)

        Dim Saver As SaveFileDialog = New SaveFileDialog()
        ' CreatePrompt asks the user to confirm before creating a file that does not yet exist.
        Saver.CreatePrompt = True
        Saver.FileName = "defaultspreadsheet"
        Saver.Title = "Save the spreadsheet"
        Saver.Filter = "Spreadsheet (*.xlsx) |*.xlsx;"

        ' Cancelling leaves before any workbook is built, so nothing is written.
        If Saver.ShowDialog() = DialogResult.OK Then
            Console.WriteLine(Saver.FileName)
        Else
            Exit Sub
        End If

        'write file in .xlsx with ClosedXML module
        Using wb As New XLWorkbook()
            ' Add a DataTable as a worksheet
            wb.Worksheets.Add(dt, "Customers")
            ' Worksheet(1) is the sheet just added from the table, since the new workbook holds no
            ' other.
            Dim ws As IXLWorksheet
            ws = wb.Worksheet(1)
            Dim wcBg As IXLCells
            ' The header row is colour-filled only in columns A to C, however many columns the
            ' table has.
            wcBg = ws.Cells("A1:C1")
            wcBg.Style.Fill.BackgroundColor = XLColor.DarkGreen

            ' There is one band per data row. The header occupies sheet row 1, so data row i sits
            ' on sheet row i + 1.
            For i As Integer = 1 To dt.Rows.Count
                ' For example, i = 1 gives "A2:C2" and i = 2 gives "A3:C3".
                Dim rangeIterateRows As String = String.Format("A{0}:C{0}", (i + 1))
                ' Odd i, which falls on even sheet rows, is GreenYellow and even i is Yellow, so
                ' bands alternate starting with GreenYellow under the header.
                If i Mod 2 <> 0 Then
                    'Selects every 2 rows and colors them green accordingly
                    wcBg = ws.Cells(rangeIterateRows)
                    wcBg.Style.Fill.BackgroundColor = XLColor.GreenYellow
                Else
                    wcBg = ws.Cells(rangeIterateRows)
                    wcBg.Style.Fill.BackgroundColor = XLColor.Yellow
                End If
            Next

            ' This runs after all values and fills are written, so widths fit the saved contents.
            ws.Columns().AdjustToContents()

            ' Save the workbook
            wb.SaveAs(Saver.InitialDirectory & Saver.FileName)
        End Using
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        'brings up generate reports button
        Reports.Show()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        'open up the Sensitivity Analysis form to choose adjustable parameters
        SensitivtyAnalysis.Show()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        'open up the Estimated Profits Analysis form to choose adjustable parameters
        Profits.Show()

    End Sub
End Class
