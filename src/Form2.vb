''' <summary>
''' The options menu: the Sum, Average, Minimum or Maximum of the numbers in a column of the
''' sheet loaded in Form1. The value goes to Form5, and Form1 writes it into the next grid cell
''' clicked.
''' </summary>
Public Class Form2
    ' The list is filled again each time it drops down, so it follows the sheet loaded in Form1.
    Private Sub ListSheetColumns(sender As Object, e As EventArgs) Handles MyBase.Load, ColumnList.DropDown
        ListColumns(ColumnList)
    End Sub

    Private Sub CalculateButton_Click(sender As Object, e As EventArgs) Handles CalculateButton.Click
        Dim numbers As List(Of Double) = ChosenColumnNumbers(ColumnList)
        If numbers Is Nothing Then Exit Sub
        Dim value As Double
        Select Case OperationList.Text
            Case "Sum" : value = numbers.Sum()
            Case "Average" : value = numbers.Average()
            Case "Minimum" : value = numbers.Min()
            Case Else : value = numbers.Max()
        End Select
        ' A Form5 still open from an earlier calculation is closed, so that the one shown loads
        ' this value.
        If Form5.Visible Then Form5.Close()
        Form5.result = value.ToString
        Form5.Show()
    End Sub
End Class
