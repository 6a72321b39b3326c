Imports System.IO

' The start, the login and leaving from the login form.
Public Class StartTests

    <Fact>
    Public Sub StartShowsTheLoginFormAndItsQuitEndsTheProgram()
        ' The real program runs on its own display, because its quit button ends the process. The
        ' process must exit within 15 seconds.
        Using desktop As New Desktop
            desktop.Find("版本 1.00")
            desktop.Find("almelin")
            desktop.Click("退出")
            Assert.True(desktop.Program.WaitForExit(15000))
        End Using
    End Sub

    <Fact>
    Public Sub LoginOpensTheMainWindow()
        Dim main As VIKImain = Login()
        Act(Sub()
                Assert.Equal("127.0.0.1", Global.almelin.My.Forms.SplashScreen1.serverip.Items(0))
                Assert.Equal("服务器连接成功", Global.almelin.My.Forms.SplashScreen1.Version.Text)
                Assert.False(Global.almelin.My.Forms.SplashScreen1.Visible)
                Assert.Equal(9, main.TabControl1.TabCount)
            End Sub)
    End Sub

    <Fact>
    Public Sub AServerWithoutADatabaseOrNotAnsweringFailsAndGivesTheButtonsBack()
        Dim servers As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "server.dat")
        Dim kept As String = File.ReadAllText(servers)
        File.WriteAllText(servers, "127.0.0.1" & vbLf & "127.0.0.2" & vbLf & "nohost.invalid" & vbLf)
        ' The splash form is created through Run and then shown, clicked and disposed inside Act.
        Dim splash As SplashScreen1 = Run(Function() New SplashScreen1)
        Try
            Act(Sub()
                    splash.Show()
                    splash.Button1.PerformClick()
                    Assert.True(splash.serverip.Visible)
                    splash.serverip.SelectedIndex = 1
                    Assert.Contains("Data Source=127.0.0.2;", ConnStr)
                    splash.Button2.PerformClick()
                End Sub)
            Assert.True(Message("数据库连接错误"))
            Act(Sub()
                    Assert.Equal("服务器连接失败", splash.Version.Text)
                    ' After a failure, Button1, Button2 and the server list must all be enabled
                    ' again, so another server can be tried.
                    Assert.True(splash.Button1.Enabled AndAlso splash.Button2.Enabled AndAlso splash.serverip.Enabled)
                    splash.serverip.SelectedIndex = 2
                    splash.Button2.PerformClick()
                End Sub)
            Assert.True(Message("服务器nohost.invalid没有响应"))
            Act(Sub()
                    Assert.Equal("服务器连接失败", splash.Version.Text)
                    Assert.True(splash.Button1.Enabled AndAlso splash.Button2.Enabled AndAlso splash.serverip.Enabled)
                    splash.serverip.SelectedIndex = 0
                    splash.Dispose()
                End Sub)
        Finally
            File.WriteAllText(servers, kept)
        End Try
    End Sub
End Class
