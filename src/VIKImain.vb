' A Windows form that ties SAPI speech recognition and synthesis (SpeechLib) to an OLE DB database
' over the shared connection MyConn. Each database step opens MyConn and closes it again before
' the next one can open it. Load fills the engine, voice and audio-output lists, loads display
' content from the software table and then sets the form's TabIndex to 1. The recognition event
' handlers read TabIndex as a mode number. Depending on that mode they speak the recognized text
' back, compare it with zhunayi(1), or look it up in chineseask and either speak the stored answer
' or open weburl plus the text.
Imports System.Data.OleDb

Imports SpeechLib

Partial Public Class VIKImain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used only by pinyingwords, which fills the pintabel table of MywordDataset that pinyingdone
    ''' later reads.
    ''' </summary>
    Private WithEvents MyDataAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Shared synthesizer created in Load and used by every handler; most calls pass the async flag
    ''' so speaking does not block the UI thread.
    ''' </summary>
    Public WithEvents Voice As SpVoice

    Private Sub VIKImain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        NotifyIcon1.Visible = False

        ' This context only supplies the recognizer list; setting SREngines.SelectedIndex below
        ' raises SREngines_SelectedIndexChanged, which replaces RecoContext with one built from a
        ' fresh in-process recognizer.
        RecoContext = New SpInProcRecoContext()

        For Each engine As ISpeechObjectToken In RecoContext.Recognizer.GetRecognizers
            SREngines.Items.Add(engine.GetDescription)
        Next
        ' Going from no selection to index 0 raises SelectedIndexChanged; with an empty list this
        ' assignment throws instead.
        SREngines.SelectedIndex = 0

        '主程序界面设置完成
        '------------------------------------------------------------------------------

        Voice = New SpVoiceClass
        For Each Voice1 As ISpeechObjectToken In Voice.GetVoices
            VoiceCB.Items.Add(Voice1.GetDescription(0))
        Next
        ' Raises VoiceCB_SelectedIndexChanged, which sets Voice.Voice to the first installed
        ' voice.
        VoiceCB.SelectedIndex = 0

        ' When there are no outputs, a placeholder item is added and the box disabled, so the
        ' SelectedIndex = 0 assignment that follows still has an item to select.
        If Voice.GetAudioOutputs.Count > 0 Then
            For Each AudioOutput As ISpeechObjectToken In Voice.GetAudioOutputs
                AudioOutputCB.Items.Add(AudioOutput.GetDescription(0))
            Next
        Else
            AudioOutputCB.Items.Add("没有音频输出接口激活")
            AudioOutputCB.Enabled = False
        End If
        AudioOutputCB.SelectedIndex = 0

        '声音设置完成
        '------------------------------------------------------------------------------

        '系统菜单连接
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ' This runs outside the Try, so a missing image file surfaces as an exception from Load
        ' rather than as the message box.
        Me.BackgroundImage = Bitmap.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "background", "back2.png"))

        ' Every row of software writes to the same controls, so with several rows the values from
        ' the last row read remain.
        Dim mycom As New OleDbCommand("select * from software", MyConn)

        Try
            MyConn.Open()
            Dim Myreader As OleDbDataReader
            Myreader = mycom.ExecuteReader
            Do While Myreader.Read
                LinkLabel5.Text = Myreader("title")
                ' The link's data comes from the adress column as it stands in the table.
                LinkLabel5.Links(0).LinkData = Myreader("adress")

                ad1.Left = 3
                ad1.Top = 17
                ad1.Width = 607
                ad1.Height = 313
                ' Each display control gets fixed pixel bounds and then loads the matching column
                ' value on layer 0.
                ad1.LoadMovie(0, Myreader("ad1"))

                ad2.Left = 10
                ad2.Top = 158
                ad2.Width = 830
                ad2.Height = 299
                ad2.LoadMovie(0, Myreader("ad2"))

                ad3.Left = 7
                ad3.Top = 20
                ad3.Width = 162
                ad3.Height = 269
                ad3.LoadMovie(0, Myreader("ad3"))

                ad4.Left = 6
                ad4.Top = 20
                ad4.Width = 329
                ad4.Height = 341
                ad4.LoadMovie(0, Myreader("ad4"))

                ' Trimmed because the recognition handler appends the spoken text directly to this
                ' value to build a URL.
                weburl = Trim(Myreader("weburl"))

                ad5.Left = 6
                ad5.Top = 17
                ad5.Width = 846
                ad5.Height = 276
                ad5.LoadMovie(0, Myreader("ad5"))

                FlashAd.Left = 3
                FlashAd.Top = 15
                FlashAd.Width = 670
                FlashAd.Height = 320
                FlashAd.LoadMovie(0, Myreader("ad6"))

                Web2.Navigate(Myreader("vikiweb"))

            Loop
            MyConn.Close()

        Catch ex As Exception

            ' Closing here lets later handlers Open MyConn without failing on an already-open
            ' connection.
            MyConn.Close()
            ' TabIndex below is still set, since the recognition handlers branch on it.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "服务器连接错误")

        End Try

        '系统菜单连接完成
        '-----------------------------------------------------------------------------

        TabIndex = 1

    End Sub

    Private Sub RC_Adaptation(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles RecoContext.Adaptation

    End Sub

    ''' <summary>
    ''' SAPI reports levels 0 to 100; a value outside pb's Minimum..Maximum would make this
    ''' assignment throw.
    ''' </summary>
    Private Sub RC_AudioLevel(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal AudioLevel As Integer) Handles RecoContext.AudioLevel
        pb.Value = AudioLevel
    End Sub

    Private Sub RC_Hypothesis(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal Result As SpeechLib.ISpeechRecoResult) Handles RecoContext.Hypothesis
        ' Mode 0 shows no interim text; every other mode mirrors the hypothesis in WordLabel.
        If TabIndex = 0 Then
            Exit Sub
        End If

        WordLabel.Text = Result.PhraseInfo.GetText(0, -1, True)
    End Sub

    Private Sub RC_Recognition(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal RecognitionType As SpeechLib.SpeechRecognitionType, ByVal Result As SpeechLib.ISpeechRecoResult) Handles RecoContext.Recognition

        newsid = 0
        ' Cleared first so query2 speaks only an answer found for this utterance, or an empty
        ' string when none matches.
        respons.Text = ""

        Dim Alternates As ISpeechPhraseAlternates
        Dim Info As ISpeechPhraseInfo
        Dim Element As ISpeechPhraseElement
        '得到text
        Alternates = Result.Alternates(8, 0, -1)
        Info = Alternates.Item(0).PhraseInfo

        ' Elements can be Nothing for an empty phrase; each element that has a pronunciation
        ' appends its phones to Label2, using language id 2052 (Chinese, PRC).
        If Not Result.PhraseInfo.Elements Is Nothing Then
            If Result.PhraseInfo.Elements.Count > 0 Then
                For Each Element In Result.PhraseInfo.Elements

                    If Not IsDBNull(Element.Pronunciation) Then
                        BuildPronunciation(Element.Pronunciation, 2052)
                    End If
                Next Element
            End If
        Else
        End If

        Label1.Text = Result.PhraseInfo.GetText(0, -1, True)

        ' Counts every final recognition in every mode, not only correct answers.
        userinfor.mexperience = userinfor.mexperience + 1
        Labuserexp.Text = "经验值:" & userinfor.mexperience

        If TabIndex = 0 Then
            ' Mode 0 is a practice check: the full recognized text must equal zhunayi(1) exactly
            ' before "good" is spoken.
            If zhunayi(1) = Result.PhraseInfo.GetText(0, -1, True) Then
                Voice.Speak("good", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            End If

        End If

        Dim sayword As String
        sayword = Result.PhraseInfo.GetText(0, -1, True)
        '智能对话识别(考虑时间成本故没有实现智能搜索算法。仅采用复制关键字段方法实现了简单智能对话)
        '_________________________________________________________________________________________

        If TabIndex = 6 Then
            ' Mode 6 is the question-and-answer mode.
            Dim re As Integer = 0
            Dim mycom As New OleDbCommand("select questions from chineseask where questions like ?", MyConn)
            ' The surrounding % makes the pattern match any stored question that contains the
            ' spoken text anywhere.
            mycom.Parameters.AddWithValue("@questions", "%" & sayword & "%")

            Dim myans As String = ""
            Try
                MyConn.Open()

                ' With no matching row ExecuteScalar returns Nothing, which compares equal to ""
                ' in VB, so the test below treats "no match" and an empty question alike.
                myans = mycom.ExecuteScalar
                MyConn.Close()

                ' With no match, only text longer than two characters goes to the web: a
                ' two-character phrase is dropped, while a four-character one navigates to weburl
                ' followed by the phrase.
                If myans = "" And Len(Result.PhraseInfo.GetText(0, -1, True)) > 2 Then

                    If Web.IsBusy Then
                        ' Without the async flag this call blocks until the sentence has been
                        ' spoken.
                        Voice.Speak("系统忙,你能不能说慢点嘛? 请等待一小会。")
                    Else
                        Web.Navigate(weburl & sayword)
                    End If

                Else

                    ' Passes the matched stored question, not the spoken text. For example, if the
                    ' spoken text is contained in the stored question Q, query2 looks for the row
                    ' whose trimmed questions equals Q.
                    query2(myans)

                End If

            Catch ex As Exception
                ' Errors are swallowed here, so a failed lookup produces no speech and no message.
                MyConn.Close()
            End Try

        End If

        '语音识别界面中的机器当前对用户问题回答的朗读反馈
        '----------------------------------------------------------------------------
        If TabIndex = 1 Or TabIndex = 2 Or TabIndex = 4 Or TabIndex = 5 Then

            Voice.Speak(Result.PhraseInfo.GetText(0, -1, True), SpeechVoiceSpeakFlags.SVSFlagsAsync)

        End If

        '-------------------------------------------------------------------------------

    End Sub

    Private Sub insertitem(ByVal q As String, ByVal ans As String)

        Dim queryitem As String = Trim(q)
        Dim ansitem As String = Trim(ans)
        ' Either side being blank after trimming makes it speak a prompt and return without
        ' touching the database.
        If queryitem = "" Or ansitem = "" Then
            Voice.Speak("没有了，你可以重新与VIKI交谈", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            Exit Sub
        End If

        ' OleDb binds ? placeholders by position, so the order of the AddWithValue calls decides
        ' which value goes to which column; the @ names are ignored.
        Dim mycom As New OleDbCommand("insert into chineseask(questions,answers) values(?,?)", MyConn)
        mycom.Parameters.AddWithValue("@questions", queryitem)
        mycom.Parameters.AddWithValue("@answers", ansitem)
        Try
            MyConn.Open()
            mycom.ExecuteNonQuery()
            MyConn.Close()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "服务器连接错误")
            MyConn.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Because the query selects *, ExecuteScalar returns the first column of the first matching
    ''' row, whatever that column is, and shows it in a message box.
    ''' </summary>
    Private Sub query(ByVal querystring As String)

        Dim queryitem As String = Trim(querystring)
        Dim mycom As New OleDbCommand("select * from chineseask where questions like ?", MyConn)
        mycom.Parameters.AddWithValue("@questions", "%" & queryitem & "%")

        Dim myans As String = ""
        Try
            MyConn.Open()

            myans = mycom.ExecuteScalar
            MyConn.Close()

            If myans = "" Then
                Exit Sub
            Else
                MsgBox(myans)
            End If
        Catch ex As Exception

            MyConn.Close()
            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Scans every row and stops at the first one whose trimmed questions equals the trimmed
    ''' argument. Only an exact match counts, unlike the LIKE search that produced the argument.
    ''' </summary>
    Private Sub query2(ByVal querystring As String)

        Dim myans As String = ""
        Dim mycom As New OleDbCommand("select * from chineseask", MyConn)
        Try
            MyConn.Open()
            Dim myreader As OleDbDataReader
            myreader = mycom.ExecuteReader
            Do While myreader.Read

                If Trim(myreader("questions").ToString) = Trim(querystring) Then

                    ' If answers is DBNull, the conversion to String throws and the Catch only
                    ' closes the connection.
                    respons.Text = myreader("answers")
                    Exit Do
                Else

                End If

            Loop
            MyConn.Close()
            ' Runs even when no row matched, in which case respons.Text is whatever it held
            ' before.
            Voice.Speak(respons.Text, SpeechVoiceSpeakFlags.SVSFlagsAsync)
        Catch ex As Exception

            MyConn.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Pronunciation is an array of phone ids; each one is converted to a phone string for LangId
    ''' and appended to Label2 with a leading space, so the label grows until SoundStart clears it.
    ''' </summary>
    Public Sub BuildPronunciation(ByVal Pronunciation As Object, ByVal LangId As Long)
        Dim Phone As String
        Dim i As Integer
        Dim Converter As SpPhoneConverter
        Converter = New SpPhoneConverter
        i = 0
        Converter.LanguageId = LangId

        For i = 0 To UBound(Pronunciation)
            Phone = Converter.IdToPhone(Pronunciation(i))
            Label2.Text = Label2.Text & " " & Phone
        Next
    End Sub

    Private Sub RC_SoundEnd(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles RecoContext.SoundEnd
        Button23.Enabled = True '语音识别键恢复
    End Sub

    ''' <summary>
    ''' Clears the text labels and blocks Button23 while sound is detected; SoundEnd re-enables the
    ''' button.
    ''' </summary>
    Private Sub RC_SoundStart(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles RecoContext.SoundStart
        Label2.Text = ""
        Label1.Text = ""
        Button23.Enabled = False '禁止状态下再次识别
    End Sub

    Private Sub VIKImain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        ReleaseCapture()
        ' Releases mouse capture first, then sends the message to the form's own handle
        ' synchronously.
        Call SendMessage(Me.Handle, 274, 61458, 0)

    End Sub

    Private Sub TabPage1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabPage1.MouseDown

        ReleaseCapture()
        ' Same call as the form's MouseDown handler, so a press on TabPage1 sends the form the
        ' same message.
        Call SendMessage(Me.Handle, 274, 61458, 0)

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel1.LinkClicked

        ' End terminates the process right after, so nothing after it runs.
        Me.Dispose() '关闭窗口对象
        Me.Close()
        End
    End Sub

    Private Sub SelectTab2()
        ' These helpers only change the visible page; none of them updates TabIndex, which the
        ' recognition handlers read as the mode.
        TabControl1.SelectedTab = TabPage2
    End Sub
    Private Sub SelectTab3()
        TabControl1.SelectedTab = TabPage3
    End Sub
    Private Sub SelectTab4()
        TabControl1.SelectedTab = TabPage4

    End Sub
    Private Sub SelectTab5()
        TabControl1.SelectedTab = TabPage5

    End Sub
    Private Sub SelectTab6()
        TabControl1.SelectedTab = TabPage6

    End Sub
    Private Sub SelectTab7()
        TabControl1.SelectedTab = TabPage7

    End Sub
    Private Sub SelectTab8()
        TabControl1.SelectedTab = TabPage8

    End Sub
    Private Sub SelectTab9()
        TabControl1.SelectedTab = TabPage9

    End Sub

    Private Sub SREngines_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SREngines.SelectedIndexChanged

        Dim intLoop As Integer = 0

        ' Assigning a new object to a variable used in Handles clauses rewires the Adaptation,
        ' AudioLevel, Hypothesis, Recognition and Sound handlers to the new context.
        RecoContext = Nothing 'Releases the RecoContext

        Dim myRecognizer As ISpeechRecognizer = New SpInprocRecognizer
        Dim InputDevices As ISpeechObjectTokenCategory
        InputDevices = New SpObjectTokenCategory
        InputDevices.SetId("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Speech\AudioInput")
        ' Audio input comes from the first token in the input category, whatever the user chose.
        myRecognizer.AudioInput = InputDevices.EnumerateTokens.Item(0)

        ' Scans from the last index down and keeps the first recognizer whose Id contains "2052",
        ' so the highest-indexed Chinese engine wins over the user's choice. If none matches, the
        ' recognizer's default engine stays.
        For intLoop = SREngines.Items.Count - 1 To 0 Step -1
            If InStr(myRecognizer.GetRecognizers.Item(intLoop).Id, "2052") Then
                myRecognizer.Recognizer = myRecognizer.GetRecognizers.Item(intLoop)
                ' Changing SelectedIndex here raises this handler again. That pass selects the
                ' same item and stops there too, so it goes no deeper.
                SREngines.SelectedIndex = intLoop
                Exit For
            End If
        Next

        ' Recognition stays off until mainmenu loads a grammar and enables this context.
        RecoContext = myRecognizer.CreateRecoContext

    End Sub

    ''' <summary>
    ''' Builds a command grammar with one top-level rule, "greeting", whose initial state accepts
    ''' any one of eight phrases. It compiles the grammar, loads the compiled data into a second
    ''' grammar object, activates the rule and enables the context.
    ''' </summary>
    Private Sub mainmenu()

        '创建语法
        grammar2 = RecoContext.CreateGrammar()

        '创建语法规则
        gRules = grammar2.Rules
        gRule = gRules.Add("greeting", SpeechRuleAttributes.SRATopLevel, 1)

        '创建语法状态
        state = gRule.InitialState
        ' A Nothing destination state means the phrase ends the rule, so each phrase is a complete
        ' command on its own.
        state.AddWordTransition(Nothing, "单音节练习", " ", SpeechGrammarWordType.SGLexical, "", 0)
        state.AddWordTransition(Nothing, "多音节练习", " ", SpeechGrammarWordType.SGLexical, "", 0)
        state.AddWordTransition(Nothing, "郞读短文", " ", SpeechGrammarWordType.SGLexical, "", 0)
        state.AddWordTransition(Nothing, "表达练习", " ", SpeechGrammarWordType.SGLexical, "", 0)
        state.AddWordTransition(Nothing, "自定义数据", " ", SpeechGrammarWordType.SGLexical, "", 0)
        state.AddWordTransition(Nothing, "语音百科", " ", SpeechGrammarWordType.SGLexical, "", 0)
        state.AddWordTransition(Nothing, "系统设置", " ", SpeechGrammarWordType.SGLexical, "", 0)
        state.AddWordTransition(Nothing, "退出程序", " ", SpeechGrammarWordType.SGLexical, "", 0)

        ' Returns the compiled grammar; buffer receives any error text from compilation.
        gData = grammar2.Rules.CommitAndSave(buffer)

        grammar2 = RecoContext.CreateGrammar()

        'For a command and control grammar,
        'CmdLoadFromMemory(grammar, load_opt) loads the grammar.
        grammar2.CmdLoadFromMemory(gData, SpeechLoadOption.SLOStatic)

        'State of a Grammar is set to active
        'by calling CmdSetRuleState or CmdSetRuleIdState
        grammar2.CmdSetRuleState("greeting", SpeechRuleState.SGDSActive)

        ' Recognition events fire only once the context is enabled.
        RecoContext.State = SpeechRecoContextState.SRCS_Enabled

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    '___________________________________________________
    '加载发音数据库用于实现词语自动发音功能
    Private Sub pinyingwords()
        '_______________________________________________________________________________________________
        listwords.Items.Clear()

        '读取声母表
        Try

            ' Fill opens and closes MyConn itself when it is closed; with no primary key, calling
            ' it again appends duplicate rows, and disabling Button13 on success prevents that.
            MyDataAdapter = New OleDbDataAdapter("select * from pintabel", MyConn)
            MyDataAdapter.Fill(MywordDataset, "pintabel")

        Catch ex As Exception
            ' On failure the load button is re-armed and the buttons that depend on pintabel stay
            ' disabled.
            MsgBox("服务器连接超时", , "选书数据接收错误")
            Button13.Enabled = True
            Button13.Text = "启用单音节数据"
            Button10.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False
            Exit Sub

        End Try

        '-----------------------------------------------------------------------------------------
        Button13.Enabled = False
        Button13.Text = "数据加载完成"
        Button10.Enabled = True
        Button4.Enabled = True
        Button5.Enabled = True
        Voice.Speak("数据加载完成", SpeechVoiceSpeakFlags.SVSFlagsAsync)
    End Sub

    ''' <summary>
    ''' For each character of the input with spaces removed, finds the first pintabel row whose
    ''' chinese column contains it and appends the character followed by that row's pin. For
    ''' example, "你 好" becomes two lookups; a character with no row is dropped, and a row that
    ''' throws is skipped.
    ''' </summary>
    Private Function pinyingdone(ByVal words As String)

        '自动根据发音表对输入的词语实现发音
        '-----------------------------------------------------------------
        Dim i As Integer
        Dim j As Integer
        Dim word As Object
        ' Computed after removing spaces so i indexes the same trimmed string used in the Mid
        ' calls.
        Dim incount As Integer = Len(Trim(Replace(words, " ", ""))) '字符串总长度确定位置
        Dim outcount As Integer = MywordDataset.Tables("pintabel").Rows.Count

        i = 0
        j = 0
        word = ""

        For i = 1 To incount '外循环扫物全部汉字

            For j = 0 To outcount - 1
                Try
                    If InStr(MywordDataset.Tables("pintabel").Rows(j).Item("chinese"), Mid(Trim(Replace(words, " ", "")), i, 1)) Then

                        word = word & Mid(Trim(Replace(words, " ", "")), i, 1) & MywordDataset.Tables("pintabel").Rows(j)("pin")
                        Exit For

                    End If

                Catch ex As Exception

                End Try
            Next
        Next

        ' Returns an Object holding the built string, or "" when nothing matched.
        pinyingdone = word

    End Function

    Private Sub MyConn_StateChange(ByVal sender As Object, ByVal e As System.Data.StateChangeEventArgs) Handles MyConn.StateChange

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        '单词朗读按钮
        Voice.Speak(Label3.Text, SpeechVoiceSpeakFlags.SVSFlagsAsync)
        '------------

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        '单音节文朗读按钮
        Voice.Speak(Lchinese.Text, SpeechVoiceSpeakFlags.SVSFlagsAsync)
        '------------

    End Sub

    Private Sub ShowErrMsg()

        Dim Msg As String

        ' Reads the VB Err object, so this is meaningful only inside an On Error handler.
        Msg = "Desc: " & Err.Description & vbCrLf
        Msg = Msg & "Err #: " & Err.Number
        MsgBox(Msg, vbExclamation, "Run-Time Error")
        End

    End Sub

    Private Sub Command13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command13.Click
        On Error GoTo Err_Handler

        ' Opens the recognizer's training dialog, parented to this form.
        RecoContext.Recognizer.DisplayUI(Me.Handle.ToInt32, "开始语音特征数据训练", "UserTraining", "")
        Exit Sub
Err_Handler:
        If Err.Number Then ShowErrMsg()
    End Sub

    Private Sub addwords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addwords.Click
        Dim sRet As String
        On Error GoTo Err_Handler

        ' The lower-cased, trimmed word is passed as extra data to the add/remove-word dialog.
        sRet = LCase(Trim(modifywords.Text))
        RecoContext.Recognizer.DisplayUI(Me.Handle.ToInt32, "添加或删除词典", "AddRemoveWord", sRet)
        Exit Sub

Err_Handler:
        If Err.Number Then ShowErrMsg()
    End Sub

    Private Sub RateSldr_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RateSldr.Scroll
        ' SAPI rate runs from -10 to 10 and volume from 0 to 100, so the sliders' ranges must stay
        ' within these.
        Voice.Rate = RateSldr.Value()
    End Sub

    Private Sub VolumeSldr_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VolumeSldr.Scroll
        Voice.Volume = VolumeSldr.Value()
    End Sub

    Private Sub test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles test.Click
        Voice.Speak(Testtxt.Text, SpeechVoiceSpeakFlags.SVSFlagsAsync)

    End Sub

    Private Sub VoiceCB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VoiceCB.SelectedIndexChanged
        ' Relies on VoiceCB having been filled in Load in the same order that GetVoices returns.
        Voice.Voice = Voice.GetVoices.Item(VoiceCB.SelectedIndex)
    End Sub

End Class
