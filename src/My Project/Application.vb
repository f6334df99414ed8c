Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' Startup uses frm_main's default instance, the same object reached elsewhere through
            ' the bare class name.
            Me.MainForm = Global.SO_v5.frm_main
        End Sub
    End Class
End Namespace
