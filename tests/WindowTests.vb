Imports System.IO

' The main window: its load, moving the borderless windows, live recognition feedback, and the
' 退出软件 tab with the window's own links.
Public Class WindowTests

    ''' <summary>
    ''' Login opens the shared main window once, so its load has already run. The test first waits
    ''' until Web2 points at the local server and is no longer busy, then checks the lists inside
    ''' Act so that they are read on the forms' thread.
    ''' </summary>
    <Fact>
    Public Sub LoadListsTheSpeechEnginesAndShowsTheSoftwareRow()
        Dim main As VIKImain = Login()
        Assert.True(WaitFor(Function() main.Web2.Text.StartsWith("http://127.0.0.1/") AndAlso Not main.Web2.IsBusy))
        Act(Sub()
                Assert.Contains("2052", main.SREngines.Items(0))
                Assert.Contains("Mandarin", main.VoiceCB.Items(0))
                Assert.Equal("espeak-ng default audio output", main.AudioOutputCB.Items(0))
                Assert.NotNull(main.BackgroundImage)
                Assert.Equal("软件版本1.0", main.LinkLabel5.Text)
                ' The order matters: ad1 to ad5 are expected to show ad1.swf to ad5.swf, and
                ' FlashAd is expected to show ad6.swf.
                Assert.Equal({"ad1", "ad2", "ad3", "ad4", "ad5", "ad6"}.Select(Function(ad) "http://127.0.0.1/" & ad & ".swf"),
                             {main.ad1, main.ad2, main.ad3, main.ad4, main.ad5, main.FlashAd}.Select(Function(ad) ad.Text))
            End Sub)
    End Sub

    ' Presses at a point of the control and drags by (40, 30) with the mouse.
    Private Shared Function Dragged(window As Form, control As Control, at As Point) As Boolean
        ' PointToScreen turns the client point into the screen coordinates that xdotool needs; for
        ' example, (10, 10) on a control whose client origin is at screen (100, 200) gives (110,
        ' 210), and the drag ends at (150, 240).
        Dim start As Point = Run(Function() window.Location)
        Dim pointer As Point = Run(Function() control.PointToScreen(at))
        ' The pointer moves in two steps of (20, 15) with pauses between them, so the window
        ' receives intermediate moves while the button is down; WaitForExit lets the whole drag
        ' finish before polling begins.
        Diagnostics.Process.Start("xdotool", String.Format("mousemove {0} {1} mousedown 1 sleep 0.3 mousemove {2} {3} sleep 0.3 mousemove {4} {5} sleep 0.3 mouseup 1",
                                               pointer.X, pointer.Y, pointer.X + 20, pointer.Y + 15, pointer.X + 40, pointer.Y + 30)).WaitForExit()
        ' The result is True only if the window ends exactly 40 to the right of and 30 below where
        ' it started, within five seconds.
        Return WaitFor(Function() window.Location = New Point(start.X + 40, start.Y + 30), 5)
    End Function

    <Fact>
    Public Sub PressingOnABorderlessWindowMovesItWithThePointer()
        ' This splash screen is a separate instance from the My.Forms one that Login shows, and it
        ' is disposed before Login runs.
        Dim splash As SplashScreen1 = Run(Function() New SplashScreen1)
        Act(Sub() splash.Show())
        Assert.True(Dragged(splash, splash, New Point(10, 10)))
        Act(Sub() splash.Dispose())
        Dim main As VIKImain = Login()
        ' After the main window's own surface, a press on TabPage1 of the 转义语言 tab must also drag
        ' the whole window.
        Assert.True(Dragged(main, main, New Point(600, 50)))
        Show(main, "转义语言")
        Assert.True(Dragged(main, main.TabPage1, New Point(5, 5)))
    End Sub

    <Fact>
    Public Sub InterimTextShowsAndTheLabelsClearWhileSoundLasts()
        ' Fresh gives a window whose counters start from the beginning, and Done in Finally
        ' releases it even when an assertion fails.
        Dim main As VIKImain = Fresh()
        Try
            Show(main, "语音百科")
            Dim heldDuringSound As Boolean, level As Integer
            Act(Sub()
                    main.Label1.Text = "旧"
                    main.Label2.Text = "旧"
                    ' The handler runs at recognition time, so it captures Button23 and pb as they
                    ' are while sound lasts; the later checks expect pb back at 0 and Button23
                    ' enabled again. The labels are preset to 旧 so that clearing can be seen.
                    AddHandler main.RecoContext.Recognition, Sub()
                                                                 heldDuringSound = Not main.Button23.Enabled
                                                                 level = main.pb.Value
                                                             End Sub
                End Sub)
            Say("你好")
            Assert.True(WaitFor(Function() main.WordLabel.Text = "你好" AndAlso main.Label1.Text = "你好"))
            Act(Sub()
                    Assert.Equal("", main.Label2.Text)
                    Assert.True(heldDuringSound)
                    Assert.Equal(100, level)
                    Assert.Equal(0, main.pb.Value)
                    Assert.True(main.Button23.Enabled)
                End Sub)
        Finally
            Done(main)
        End Try
    End Sub

    <Fact>
    Public Sub FeedbackIsStoredOnTheFeedbackServerAndABlankOrFailedOneShown()
        Dim main As VIKImain = Login()
        ' ConnStr is put back in Finally to its value from before the test, whatever the clicks
        ' below leave in it.
        Dim kept As String = ConnStr
        Try
            Show(main, "退出软件")
            Act(Sub()
                    ' Text made only of spaces counts as blank and must bring up the prompt
                    ' message, which Ui closes and records.
                    main.Textopin.Text = "  "
                    main.Button2.PerformClick()
                End Sub)
            Assert.True(Message("输入用户意见,让我们开发更实用的系统"))
            Act(Sub()
                    main.Textopin.Text = "很好用"
                    main.Button2.PerformClick()
                    Assert.False(main.Textopin.Visible)
                End Sub)
            Assert.True(Said("感谢你对VIKI系列软件的支持"))
            ' Query binds 很好用 to the ? placeholder, and count comes back as a Long; exactly one
            ' matching row is expected.
            Assert.Equal(1L, Query("select count(*) from users where usersays=?", "很好用"))
            ' Renaming the table makes the next send fail with a MySQL error, which the window
            ' must show; the inner Finally restores the name for later tests.
            Query("rename table users to users_kept")
            Try
                Act(Sub() main.Button2.PerformClick())
                Assert.True(Message("数据传输错误: Table 'sqlspeechasr.users' doesn't exist"))
            Finally
                Query("rename table users_kept to users")
            End Try
        Finally
            ConnStr = kept
        End Try
    End Sub

    <Fact>
    Public Sub BackupStartsTheProfileManager()
        Dim log As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SpProfileMgr.log")
        ' The log is deleted first, so its appearance shows that this Button17 click started the
        ' profile manager.
        File.Delete(log)
        Dim main As VIKImain = Login()
        Show(main, "退出软件")
        Act(Sub() main.Button17.PerformClick())
        Assert.True(WaitFor(Function() File.Exists(log)))
    End Sub

    <Fact>
    Public Sub MinimisingHidesToTheTrayAndATrayClickBringsTheWindowBack()
        Dim main As VIKImain = Login()
        Show(main, "退出软件")
        ' Each way of minimising must hide the window and show the tray icon, and a tray click
        ' must reverse both; so every pass ends with the window visible.
        For Each minimise As Action In {Sub() Act(Sub() main.Button26.PerformClick()), Sub() ClickLink(main.LinkLabel2)}
            minimise()
            Act(Sub()
                    Assert.False(main.Visible)
                    Assert.True(main.NotifyIcon1.Visible)
                End Sub)
            ' Raise calls the non-public OnClick through reflection, as a click on the tray icon
            ' would.
            Raise(main.NotifyIcon1, "OnClick", EventArgs.Empty)
            Act(Sub()
                    Assert.True(main.Visible)
                    Assert.False(main.NotifyIcon1.Visible)
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub TheLinksOpenTheirAddresses()
        Dim opened As String = Path.Combine(Path.GetTempPath(), "almelin-opened")
        Dim browser As String = Path.Combine(Path.GetTempPath(), "almelin-browser")
        ' The script writes its first argument to the opened file, and BROWSER points at it, so
        ' the address a link opens can be read back; that file is deleted before each click.
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" > " & opened & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & browser).WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", browser)
        Dim main As VIKImain = Login()
        For Each link As KeyValuePair(Of LinkLabel, String) In {New KeyValuePair(Of LinkLabel, String)(main.LinkLabel5, "http://127.0.0.1/"), New KeyValuePair(Of LinkLabel, String)(main.LinkLabel3, "http://www.chinesecourse.example")}
            File.Delete(opened)
            ClickLink(link.Key)
            Assert.True(WaitFor(Function() File.Exists(opened) AndAlso File.ReadAllText(opened).Trim() = link.Value))
        Next
    End Sub

    <Fact>
    Public Sub TheWindowsXEndsTheProgram()
        ' Desktop drives the program as its own process with real keys and clicks, and the test
        ' passes only if that process exits within 15 seconds.
        Using desktop As New Desktop
            desktop.Login()
            desktop.Click("发音")
            desktop.Key("Tab")
            desktop.Key("Return")
            Assert.True(desktop.Program.WaitForExit(15000))
        End Using
    End Sub

    <Fact>
    Public Sub QuittingOnTheLastTabEndsTheProgram()
        Using desktop As New Desktop
            desktop.Login()
            ' The click lands 25 pixels right of and 14 above the found 单音节练习 text; for example,
            ' text found at (300, 120) gives (325, 106). Eight Right keys follow before 退出系统 is
            ' clicked.
            Dim page As Rectangle = desktop.Find("单音节练习")
            desktop.Click(New Point(page.X + 25, page.Y - 14))
            For i As Integer = 1 To 8
                desktop.Key("Right")
            Next
            desktop.Click("退出系统")
            Assert.True(desktop.Program.WaitForExit(15000))
        End Using
    End Sub
End Class
