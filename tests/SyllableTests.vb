' 单音节练习 and 多音节练习: loading, drawing 100 at random, stepping through them, and speaking them.
Public Class SyllableTests

    <Fact>
    Public Sub SayingTheShownSyllableIsRecognisedCountedAndRepeated()
        Dim main As VIKImain = Fresh()
        Try
            Show(main, "单音节练习")
            ' Button13 loads the data, and the spoken 数据加载完成 marks the end of loading.
            Act(Sub() main.Button13.PerformClick())
            Assert.True(Said("数据加载完成"))
            Act(Sub()
                    main.Button10.PerformClick()
                    ' Button10 must draw exactly 100 entries into TextBox1, separated by single
                    ' spaces.
                    Assert.Equal(100, Split(main.TextBox1.Text, " ").Length)
                    main.Button5.PerformClick()
                    ' Button5 shows listwords items with each * turned into a line break, so an
                    ' item a*b shows as a, CRLF, b.
                    Assert.Equal(Replace(main.listwords.Items(0), "*", vbCrLf), main.Lchinese.Text)
                End Sub)
            ' The syllable to say is the first character of the shown text.
            Dim syllable As String = Run(Function() Left(main.Lchinese.Text, 1))
            Dim mark As Integer = NextSpoken()
            Act(Sub() main.Button6.PerformClick())
            ' Button6 must speak the shown text's first line.
            Assert.True(Said(Run(Function() Split(main.Lchinese.Text, vbCrLf)(0)), mark))
            mark = NextSpoken()
            Say(syllable)
            ' A right answer must appear in Label1, raise the counter to 经验值:1 and be spoken back.
            Assert.True(WaitFor(Function() main.Label1.Text = syllable AndAlso main.Labuserexp.Text = "经验值:1"))
            Assert.True(Said(syllable, mark))
        Finally
            Done(main)
        End Try
    End Sub

    <Fact>
    Public Sub UnderTheDynamicModeOnlyTheShownSyllableIsRecognised()
        Dim main As VIKImain = Fresh()
        Try
            Show(main, "单音节练习")
            Act(Sub()
                    main.Button13.PerformClick()
                    main.Button10.PerformClick()
                    main.RadioButton1.Checked = True
                    main.Button5.PerformClick()
                End Sub)
            Dim syllable As String = Run(Function() Left(main.Lchinese.Text, 1))
            ' With RadioButton1 checked, a different character (见 when the shown one is 国,
            ' otherwise 国) must leave Labuserexp at 经验数据 after 1.5 s. Only then is the shown
            ' syllable said and recognised.
            Say(If(syllable = "国", "见", "国"))
            Pause(1500)
            Assert.Equal("经验数据", Run(Function() main.Labuserexp.Text))
            Say(syllable)
            Assert.True(WaitFor(Function() main.Label1.Text = syllable))
        Finally
            Done(main)
        End Try
    End Sub

    <Fact>
    Public Sub PreviousShowsTheItemBeforeAndNextGoesOnFromThere()
        Dim main As VIKImain = Fresh()
        Try
            Show(main, "单音节练习")
            Act(Sub()
                    main.Button13.PerformClick()
                    main.Button10.PerformClick()
                    Dim shown As New List(Of String)
                    ' Next three times, then Previous, then Next must show items 0, 1, 2, 1 and 2.
                    ' Previous steps back one, and Next goes on from there, not from the furthest
                    ' item reached.
                    For Each button As Button In {main.Button5, main.Button5, main.Button5, main.Button4, main.Button5}
                        button.PerformClick()
                        shown.Add(main.Lchinese.Text)
                    Next
                    Dim item = Function(i As Integer) Replace(main.listwords.Items(i), "*", vbCrLf)
                    Assert.Equal({item(0), item(1), item(2), item(1), item(2)}, shown)
                End Sub)
        Finally
            Done(main)
        End Try
    End Sub

    <Fact>
    Public Sub TheDoubleSyllablesLoadDrawStepAndAreRecognised()
        Dim main As VIKImain = Fresh()
        Try
            Show(main, "多音节练习")
            ' The two-syllable course works the same way: Button14 loads, Button16 draws 100 into
            ' Listgrous, and Button8 and Button9 step forward and back.
            Act(Sub() main.Button14.PerformClick())
            Assert.True(Said("数据加载完成"))
            Dim shown As New List(Of String)
            Act(Sub()
                    main.Button16.PerformClick()
                    Assert.Equal(100, main.Listgrous.Items.Count)
                    For Each button As Button In {main.Button8, main.Button8, main.Button8, main.Button9, main.Button8}
                        button.PerformClick()
                        shown.Add(main.Label3.Text)
                    Next
                    Dim item = Function(i As Integer) Replace(main.Listgrous.Items(i), "*", vbCrLf)
                    Assert.Equal({item(0), item(1), item(2), item(1), item(2)}, shown)
                End Sub)
            Dim mark As Integer = NextSpoken()
            Act(Sub() main.Button7.PerformClick())
            ' Button7 must speak the first line of the last item shown.
            Assert.True(Said(Split(shown(4), vbCrLf)(0), mark))
            ' The word is the first two characters of that item. 国国 is said first, and after the
            ' real word the counter must read 经验值:1, so exactly one right answer is counted.
            Dim word As String = Left(shown(4), 2)
            Say("国国")
            Pause(1500)
            Say(word)
            Assert.True(WaitFor(Function() main.Label1.Text = word))
            Assert.Equal("经验值:1", Run(Function() main.Labuserexp.Text))
        Finally
            Done(main)
        End Try
    End Sub

    ' 随机生成 draws from every row, the first one too.
    <Fact>
    Public Sub RandomDrawsReachTheFirstRow()
        Dim main As VIKImain = Fresh()
        Try
            Show(main, "单音节练习")
            Act(Sub() main.Button13.PerformClick())
            ' The draw is repeated until an item starting with the first row appears, within
            ' WaitFor's limit of 5. The first row is 你拟* for single syllables and 你好* for double
            ' ones.
            Assert.True(WaitFor(Function()
                                    main.Button10.PerformClick()
                                    Return main.listwords.Items.Cast(Of String).Any(Function(i) i.StartsWith("你拟*"))
                                End Function, 5))
            Show(main, "多音节练习")
            Act(Sub() main.Button14.PerformClick())
            Assert.True(WaitFor(Function()
                                    main.Button16.PerformClick()
                                    Return main.Listgrous.Items.Cast(Of String).Any(Function(i) i.StartsWith("你好*"))
                                End Function, 5))
        Finally
            Done(main)
        End Try
    End Sub

    ' 更新数据 leaves the length of the 单音节练习 course as it was.
    <Fact>
    Public Sub UpdatingPinyinKeepsTheCourseLength()
        Dim main As VIKImain = Fresh()
        Try
            Show(main, "单音节练习")
            Act(Sub()
                    main.Button13.PerformClick()
                    main.Button10.PerformClick()
                End Sub)
            Show(main, "生成拼音")
            ' Button12 on the pinyin tab runs 更新数据 between drawing the course and stepping through
            ' it.
            Act(Sub() main.Button12.PerformClick())
            Show(main, "单音节练习")
            Dim mark As Integer = NextSpoken()
            Act(Sub()
                    For i As Integer = 1 To 12
                        main.Button5.PerformClick()
                    Next
                    ' After twelve Next clicks, Lchinese must show listwords item 11.
                    Assert.Equal(Replace(main.listwords.Items(11), "*", vbCrLf), main.Lchinese.Text)
                End Sub)
            ' No speech after the mark may say the course has ended, so the update must not have
            ' shortened the drawn list.
            Assert.DoesNotContain("at the end of course", Spoken().Skip(mark))
        Finally
            Done(main)
        End Try
    End Sub
End Class
