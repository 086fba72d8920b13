Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = MainWindow
        End Sub
    End Class
End Namespace
