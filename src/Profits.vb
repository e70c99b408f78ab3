''' <summary>
''' Estimate Profits: the profit from the units sold in a column of the sheet loaded in Form1,
''' the price and cost per unit and the fixed costs. SensitivtyAnalysis reads its parameters and
''' works out its profits through the shared functions here.
''' </summary>
Public Class Profits
    ' The list is filled again each time it drops down, so it follows the sheet loaded in Form1.
    Private Sub ListSheetColumns(sender As Object, e As EventArgs) Handles MyBase.Load, UnitsList.DropDown
        ListColumns(UnitsList)
    End Sub

    Private Sub EstimateButton_Click(sender As Object, e As EventArgs) Handles EstimateButton.Click
        Dim parameters As Double() = ReadParameters(UnitsList, PriceBox, CostBox, FixedCostsBox)
        If parameters Is Nothing Then Exit Sub
        ResultLabel.Text = "Estimated profit: " & EstimatedProfit(parameters).ToString("N2")
    End Sub

    ''' <summary>
    ''' The units (the sum of the numbers in the column chosen in unitsList), then the number in
    ''' each box, in order. Shows a message and returns Nothing when the column gives no numbers or
    ''' a box does not hold a number.
    ''' </summary>
    Shared Function ReadParameters(unitsList As ComboBox, ParamArray boxes As TextBox()) As Double()
        Dim units As List(Of Double) = ChosenColumnNumbers(unitsList)
        If units Is Nothing Then Return Nothing
        Dim parameters As New List(Of Double) From {units.Sum()}
        For Each box As TextBox In boxes
            Dim value As Double
            If Not Double.TryParse(box.Text, value) Then
                MessageBox.Show("Every parameter must be a number")
                Return Nothing
            End If
            parameters.Add(value)
        Next
        Return parameters.ToArray()
    End Function

    ''' <summary>
    ''' profit = units x (price - cost per unit) - fixed costs, with the parameters in the order
    ''' that ReadParameters gives them.
    ''' </summary>
    Shared Function EstimatedProfit(parameters As Double()) As Double
        Return parameters(0) * (parameters(1) - parameters(2)) - parameters(3)
    End Function
End Class
