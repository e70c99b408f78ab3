''' <summary>
''' Shows the value that Options calculated. Form1 writes result into the next grid cell clicked
''' and closes this window.
''' </summary>
Public Class Form5
    Public result As String

    ''' <summary>
    ''' Arms Form1 for one grid click when the window is shown.
    ''' </summary>
    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = result & vbCrLf & "Click the cell of the sheet where this value goes."
        Form1.updateCheck = True
    End Sub
End Class
