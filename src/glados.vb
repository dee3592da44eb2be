''' <summary>
''' Button1 shows the glados_chapter1 form and Button2 shows glados_chapter2, each through its
''' default instance.
''' </summary>
Public Class glados

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        glados_chapter1.Show()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        glados_chapter2.Show()
    End Sub
End Class
