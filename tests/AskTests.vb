Imports System.IO

' 语音百科: a spoken question is answered from chineseask, or looked up on the web.
Public Class AskTests

    <Fact>
    Public Sub AKnownQuestionIsAnsweredAloud()
        Dim main As VIKImain = Login()
        Show(main, "语音百科")
        ' The mark is taken just before the question, so the Said check below starts from there
        ' and skips earlier speech.
        Dim mark As Integer = NextSpoken()
        Say("什么是普通话")
        Assert.True(WaitFor(Function() main.respons.Text = "普通话是以北京语音为标准音的现代汉语。"))
        Assert.True(Said("普通话是以北京语音为标准音的现代汉语。", mark))
    End Sub

    <Fact>
    Public Sub AnUnknownQuestionIsLookedUpAndItsAnswersReadAndStored()
        ' The lookup is aimed at a temp folder: weburl becomes that folder's file URI with a
        ' trailing slash, and the question itself is the file name.
        Dim pages As String = Path.Combine(Path.GetTempPath(), "almelin-web")
        Directory.CreateDirectory(pages)
        Dim answer As String = "天空是蓝色的，因为空气把阳光里的蓝光散射得比别的颜色更多。"
        ' The page holds a short span before the paragraph, and ListBox1 must end with exactly one
        ' answer.
        File.WriteAllText(Path.Combine(pages, "天空为什么是蓝色"), "<html><body><span>短</span><p><span>" & answer & "</span></p></body></html>")
        Dim weburl As Object = Query("select weburl from software")
        Query("update software set weburl=?", New Uri(pages).AbsoluteUri & "/")
        Dim main As VIKImain = Fresh()
        ' The old weburl is put back as soon as the fresh window exists.
        Query("update software set weburl=?", weburl)
        Try
            Dim onFormThread As Boolean
            ' Records whether DocumentCompleted ran on the form's own thread, which the test then
            ' requires.
            AddHandler main.Web.DocumentCompleted, Sub() onFormThread = Not main.InvokeRequired
            Show(main, "语音百科")
            Say("天空为什么是蓝色")
            Assert.True(WaitFor(Function() main.ListBox1.Items.Count = 1))
            Assert.True(onFormThread)
            Dim mark As Integer = NextSpoken()
            Act(Sub()
                    main.Button23.PerformClick()
                    ' Clicking Button23 reads the first answer aloud and labels the button with
                    ' its index. The answer must also be written into chineseask under the
                    ' question.
                    Assert.Equal("第1个答案", main.Button23.Text)
                End Sub)
            Assert.True(Said(answer, mark))
            Assert.Equal(answer, Query("select answers from chineseask where questions=?", "天空为什么是蓝色"))
        Finally
            Done(main)
        End Try
    End Sub
End Class
