Imports System.IO

' 对话练习: a film's subtitles, played one cue at a time, and its lines said.
Public Class FilmTests

    ''' <summary>
    ''' Writes an empty film.rmvb and a film.srt with three cues: 0.5–1.0 s 你好, 1.2–1.7 s 再见 and
    ''' 2.0–2.5 s 谢谢你.
    ''' </summary>
    Private Shared Function Film() As String
        Dim movies As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "movies")
        File.WriteAllText(Path.Combine(movies, "film.rmvb"), "")
        File.WriteAllText(Path.Combine(movies, "film.srt"), "1" & vbCrLf & "00:00:00,500 --> 00:00:01,000" & vbCrLf & "你好" & vbCrLf & vbCrLf &
                          "2" & vbCrLf & "00:00:01,200 --> 00:00:01,700" & vbCrLf & "再见" & vbCrLf & vbCrLf &
                          "3" & vbCrLf & "00:00:02,000 --> 00:00:02,500" & vbCrLf & "谢谢你" & vbCrLf)
        Return "film.rmvb"
    End Function

    Private Shared Sub Pick(main As VIKImain)
        Dim name As String = Film()
        Show(main, "对话练习")
        ' Picks the list entry whose text equals the file name, whatever type the list's items
        ' are.
        Act(Sub() main.Listmove.SelectedItem = main.Listmove.Items.Cast(Of Object).First(Function(item) item.ToString() = name))
    End Sub

    <Fact>
    Public Sub ACueIsPlayedToItsEndAndItsLineIsRecognised()
        Dim main As VIKImain = Login()
        Dim mark As Integer = NextSpoken()
        Pick(main)
        ' Choosing the film must announce its cue count, 3 here.
        Assert.True(Said("本电影共有 3句", mark))
        Act(Sub() main.Bmovnext.PerformClick())
        Assert.Equal("你好", Run(Function() main.answers.Text))
        ' After the first Next, cue 1 plays and the player must stop itself in the paused state.
        Assert.True(WaitFor(Function() main.MediaPlayer.Text = "film.rmvb - paused"))
        Dim position As Double = Run(Function() main.MediaPlayer.Ctlcontrols.currentPosition)
        ' Cue 1 ends at 1.0 s, so the paused position must lie between 1.0 and 1.3 s.
        Assert.InRange(position, 1.0, 1.3)
        Pause(300)
        ' After 300 ms the position must not have moved, so the player has really stopped.
        Assert.Equal(position, Run(Function() main.MediaPlayer.Ctlcontrols.currentPosition))
        Act(Sub()
                ' Next starts cue 2 playing, Button18 pauses it and Button24 rewinds it to 0.
                main.Bmovnext.PerformClick()
                Assert.Equal("再见", main.answers.Text)
                Assert.Equal("film.rmvb - playing", main.MediaPlayer.Text)
                main.Button18.PerformClick()
                Assert.Equal("film.rmvb - paused", main.MediaPlayer.Text)
                main.Button24.PerformClick()
                Assert.Equal(0.0, main.MediaPlayer.Ctlcontrols.currentPosition)
            End Sub)
        Say("再见")
        ' Saying cue 2's line must be recognised into Label1.
        Assert.True(WaitFor(Function() main.Label1.Text = "再见"))
    End Sub

    ' The last cue plays like the others, and stepping back stops at the first.
    <Fact>
    Public Sub TheLastCuePlaysAndStepsBackStopAtTheFirst()
        Dim main As VIKImain = Fresh()
        Try
            Pick(main)
            ' The message count is taken first, so the last check can require that stepping past
            ' either end adds no message.
            Dim errors As Integer = Messages.Count
            Dim mark As Integer = NextSpoken()
            Act(Sub()
                    ' Three Next clicks reach cues 1, 2 and 3. Three Previous clicks then go to 2,
                    ' to 1 and one step beyond, which must stay on 你好 and speak 再前面就没有了.
                    For Each button As Button In {main.Bmovnext, main.Bmovnext, main.Bmovnext}
                        button.PerformClick()
                    Next
                    Assert.Equal("谢谢你", main.answers.Text)
                    For Each button As Button In {main.Bmovpre, main.Bmovpre, main.Bmovpre}
                        button.PerformClick()
                    Next
                    Assert.Equal("你好", main.answers.Text)
                End Sub)
            Assert.True(Said("再前面就没有了", mark))
            Pause()
            Assert.Equal(errors, Messages.Count)
        Finally
            Done(main)
        End Try
    End Sub
End Class
