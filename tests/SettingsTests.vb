' 系统设置: the voice and its settings, and the engine's own dialogs.
Public Class SettingsTests

    ' Recognition pauses while the voice speaks.
    <Fact>
    Public Sub TheChosenVoiceRateAndVolumeSpeakTheTestText()
        Dim main As VIKImain = Login()
        Show(main, "系统设置")
        Act(Sub()
                Assert.True(main.VoiceCB.Items.Count > 1)
                ' Picks the second voice. The engine's voice and audio output must then match what
                ' the two combo boxes show.
                main.VoiceCB.SelectedIndex = 1
                Assert.Equal(main.VoiceCB.Text, main.Voice.Voice.GetDescription())
                Assert.Equal(main.AudioOutputCB.Text, main.Voice.AudioOutput.GetDescription())
                main.RateSldr.Value = 5
                main.VolumeSldr.Value = 40
            End Sub)
        ' Setting Value in code does not raise Scroll, so OnScroll is raised by hand to make the
        ' form pass rate and volume to the voice.
        Raise(main.RateSldr, "OnScroll", EventArgs.Empty)
        Raise(main.VolumeSldr, "OnScroll", EventArgs.Empty)
        Act(Sub()
                Assert.Equal(5, main.Voice.Rate)
                Assert.Equal(40, main.Voice.Volume)
                main.Testtxt.Text = "测试一下"
                main.test.PerformClick()
                ' While the test text is spoken, recognition must be disabled, and it must come
                ' back enabled afterwards.
                Assert.Equal(SpeechLib.SpeechRecoContextState.SRCS_Disabled, main.RecoContext.State)
            End Sub)
        Assert.True(Said("测试一下"))
        Assert.True(WaitFor(Function() main.RecoContext.State = SpeechLib.SpeechRecoContextState.SRCS_Enabled))
    End Sub

    <Fact>
    Public Sub TrainingAndCustomWordsOpenTheEnginesDialogs()
        Dim main As VIKImain = Login()
        Show(main, "系统设置")
        ' Command13 must open the engine's UserTraining dialog.
        Act(Sub() main.Command13.PerformClick())
        Assert.True(Message("开始语音特征数据训练: UserTraining"))
        Act(Sub()
                ' The word has spaces and capitals. The AddRemoveWord dialog must get it trimmed
                ' and lower-cased, as viki.
                main.modifywords.Text = " VIKI "
                main.addwords.PerformClick()
            End Sub)
        Assert.True(Message("添加或删除词典: AddRemoveWord" & vbCrLf & "viki"))
    End Sub
End Class
