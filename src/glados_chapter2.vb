''' <summary>
''' Plays chapter 2 voice-line WAV files, one button per clip, with the clips grouped into chamber
''' folders under the application's startup folder. Each handler appends a fixed relative path to
''' Application.StartupPath and passes it to My.Computer.Audio.Play. That call plays in the
''' background, so starting a new clip cuts off the one already playing. Other buttons stop
''' playback, close the form, or open a second chapter 2 form, and no state is shared between
''' handlers.
''' </summary>
Public Class glados_chapter2
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        ' Stop only halts sound started through My.Computer.Audio.Play, which is how every clip on
        ' this form is played.
        My.Computer.Audio.Stop()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Me.Close()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The path is based on the executable's folder, not the working directory, so the lines
        ' folder must sit beside the exe. Audio.Play throws FileNotFoundException for a missing
        ' file, and no handler here catches it.
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber1\22_chamber1_1.wav")
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber1\23_chamber1_2.wav")
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber1\24_chamber1_3.wav")
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Files are numbered across the chapter (22 through 41 on this form), and the final clip
        ' of chambers 1 to 5 carries a _last suffix. Renaming a file means editing the matching
        ' literal here.
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber1\25_chamber1_4_last.wav")
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber2\26_chamber2_1.wav")
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber2\27_chamber2_2.wav")
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber2\28_chamber2_3_last.wav")
    End Sub
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber3\29_chamber3_1.wav")
    End Sub
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber3\30_chamber3_2.wav")
    End Sub
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber3\31_chamber3_3_last.wav")
    End Sub
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        ' Button numbers do not follow clip order. Chamber 4 runs Button16, 15, 13, 12, so find a
        ' clip by its path rather than by its button name.
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber4\32_chamber4_1.wav")
    End Sub
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber4\33_chamber4_2.wav")
    End Sub
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber4\34_chamber4_3.wav")
    End Sub
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber4\35_chamber4_4_last.wav")
    End Sub
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber5\36_chamber5_1.wav")
    End Sub
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber5\37_chamber5_2_last.wav")
    End Sub
    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber6\38_chamber6_1.wav")
    End Sub
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber6\39_chamber6_2.wav")
    End Sub
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber6\40_chamber6_3.wav")
    End Sub
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        ' Unlike chambers 1 to 5, chamber 6's final file here has no _last suffix.
        My.Computer.Audio.Play(Application.StartupPath & "\lines\glados\chapter_2\chamber6\41_chamber6_4.wav")

    End Sub
    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        ' This is the Visual Basic default instance of glados_chapter2_2, so repeated clicks show
        ' the same form instead of creating new copies. This form stays open.
        glados_chapter2_2.Show()
    End Sub
End Class
