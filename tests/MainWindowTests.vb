''' <summary>
''' Drives Form1 the way a user does, through Driver's helpers: start-up order, opening workbooks,
''' worksheet items, a blank sheet, saving, About and Exit. Every test but the first builds its
''' window with MainWindow or WithSheet, which dispose earlier windows, then checks the grid's
''' DataSource, a message box's text or the saved file. The tests share the forms' default instances
''' and run one at a time.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Sub StartShowsWelcomeFirstThenForm1DefaultInstance()
        ' Clearing the default instance makes the next use of MyProject.Forms.Form1 create a new
        ' one, so the check below is against the form that Run starts.
        MyProject.Forms.Form1 = Nothing
        Dim welcomedFirst, mainIsDefault As Boolean
        ' The callback runs when the welcome window is shown, and welcomedFirst is true only if no
        ' Form1 is open at that moment.
        CloseWelcome(Sub() welcomedFirst = Not Application.OpenForms.OfType(Of Form1).Any())
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    Dim main As Form = Application.OpenForms.OfType(Of Form1).FirstOrDefault()
                    ' Ticks before Form1 is shown, such as those while the welcome window is up,
                    ' do nothing.
                    If main Is Nothing OrElse Not main.Visible Then Exit Sub
                    mainIsDefault = main Is MyProject.Forms.Form1
                    ' Closing the main window ends the message loop, so Run below returns.
                    main.Close()
                End Sub
            timer.Start()
            MyProject.Application.Run(New String() {})
        End Using
        Assert.True(welcomedFirst)
        Assert.True(mainIsDefault)
    End Sub

    <Fact>
    Sub OpenLoadsSheetOneIntoTheGrid()
        Dim main As Form1 = WithSheet({"Item", "Units"}, {"Pens", 3}, {"Ink", 4})
        Dim table As DataTable = CType(main.dataGridView1.DataSource, DataTable)
        Assert.Equal({"Item", "Units"}, table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        Assert.Equal(2, table.Rows.Count)
        Assert.Equal(2, main.dataGridView1.Rows.Count)
        ' The workbook cell held the number 4, yet the grid holds the text "4", so loaded values
        ' are compared as strings.
        Assert.Equal("4", main.dataGridView1.Rows(1).Cells("Units").Value)
        Assert.Equal(main.OpenFileDialog1.FileName, main.Label1.Text)
        ' Empty cells, before the header and between values, leave each value under its header.
        Open(main, {({Nothing, "Item", "Units", "Price"}), ({Nothing, "Pens", Nothing, 5})})
        table = CType(main.dataGridView1.DataSource, DataTable)
        Assert.Equal("Pens", table.Rows(0)("Item"))
        Assert.Equal("5", table.Rows(0)("Price"))
    End Sub

    <Fact>
    Sub DataRowLongerThanTheHeaderOrAFileNotXlsxShowsTheColumnsMessage()
        Dim main As Form1 = MainWindow()
        Dim message As String = MessageOf(Sub() Open(main, {({"Item"}), ({"Pens", "3"})}))
        Assert.Equal("Filetype is invalid or first row does not define columns of data properly", message)
        ' GetTempFileName creates an empty file; the same path with an xls extension names a new
        ' file, written here as plain text rather than a workbook.
        main.OpenFileDialog1.FileName = IO.Path.ChangeExtension(IO.Path.GetTempFileName(), "xls")
        IO.File.WriteAllText(main.OpenFileDialog1.FileName, "Item")
        message = MessageOf(Sub() main.openFileDialog1_FileOk(main, New CancelEventArgs()))
        Assert.Equal("Filetype is invalid or first row does not define columns of data properly", message)
    End Sub

    <Fact>
    Sub WorksheetItemsLoadTheirSheetAndReportOnePastTheLast()
        Dim main As Form1 = MainWindow()
        main.OpenFileDialog1.FileName = Workbook({({"First"}), ({"1"})}, {({"Second", "Third"}), ({"2", "2"}), ({Nothing, "3"})})
        main.Worksheet2ToolStripMenuItem.PerformClick()
        Dim table As DataTable = CType(main.dataGridView1.DataSource, DataTable)
        Assert.Equal("Second", table.Columns(0).ColumnName)
        Assert.Equal("3", table.Rows(1)("Third"))
        ' The workbook has only two sheets, so item 3 shows the message and leaves the grid with
        ' no DataSource.
        Dim message As String = MessageOf(Sub() main.Worksheet3ToolStripMenuItem.PerformClick())
        Assert.Equal("Worksheet page not found, try a different spreadsheet file", message)
        Assert.Null(main.dataGridView1.DataSource)
    End Sub

    <Fact>
    Sub NewBlankSheetClearsTheGridAndTheFileName()
        Dim main As Form1 = WithSheet({"Item"}, {"Pens"})
        main.NewBlankSheetToolStripMenuItem.PerformClick()
        Assert.Null(main.dataGridView1.DataSource)
        Assert.Equal("", main.OpenFileDialog1.FileName)
        ' With the file name cleared there is no workbook to read, so a worksheet item shows the
        ' not-found message.
        Dim message As String = MessageOf(Sub() main.Worksheet2ToolStripMenuItem.PerformClick())
        Assert.Equal("Worksheet page not found, try a different spreadsheet file", message)
    End Sub

    <Fact>
    Sub SaveWritesTheGridAsABandedWorkbookAndABlankSheetAsAnEmptyOne()
        Dim main As Form1 = WithSheet({"Item", "Units"}, {"Pens", 3}, {"Ink", 4})
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString & ".xlsx")
        SaveAs(main, path)
        Using saved As New XLWorkbook(path)
            Dim ws As IXLWorksheet = saved.Worksheet(1)
            Assert.Equal("Units", ws.Cell("B1").GetString())
            Assert.Equal("Ink", ws.Cell("A3").GetString())
            ' The data fills only columns A and B, yet the header fill reaches C and stops before
            ' D, and rows 2 and 3 take GreenYellow and Yellow in turn.
            Assert.Equal(XLColor.DarkGreen, ws.Cell("C1").Style.Fill.BackgroundColor)
            Assert.Equal(XLColor.GreenYellow, ws.Cell("C2").Style.Fill.BackgroundColor)
            Assert.Equal(XLColor.Yellow, ws.Cell("A3").Style.Fill.BackgroundColor)
            Assert.NotEqual(XLColor.DarkGreen, ws.Cell("D1").Style.Fill.BackgroundColor)
        End Using
        main.NewBlankSheetToolStripMenuItem.PerformClick()
        SaveAs(main, path)
        Using saved As New XLWorkbook(path)
            Assert.Null(saved.Worksheet("Customers").RangeUsed())
        End Using
    End Sub

    <Fact>
    Sub AboutShowsTheVersionAndExitCloses()
        Dim main As Form1 = MainWindow()
        main.AboutToolStripMenuItem.PerformClick()
        Assert.True(MyProject.Forms.About.Visible)
        Assert.Equal("Version " & GetType(Form1).Assembly.GetName().Version.ToString, MyProject.Forms.About.Label2.Text)
        MyProject.Forms.About.Close()
        main.ExitToolStripMenuItem.PerformClick()
        Assert.True(main.IsDisposed)
    End Sub
End Class
