''' <summary>
''' Goes through the program's own forms as the program joins them: the default form instances
''' of My.Forms, buttons clicked as a user clicks them, and what My.Computer.Audio was asked to play.
''' </summary>
Public Class JobsTests
    Private Shared ReadOnly Property Forms As Portal_2_Lines.My.MyProject.MyForms
        Get
            Return Portal_2_Lines.My.MyProject.Forms
        End Get
    End Property

    Private Shared Sub Click(form As Form, text As String)
        form.Controls.OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Sub

    ''' <summary>The player that My.Computer.Audio keeps for the line it was last asked to play.</summary>
    Private Shared Function PlayerOf() As Media.SoundPlayer
        Dim field = GetType(Microsoft.VisualBasic.Devices.Audio).GetField("m_Player", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return field.GetValue(Portal_2_Lines.My.MyProject.Computer.Audio)
    End Function

    ''' <summary>
    ''' Waits until the player has read its WAV and begun to play it, so that the next Play or Stop
    ''' ends it: with no sound card, Mono's player keeps a pool thread busy until it is stopped.
    ''' </summary>
    Private Shared Function Started(player As Media.SoundPlayer) As Boolean
        Dim data = GetType(Media.SoundPlayer).GetField("adata", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return SpinWait.SpinUntil(Function() data.GetValue(player) IsNot Nothing, 5000)
    End Function

    <Fact>
    Public Sub StartOpensTheMenuAndKeepsRunning()
        Dim exe = Path.Combine(AppContext.BaseDirectory, "Portal2Lines.exe")
        Using program = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            Dim died = program.WaitForExit(4000)
            If Not died Then program.Kill()
            Assert.False(died, "Portal2Lines.exe stopped at start")
        End Using
    End Sub

    ''' <summary>A second click shows the window the first one showed, not a new one.</summary>
    Private Shared Function ClickTwice(Of T As Form)(opener As Form, text As String) As T
        For Each open In Application.OpenForms.OfType(Of T)().ToList() : open.Close() : Next
        Click(opener, text)
        Dim shown = Application.OpenForms.OfType(Of T)().Single()
        Assert.True(shown.Visible)
        Click(opener, text)
        Assert.Same(shown, Application.OpenForms.OfType(Of T)().Single())
        Return shown
    End Function

    <Fact>
    Public Sub EachButtonShowsOneWindowOfItsPage()
        Forms.Form1.Show()
        Dim finder = ClickTwice(Of findLine)(Forms.Form1, "Find Line...")
        Dim character = ClickTwice(Of glados)(finder, "GLaDOS")
        ClickTwice(Of glados_chapter1)(character, "Chapter 1")
        Dim chapter2 = ClickTwice(Of glados_chapter2)(character, "Chapter 2")
        ClickTwice(Of glados_chapter2_2)(chapter2, "More...")
    End Sub

    Private Shared Sub AssertCloseThenReopen(opener As Form, text As String, page As Func(Of Form))
        Click(opener, text)
        Dim closed = page()
        Click(closed, "Close")
        Assert.True(closed.IsDisposed)
        Click(opener, text)
        Assert.True(page().Visible)
    End Sub

    <Fact>
    Public Sub CloseClosesThePageAndItsButtonOpensItAgain()
        Forms.glados.Show()
        AssertCloseThenReopen(Forms.glados, "Chapter 1", Function() Forms.glados_chapter1)
        AssertCloseThenReopen(Forms.glados, "Chapter 2", Function() Forms.glados_chapter2)
        AssertCloseThenReopen(Forms.glados_chapter2, "More...", Function() Forms.glados_chapter2_2)
    End Sub

    ''' <summary>
    ''' The line buttons of a chapter's pages, in reading order: column by column, top to bottom,
    ''' page after page. A label shown twice counts once, where it first stands: chapter 2's Button23
    ''' repeats "Chamber3 3" with no handler.
    ''' </summary>
    Private Shared Function LinesOf(pages As Form()) As List(Of Button)
        Return pages.SelectMany(Function(page) page.Controls.OfType(Of Button)() _
            .Where(Function(b) Char.IsDigit(b.Text.Last())).OrderBy(Function(b) b.Left).ThenBy(Function(b) b.Top)) _
            .GroupBy(Function(b) b.Text).Select(Function(same) same.First()).ToList()
    End Function

    ''' <summary>
    ''' Clicks each line button of one page. "Wakeup 1" plays wakeup\1_wakeup_1.wav: the number
    ''' prefix runs on through the chapter's pages from firstPrefix, and a scene's last line ends in
    ''' "_last".
    ''' </summary>
    Private Shared Sub AssertPagePlaysItsLines(chapter As Integer, firstPrefix As Integer, page As Form, ParamArray pages As Form())
        For Each p In pages : p.Show() : Next
        Dim lines = LinesOf(pages)
        For i = 0 To lines.Count - 1
            If lines(i).FindForm() IsNot page Then Continue For
            Dim label = lines(i).Text.Split(" "c)
            Dim scene = label(0).ToLower()
            Dim last = i = lines.Count - 1 OrElse Not lines(i + 1).Text.StartsWith(label(0) & " ")
            Dim expected = Application.StartupPath & "\lines\glados\chapter_" & chapter & "\" & scene & "\" &
                (firstPrefix + i) & "_" & scene & "_" & label(1) & If(last, "_last", "") & ".wav"
            lines(i).PerformClick()
            Dim player = PlayerOf()
            Assert.Equal(expected, player.SoundLocation)
            Assert.True(File.Exists(expected.Replace("\"c, Path.DirectorySeparatorChar)), expected & " does not ship")
            Assert.True(Started(player), expected & " does not play")
        Next
        Click(page, "Stop current sound...")
    End Sub

    <Fact>
    Public Sub Chapter1LinesPlayTheirFiles()
        AssertPagePlaysItsLines(1, 1, Forms.glados_chapter1, Forms.glados_chapter1)
    End Sub

    <Fact>
    Public Sub Chapter2LinesPlayTheirFiles()
        AssertPagePlaysItsLines(2, 22, Forms.glados_chapter2, Forms.glados_chapter2, Forms.glados_chapter2_2)
    End Sub

    <Fact>
    Public Sub Chapter2SecondPageLinePlaysItsFile()
        AssertPagePlaysItsLines(2, 22, Forms.glados_chapter2_2, Forms.glados_chapter2, Forms.glados_chapter2_2)
    End Sub

    <Fact>
    Public Sub StopStopsTheLinePlayingAndDoesNothingWithNone()
        Dim pages As Form() = {Forms.glados_chapter1, Forms.glados_chapter2, Forms.glados_chapter2_2}
        For Each page In pages : page.Show() : Next
        ' A new thread has its own My.Computer, so nothing has been played there yet.
        Dim failure As Exception = Nothing
        Dim fresh As New Thread(Sub()
                                    Try
                                        Click(pages(0), "Stop current sound...")
                                        Assert.Null(PlayerOf())
                                    Catch ex As Exception
                                        failure = ex
                                    End Try
                                End Sub)
        fresh.Start()
        fresh.Join()
        Assert.Null(failure)
        Dim stopped = GetType(Media.SoundPlayer).GetField("stopped", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each page In pages
            LinesOf({page}).First().PerformClick()
            Dim player = PlayerOf()
            Assert.True(Started(player))
            Assert.False(stopped.GetValue(player))
            Click(page, "Stop current sound...")
            Assert.True(stopped.GetValue(player), page.Text & " did not stop its line")
        Next
    End Sub
End Class
