Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.MibiKat.fMibiKat
        End Sub
    End Class
End Namespace
