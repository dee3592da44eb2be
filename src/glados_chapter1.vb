''' <summary>
''' Plays recorded voice lines from WAV files stored in a "lines\glados\chapter_1" folder under the
''' program's startup directory, one file per button, split into a wakeup group and an incinerator
''' group. Every playing handler builds its path the same way and hands it to
''' My.Computer.Audio.Play, which by default returns without waiting for the sound to finish. One
''' button stops the current sound and another closes the form. The handlers share no state, so they
''' can be clicked in any order.
''' </summary>
Public Class glados_chapter1

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Application.StartupPath has no trailing backslash, so each relative path literal starts
        ' with one; a file moved or renamed on disk must be renamed here too.
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\wakeup\1_wakeup_1.wav")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\wakeup\2_wakeup_2.wav")
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\wakeup\3_wakeup_3.wav")
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\wakeup\4_wakeup_4.wav")
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\wakeup\5_wakeup_5.wav")
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The sixth wakeup file carries a "_last" suffix, marking the end of this group, so its
        ' name breaks the plain numbering pattern.
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\wakeup\6_wakeup_6_last.wav")
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Closing the form does not call Audio.Stop, so a sound started here may still be playing
        ' after the form is gone.
        Me.Close()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' File numbers run on from the wakeup group, so the incinerator folder starts at 7 while
        ' the button is Button8; button and file numbers never match directly.
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\incinerator\7_incinerator_1.wav")
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\incinerator\8_incinerator_2.wav")
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\incinerator\9_incinerator_3.wav")
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\incinerator\10_incinerator_4.wav")
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\incinerator\11_incinerator_5.wav")
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\incinerator\12_incinerator_6.wav")
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        ' Stop halts whatever sound Audio.Play last started from any handler on this form.
        My.Computer.Audio.Stop()
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ' The offset between button and file number grows here because Button14 is the stop
        ' button: Button15 plays file 13, and each later button plays its own number minus 2, down
        ' to Button23 playing file 21.
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\incinerator\13_incinerator_7.wav")
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\incinerator\14_incinerator_8.wav")
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\incinerator\15_incinerator_9.wav")
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\incinerator\16_incinerator_10.wav")
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\incinerator\17_incinerator_11.wav")
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\incinerator\18_incinerator_12.wav")
    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\incinerator\19_incinerator_13.wav")
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\incinerator\20_incinerator_14.wav")
    End Sub

    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        ' Like the wakeup group, the incinerator group ends with a "_last" file.
        My.Computer.Audio.Play(Application.StartupPath + "\lines\glados\chapter_1\incinerator\21_incinerator_15_last.wav")
    End Sub
End Class
