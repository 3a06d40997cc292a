Namespace My
    Partial Friend Class MyApplication
        ' The main window is DorraRio's default instance, which Description reads.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DorraRio.DorraRio
        End Sub
    End Class
End Namespace
