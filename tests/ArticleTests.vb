' 朗读短文: the articles, adding one, and training with one.
Public Class ArticleTests

    ''' <summary>
    ''' Runs on a fresh main window, which is handed to Done in the Finally block whether or not an
    ''' assertion fails.
    ''' </summary>
    <Fact>
    Public Sub PickingATitleShowsItsTextAClauseALineAndTrainsWithIt()
        Dim main As VIKImain = Fresh()
        Try
            Show(main, "朗读短文")
            ' With no title chosen yet, the first Button11 click is expected to speak the prompt
            ' 请选择文章 and not start training.
            Act(Sub() main.Button11.PerformClick())
            Assert.True(Said("请选择文章"))
            Act(Sub()
                    Assert.Equal({"春天", "我的家"}, main.ListView3.Items.Cast(Of String).Take(2))
                    main.ListView3.SelectedItem = "春天"
                    Assert.Equal("春天", main.Texttitle.Text)
                    ' Replacing LF with CRLF turns an existing CRLF into CR CR LF, and the second
                    ' Replace folds that back to CRLF, so text held with either line end compares
                    ' equal to the three lines.
                    Assert.Equal("春天来了" & vbCrLf & "花开了" & vbCrLf & "小鸟在唱歌。" & vbCrLf, main.Richtrain.Text.Replace(vbLf, vbCrLf).Replace(vbCr & vbCr, vbCr))
                    ' This second click, with 春天 selected, must open the engine's UserTraining
                    ' dialog, checked through the recorded message below.
                    main.Button11.PerformClick()
                End Sub)
            Assert.True(Message("朗读文章训练: UserTraining"))
        Finally
            Done(main)
        End Try
    End Sub

    <Fact>
    Public Sub AnAddedArticleIsStoredListedAndShown()
        Dim main As VIKImain = Fresh()
        Try
            Show(main, "朗读短文")
            Act(Sub()
                    ' Button15 toggles: its first click switches it to 保存返回 and its second click
                    ' saves the typed title and text.
                    main.Button15.PerformClick()
                    Assert.Equal("保存返回", main.Button15.Text)
                    main.Texttitle.Text = "秋天"
                    main.Richtrain.Text = "秋天到了，叶子黄了。"
                    main.Button15.PerformClick()
                    Assert.Contains("秋天", main.ListView3.Items.Cast(Of String))
                    main.ListView3.SelectedItem = "秋天"
                    Assert.StartsWith("秋天到了", main.Richtrain.Text)
                End Sub)
            ' The row is read back from arts, so the check covers what was stored as well as what
            ' the list shows.
            Assert.Equal("秋天到了，叶子黄了。", Query("select content from arts where title=?", "秋天"))
        Finally
            Done(main)
        End Try
    End Sub
End Class
