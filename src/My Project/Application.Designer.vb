Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Portal_2_Lines.Form1
        End Sub
    End Class
End Namespace
