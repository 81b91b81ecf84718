Namespace My

    'Completes the compiler's My.MyApplication: ProxyCheckForm is the main window.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ProxyChecker.ProxyCheckForm
        End Sub
    End Class
End Namespace
