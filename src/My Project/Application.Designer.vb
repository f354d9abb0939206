Namespace My

    Partial Friend Class MyApplication

        ' Opens Form1 as the main window; the application ends when it closes.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WindowsApplication1.Form1
        End Sub
    End Class
End Namespace
