Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.RivalWatcher.RivalWatcher
        End Sub
    End Class
End Namespace
