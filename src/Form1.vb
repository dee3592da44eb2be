''' <summary>
''' Clicking Button1 shows the findLine form through its Visual Basic default instance.
''' </summary>
Public Class Form1

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        findLine.Show()
    End Sub
End Class
