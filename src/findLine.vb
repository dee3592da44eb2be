''' <summary>
''' Clicking Button1 shows the glados form through its Visual Basic default instance.
''' </summary>
Public Class findLine

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        glados.Show()
    End Sub
End Class
