Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Focuser.Focuser
        End Sub
    End Class
End Namespace
