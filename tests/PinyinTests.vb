' 生成拼音: pinyin of typed text, saving it, and writing pinyin into doubelwords.
Public Class PinyinTests

    <Fact>
    Public Sub TypedCharactersGetTheirPinyinAndAreSaved()
        Dim main As VIKImain = Login()
        Show(main, "生成拼音")
        ' The save target is built with Path.Combine from c: and 1.rtf. It is deleted first, so
        ' the read below sees only this run's file.
        Dim saved As String = IO.Path.Combine("c:", "1.rtf")
        IO.File.Delete(saved)
        Act(Sub()
                main.usertext.Text = "你好中国"
                main.Button3.PerformClick()
                ' Each character must be followed by its toned pinyin.
                Assert.Equal("你nǐ好hǎo中zhōng国guó", main.userpinying.Text)
                main.Button22.PerformClick()
            End Sub)
        ' Only the plain letters zh, from zhōng, are looked for in the saved file.
        Assert.Contains("zh", IO.File.ReadAllText(saved))
    End Sub

    ' Spaces are left out of the count and of the characters looked up.
    <Fact>
    Public Sub TextWithSpacesGetsThePinyinOfItsCharactersOnly()
        Dim main As VIKImain = Login()
        Show(main, "生成拼音")
        Act(Sub()
                main.usertext.Text = "你 好"
                main.Button3.PerformClick()
                Assert.Equal("你nǐ好hǎo", main.userpinying.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub UpdatingWritesPinyinIntoEveryDoubleWordRow()
        Dim main As VIKImain = Login()
        Show(main, "生成拼音")
        ' Every pin is cleared and a row containing a space is added, so Button12 must refill each
        ' row. The added row is deleted at the end.
        Query("update doubelwords set pin=''")
        Query("insert into doubelwords values (?, '')", "北 京")
        Act(Sub() main.Button12.PerformClick())
        ' Each syllable is written with a leading space. 北 京 must become " běi jīng", with the
        ' word's own space skipped.
        Assert.Equal(" zhōng guó", Query("select pin from doubelwords where chinese=?", "中国"))
        Assert.Equal(" běi jīng", Query("select pin from doubelwords where chinese=?", "北 京"))
        Query("delete from doubelwords where chinese=?", "北 京")
    End Sub
End Class
