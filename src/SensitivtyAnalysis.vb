''' <summary>
''' Sensitivity Analysis: for each parameter of Profits, the profit with that parameter lowered
''' and raised by a percent and the others held, beside the base profit.
''' </summary>
Public Class SensitivtyAnalysis
    ' The parameters in the order that Profits.ReadParameters gives them.
    Private ReadOnly parameterNames As String() = {"Units", "Price per unit", "Cost per unit", "Fixed costs"}

    ' The list is filled again each time it drops down, so it follows the sheet loaded in Form1.
    Private Sub ListSheetColumns(sender As Object, e As EventArgs) Handles MyBase.Load, UnitsList.DropDown
        ListColumns(UnitsList)
    End Sub

    Private Sub AnalyzeButton_Click(sender As Object, e As EventArgs) Handles AnalyzeButton.Click
        ' The percent comes last, after the four profit parameters.
        Dim parameters As Double() = Profits.ReadParameters(UnitsList, PriceBox, CostBox, FixedCostsBox, PercentBox)
        If parameters Is Nothing Then Exit Sub
        Dim percent As Double = parameters(4)
        Dim baseProfit As Double = Profits.EstimatedProfit(parameters)
        Dim lines As New List(Of String)
        For i As Integer = 0 To parameterNames.Length - 1
            Dim lowered As Double() = CType(parameters.Clone(), Double())
            Dim raised As Double() = CType(parameters.Clone(), Double())
            lowered(i) *= 1 - percent / 100
            raised(i) *= 1 + percent / 100
            lines.Add(String.Format("{0}: -{1}% gives {2:N2}, base {3:N2}, +{1}% gives {4:N2}", parameterNames(i), percent,
                                    Profits.EstimatedProfit(lowered), baseProfit, Profits.EstimatedProfit(raised)))
        Next
        ResultBox.Lines = lines.ToArray()
    End Sub
End Class
