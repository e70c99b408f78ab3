''' <summary>
''' Shown modally by Form1's constructor, before the main window appears.
''' </summary>
Public Class WelcomeForm
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
