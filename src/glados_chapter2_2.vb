''' <summary>
''' Second page of chapter 2: the line that ends chamber 6, after 41_chamber6_4 on the first page.
''' </summary>
Public Class glados_chapter2_2
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber6\42_chamber6_5_last.wav")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        My.Computer.Audio.Stop()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
