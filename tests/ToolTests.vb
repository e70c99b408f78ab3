''' <summary>
''' Exercises the four tools from Form1's buttons: Options (Form2 with Form5), Profits, Sensitivity
''' Analysis and Reports. Each test loads a sheet, sets the tool's controls as a user would, clicks
''' its button and checks the result text, the grid or the message caught by MessageOf. The Options
''' test also follows Form1's one-shot arming, where Form5 sets updateCheck and the next cell click
''' writes the value and clears it.
''' </summary>
Public Class ToolTests
    <Fact>
    Sub OptionsValueGoesIntoTheNextCellClickedOnce()
        Dim main As Form1 = WithSheet({"Item", "Units"}, {"Pens", 3}, {"Ink", 4}, {"Tape", 5})
        main.Button1.PerformClick()
        Dim options As Form2 = MyProject.Forms.Form2
        options.ColumnList.SelectedItem = "Units"
        options.OperationList.SelectedItem = "Average"
        options.CalculateButton.PerformClick()
        ' The average of 3, 4 and 5 is 4, and Double.ToString drops the empty fraction, giving
        ' "4".
        Assert.Equal("4", MyProject.Forms.Form5.result)
        options.OperationList.SelectedItem = "Sum"
        ' This click closes the Form5 still open from the first, and the new one loads the sum 12.
        options.CalculateButton.PerformClick()
        Assert.Equal("12", MyProject.Forms.Form5.result)
        Assert.True(main.updateCheck)
        Dim shown As Form5 = MyProject.Forms.Form5
        ' Column 0, row 2 is Tape's Item cell, and it receives the text "12" while Form5 is
        ' closed.
        ClickCell(main.dataGridView1, 0, 2)
        Assert.Equal("12", main.dataGridView1.Rows(2).Cells(0).Value)
        Assert.True(shown.IsDisposed)
        ' Ink's cell stays unchanged, since the first cell click disarmed the grid.
        ClickCell(main.dataGridView1, 0, 1)
        Assert.Equal("Ink", main.dataGridView1.Rows(1).Cells(0).Value)
        ' A header click, of a column or of a row, writes nothing and disarms. Mono's grid raises
        ' no CellClick for it, so the handler is called as .NET's grid calls it.
        Dim cellClick As Reflection.MethodInfo = GetType(Form1).GetMethod("dataGridView1_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        options.CalculateButton.PerformClick()
        cellClick.Invoke(main, {main.dataGridView1, New DataGridViewCellEventArgs(0, -1)})
        ' Armed again before the row-header click, so the final false comes from that click alone.
        options.CalculateButton.PerformClick()
        cellClick.Invoke(main, {main.dataGridView1, New DataGridViewCellEventArgs(-1, 1)})
        Assert.False(main.updateCheck)
    End Sub

    <Fact>
    Sub OptionsOnAColumnWithoutNumbersShowsAMessageAndDoesNotArm()
        Dim main As Form1 = WithSheet({"Item", "Units"}, {"Pens", 3})
        main.Button1.PerformClick()
        MyProject.Forms.Form2.ColumnList.SelectedItem = "Item"
        ' Item holds only text, so ChosenColumnNumbers shows its message and returns before Form5
        ' is shown, leaving Form1 unarmed.
        Dim message As String = MessageOf(Sub() MyProject.Forms.Form2.CalculateButton.PerformClick())
        Assert.Equal("Column Item holds no numbers", message)
        Assert.False(main.updateCheck)
    End Sub

    <Fact>
    Sub ProfitsEstimatesAndRefusesAParameterOfText()
        Dim main As Form1 = WithSheet({"Item", "Units"}, {"Pens", 3}, {"Ink", 4}, {"Tape", 5})
        main.Button3.PerformClick()
        Dim profits As Profits = MyProject.Forms.Profits
        profits.UnitsList.SelectedItem = "Units"
        profits.PriceBox.Text = "10"
        profits.CostBox.Text = "6"
        profits.FixedCostsBox.Text = "20"
        profits.EstimateButton.PerformClick()
        ' 12 units x (10 - 6) - 20
        Assert.Equal("Estimated profit: 28.00", profits.ResultLabel.Text)
        profits.ResultLabel.Text = ""
        ' Double.TryParse rejects this box, so ReadParameters returns Nothing before the label is
        ' written and it stays empty.
        profits.CostBox.Text = "six"
        Assert.Equal("Every parameter must be a number", MessageOf(Sub() profits.EstimateButton.PerformClick()))
        Assert.Equal("", profits.ResultLabel.Text)
    End Sub

    <Fact>
    Sub SensitivityAnalysisMovesEachParameterAlone()
        Dim main As Form1 = WithSheet({"Units"}, {3}, {4}, {5})
        main.Button2.PerformClick()
        Dim analysis As SensitivtyAnalysis = MyProject.Forms.SensitivtyAnalysis
        analysis.UnitsList.SelectedItem = "Units"
        analysis.PriceBox.Text = "10"
        analysis.CostBox.Text = "6"
        analysis.FixedCostsBox.Text = "20"
        ' PercentBox goes last to ReadParameters, so it becomes parameters(4), which
        ' EstimatedProfit never reads.
        analysis.PercentBox.Text = "10"
        analysis.AnalyzeButton.PerformClick()
        ' Base 12 x (10 - 6) - 20 = 28; units 10.8 and 13.2, price 9 and 11, cost 5.4 and 6.6,
        ' fixed costs 18 and 22.
        Assert.Equal({"Units: -10% gives 23.20, base 28.00, +10% gives 32.80",
                      "Price per unit: -10% gives 16.00, base 28.00, +10% gives 40.00",
                      "Cost per unit: -10% gives 35.20, base 28.00, +10% gives 20.80",
                      "Fixed costs: -10% gives 30.00, base 28.00, +10% gives 26.00"}, analysis.ResultBox.Lines)
    End Sub

    <Fact>
    Sub ReportSummarisesEachColumnAndNeedsASheet()
        Dim main As Form1 = MainWindow()
        main.Button4.PerformClick()
        Dim reports As Reports = MyProject.Forms.Reports
        ' No sheet is loaded yet, so LoadedSheet returns Nothing.
        Assert.Equal("Open a sheet first", MessageOf(Sub() reports.GenerateButton.PerformClick()))
        Open(main, {({"Item", "Units"}), ({"Pens", "3"}), ({"Ink", "n/a"}), ({"Tape", "6"})})
        reports.GenerateButton.PerformClick()
        ' The "n/a" cell fails the parse and is skipped, so Units counts 2 numbers, 3 and 6,
        ' averaging 4.50, while Item has none.
        Assert.Equal({"Item: no numbers", "Units: 2 numbers, sum 9.00, average 4.50, minimum 3.00, maximum 6.00"}, reports.ReportBox.Lines)
    End Sub
End Class
