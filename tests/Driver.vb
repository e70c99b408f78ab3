<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Reaches the program's windows as the program does, through their default instances.
''' </summary>
Module Driver
    ''' <summary>
    ''' A new Form1 default instance, shown, with the welcome window that its constructor shows
    ''' closed as soon as it comes up. The windows of earlier tests are disposed first.
    ''' </summary>
    Function MainWindow() As Form1
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            window.Dispose()
        Next
        CloseWelcome()
        MyProject.Forms.Form1.Show()
        Return MyProject.Forms.Form1
    End Function

    ''' <summary>
    ''' Has a new welcome window call shown, if given, and close as soon as it comes up.
    ''' </summary>
    Sub CloseWelcome(Optional shown As Action = Nothing)
        MyProject.Forms.WelcomeForm = Nothing
        AddHandler MyProject.Forms.WelcomeForm.Shown,
            Sub(welcome, e)
                shown?.Invoke()
                CType(welcome, Form).Close()
            End Sub
    End Sub

    ''' <summary>
    ''' Writes an xlsx file with one worksheet for each array of rows.
    ''' </summary>
    Function Workbook(ParamArray sheets As Object()()()) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString & ".xlsx")
        Using wb As New XLWorkbook()
            For Each rows As Object()() In sheets
                Dim ws As IXLWorksheet = wb.Worksheets.Add("Sheet" & (wb.Worksheets.Count + 1))
                For r As Integer = 0 To rows.Length - 1
                    For c As Integer = 0 To rows(r).Length - 1
                        ws.Cell(r + 1, c + 1).Value = rows(r)(c)
                    Next
                Next
            Next
            wb.SaveAs(path)
        End Using
        Return path
    End Function

    ''' <summary>
    ''' A main window with sheet 1 of a workbook of these rows loaded.
    ''' </summary>
    Function WithSheet(ParamArray rows As Object()()) As Form1
        Dim main As Form1 = MainWindow()
        Open(main, rows)
        Return main
    End Function

    ''' <summary>
    ''' Loads sheet 1 of a workbook of these rows, as File > Open's OK does.
    ''' </summary>
    Sub Open(main As Form1, rows As Object()())
        main.OpenFileDialog1.FileName = Workbook(rows)
        main.openFileDialog1_FileOk(main, New CancelEventArgs())
    End Sub

    ''' <summary>
    ''' Runs action while a timer hands each modal window that comes up to the next answer.
    ''' </summary>
    Sub Answering(action As Action, ParamArray answers As Action(Of Form)())
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim answered As New List(Of Form)
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault()
                    If top IsNot Nothing AndAlso top.Modal AndAlso Not answered.Contains(top) AndAlso pending.Count > 0 Then
                        answered.Add(top)
                        ' Answered after this tick, since a window that the answer brings up
                        ' holds the tick until it closes.
                        top.BeginInvoke(pending.Dequeue(), top)
                    End If
                End Sub
            timer.Start()
            action()
        End Using
        Assert.Empty(pending)
    End Sub

    ''' <summary>
    ''' The text of the message box that action shows, which is then closed.
    ''' </summary>
    Function MessageOf(action As Action) As String
        Dim text As String = Nothing
        Answering(action, Sub(box)
                              text = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                              box.Close()
                          End Sub)
        Return text
    End Function

    ''' <summary>
    ''' File > Save through Mono's save dialog, with path typed in and its create prompt confirmed.
    ''' </summary>
    Sub SaveAs(main As Form1, path As String)
        Answering(Sub() main.SaveToolStripMenuItem.PerformClick(),
                  Sub(dialog)
                      dialog.Controls.OfType(Of ComboBox).Single(Function(box) box.Text = "defaultspreadsheet").Text = path
                      Click(dialog, "Save")
                  End Sub,
                  Sub(question) Click(question, "OK"))
    End Sub

    ''' <summary>
    ''' Clicks the button of a dialog or message box that has this text.
    ''' </summary>
    Sub Click(dialog As Form, text As String)
        dialog.Controls.OfType(Of Button).Single(Function(b) b.Text = text).PerformClick()
    End Sub

    ''' <summary>
    ''' Raises the grid's CellClick for a cell, as a mouse click on it does.
    ''' </summary>
    Sub ClickCell(grid As DataGridView, column As Integer, row As Integer)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
    End Sub
End Module
