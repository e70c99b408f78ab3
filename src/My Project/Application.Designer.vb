Namespace My
    ' Starts the program with Form1's default instance as the main form, so that the other
    ' windows' Form1 reaches the window on screen.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.AnalyzeData.Form1
        End Sub
    End Class
End Namespace
