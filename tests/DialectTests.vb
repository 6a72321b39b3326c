' 转义语言: cities, adding a dialect phrase, and practising one.
Public Class DialectTests

    <Fact>
    Public Sub APhraseIsAddedForACityAndABlankFieldIsRefusedAloud()
        ' The first save leaves the Mandarin box empty. It must be refused aloud and write no row.
        ' The second save fills the box, and the row must then exist with city, phrase and
        ' Mandarin.
        Dim main As VIKImain = Login()
        Show(main, "转义语言")
        Act(Sub()
                ' The first three cities must come in this order.
                Assert.Equal({"四川", "广东", "上海"}, main.Combcity.Items.Cast(Of String).Take(3))
                main.Combcity.SelectedItem = "四川"
                main.TextBox3.Text = "要得"
                main.TextBox4.Text = ""
                main.Button20.PerformClick()
            End Sub)
        Assert.True(Said("请填写完成的信息"))
        ' The counts are written as Long literals to match the type of the count(*) value.
        Assert.Equal(0L, Query("select count(*) from changelang where mywords=?", "要得"))
        Act(Sub()
                main.TextBox4.Text = "好的"
                main.Button20.PerformClick()
                Assert.True(main.GroupBox18.Visible)
            End Sub)
        Assert.Equal(1L, Query("select count(*) from changelang where city=? and mywords=? and Mandarn=?", "四川", "要得", "好的"))
    End Sub

    <Fact>
    Public Sub SayingTheMandarinOfAPhraseIsPraised()
        ' Button25 opens GroupBox18. Choosing 上海 must list its single phrase as dialect→Mandarin,
        ' and selecting it shows 你好 as the word to say.
        Dim main As VIKImain = Login()
        Show(main, "转义语言")
        Act(Sub()
                main.Button25.PerformClick()
                Assert.True(main.GroupBox18.Visible)
                main.Comselect.SelectedItem = "上海"
                Assert.Equal({"侬好→你好"}, main.ListBox2.Items.Cast(Of String))
                main.ListBox2.SelectedIndex = 0
                Assert.Equal("你好", main.WordLabel.Text)
            End Sub)
        Dim mark As Integer = NextSpoken()
        Say("你好")
        Assert.True(WaitFor(Function() main.Label1.Text = "你好"))
        ' Saying the Mandarin must show it in Label1 and be answered with good.
        Assert.True(Said("good", mark))
    End Sub
End Class
