Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.auditor.auditor
        End Sub
    End Class
End Namespace
