' Runs the practice tabs of the form. It steps through single-syllable and double-syllable word
' lists with spoken prompts, and after each step builds either a one-phrase speech grammar or a
' dictation context for recognition. It also writes pinyin from a lookup table into the database
' and manages a list of reading articles stored through OLE DB. TabControl1_SelectedIndexChanged
' sets TabIndex, and heighrecone later reads it to choose which label's text becomes the only
' phrase in its grammar. The step methods share the cursors recordno and recordnodoubel, each kept
' one past the item on screen. The database routines share MyConn and the DataSets that later
' handlers read.
Imports SpeechLib
Imports System.Data.OleDb
Imports System.Net.Sockets
Imports System.IO.Stream
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Timers
Imports System.Xml.XPath
Imports System.Data.SqlTypes
Imports WMPLib
Partial Public Class VIKImain
    Inherits System.Windows.Forms.Form

#Region "single syllable steps"
    ''' <summary>
    ''' Maps the combo box index straight onto the voice's audio output token list, so the combo
    ''' entries must be in the same order as GetAudioOutputs. Any error raised by the lookup or the
    ''' assignment jumps to the handler, which shows a message.
    ''' </summary>
    Private Sub AudioOutputCB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AudioOutputCB.SelectedIndexChanged
        'set audio selection
        On Error GoTo Err_Handler
        Voice.AudioOutput = Voice.GetAudioOutputs().Item(AudioOutputCB.SelectedIndex)
        Exit Sub
Err_Handler:
        MsgBox("设置音频输出接口错误: ")
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        recordnext()
    End Sub
    ''' <summary>
    ''' Shows the next listwords item in Lchinese, turning each '*' into a line break, and speaks
    ''' its first character. Past the last item it announces the end and resets recordno to 0. For
    ''' example, with recordcount 3 and recordno 3, nothing is shown and the next call shows item 0.
    ''' Once an item is reached, recognition is rebuilt: heighrecone when RadioButton1 is checked,
    ''' otherwise genmodel.
    ''' </summary>
    Public Sub recordnext()
        If recordno >= recordcount Then
            Voice.Speak("at the end of course", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            recordno = 0
        Else
            Try
                Lchinese.Text = Replace(listwords.Items(recordno), "*", vbCrLf)
                ' Left(...,1) takes the label's first character, which is both the text spoken
                ' here and the single word heighrecone puts in its grammar when TabIndex is 1.
                Voice.Speak(Microsoft.VisualBasic.Left(Lchinese.Text, 1), SpeechVoiceSpeakFlags.SVSFlagsAsync)
                ' Only advances when the label and speech steps succeed. On an exception the index
                ' stays unchanged and the error is shown.
                recordno = recordno + 1
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            If RadioButton1.Checked Then
                heighrecone()
            Else
                genmodel()
            End If
        End If

    End Sub
    Public Sub recordpre()
        ' recordno is one past the item on screen, so the item before it is recordno - 2. Once it is
        ' shown, recordno is one past it again. A result below 0 speaks the notice and shows nothing.
        recordno = recordno - 2
        ' Example: with item 0 on screen, recordno is 1, so it becomes -1 here. The notice is
        ' spoken and recordno resets to 0, after which recordnext shows item 0 again. With item 2
        ' on screen, recordno 3 becomes 1, so item 1 is shown and recordno ends at 2.
        If recordno < 0 Then
            Voice.Speak("at the begining of course", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            recordno = 0
        Else
            Try
                Lchinese.Text = Replace(listwords.Items(recordno), "*", vbCrLf)
                Voice.Speak(Microsoft.VisualBasic.Left(Lchinese.Text, 1), SpeechVoiceSpeakFlags.SVSFlagsAsync)
                recordno = recordno + 1
            Catch ex As Exception

            End Try
            ' Recognition is rebuilt only when an item was reached, because this sits inside the
            ' Else. At the start of the list the previous grammar or dictation context stays in
            ' place.
            If RadioButton1.Checked Then
                heighrecone()
            Else
                genmodel()
            End If
        End If
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        recordpre()
    End Sub

#End Region
#Region "double syllable steps"
    ''' <summary>
    ''' Steps like recordnext but over Listgrous into Label3, with its own cursor recordnodoubel and
    ''' limit recordcountdoubel. It speaks the first two characters, which matches the two-character
    ''' phrase heighrecone uses when TabIndex is 2. RadioButton4 chooses between grammar and
    ''' dictation.
    ''' </summary>
    Public Sub dublerecordnext()
        If recordnodoubel >= recordcountdoubel Then
            Voice.Speak("at the end of course", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            recordnodoubel = 0
        Else
            Try
                Label3.Text = Replace(Listgrous.Items(recordnodoubel), "*", vbCrLf)
                Voice.Speak(Microsoft.VisualBasic.Left(Label3.Text, 2), SpeechVoiceSpeakFlags.SVSFlagsAsync)
                recordnodoubel = recordnodoubel + 1
            Catch ex As Exception
                MsgBox(ex.Message)

            End Try
            If RadioButton4.Checked Then
                heighrecone()
            Else
                genmodel()
            End If
        End If
    End Sub
    Public Sub dublrecordpre()
        ' As in recordpre, the group before the one on screen is recordnodoubel - 2.
        recordnodoubel = recordnodoubel - 2
        If recordnodoubel < 0 Then
            Voice.Speak("at the begining of course", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            recordnodoubel = 0
        Else
            Try
                Label3.Text = Replace(Listgrous.Items(recordnodoubel), "*", vbCrLf)
                Voice.Speak(Microsoft.VisualBasic.Left(Label3.Text, 2), SpeechVoiceSpeakFlags.SVSFlagsAsync)
                recordnodoubel = recordnodoubel + 1
            Catch ex As Exception
                MsgBox(ex.Message)

            End Try
        End If
        ' This sits outside the If, so the recognizer is rebuilt even after the
        ' beginning-of-course notice. recordpre does not rebuild in that case.
        If RadioButton4.Checked Then
            heighrecone()
        Else
            genmodel()
        End If
    End Sub
#End Region

#Region "one charcter"
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

    End Sub



    ''' <summary>
    ''' Builds a grammar with one top-level rule whose initial state accepts exactly one phrase,
    ''' chosen by TabIndex: the first character of Lchinese for 1, the first two characters of
    ''' Label3 for 2, or answers.Text for 4. For any other TabIndex the rule gets no transition. The
    ''' rules are committed and saved, and the resulting data is loaded as static into a fresh
    ''' grammar on RecoContext before the rule is activated. RecoContext must already exist, which
    ''' genmodel provides. Any error is shown in a message box.
    ''' </summary>
    Private Sub heighrecone()
        Try
            grammar2 = RecoContext.CreateGrammar
            gRules = grammar2.Rules
            gRule = gRules.Add("greeting", SpeechRuleAttributes.SRATopLevel, 1)
            state = gRule.InitialState

            If TabIndex = 1 Then
                state.AddWordTransition(Nothing, Microsoft.VisualBasic.Left(Lchinese.Text, 1), " ", SpeechGrammarWordType.SGLexical, "", 0, "", 1)

            End If
            If TabIndex = 2 Then
                state.AddWordTransition(Nothing, Microsoft.VisualBasic.Left(Label3.Text, 2), " ", SpeechLib.SpeechGrammarWordType.SGLexical, "", 0, "", 1)

            End If

            If TabIndex = 4 Then
                state.AddWordTransition(Nothing, answers.Text, " ", SpeechLib.SpeechGrammarWordType.SGLexical, "", 0, "", 1)
            End If
            ' CommitAndSave returns the compiled rule data. The next CreateGrammar call replaces
            ' grammar2 with a new grammar object, and that object receives this data through
            ' CmdLoadFromMemory.
            gData = grammar2.Rules.CommitAndSave(buffer)
            grammar2 = RecoContext.CreateGrammar

            grammar2.CmdLoadFromMemory(gData, SpeechLoadOption.SLOStatic)
            grammar2.CmdSetRuleState("greeting", SpeechRuleState.SGDSActive)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces RecoContext with a context on a new in-process recognizer that takes its audio from
    ''' the first audio-input token. The loop picks recognizers whose Id contains "2052"; if several
    ''' match, the last one found is kept and its index is selected in SREngines. The loop bound
    ''' comes from SREngines.Items.Count, so that list is expected to match GetRecognizers in count
    ''' and order.
    ''' </summary>
    Private Sub genmodel()

        RecoContext = Nothing
        Dim recogcount As Integer = 0
        Dim recognizer As New SpeechLib.SpInprocRecognizer
        Dim category As New SpeechLib.SpObjectTokenCategory
        category.SetId(SpeechLib.SpeechStringConstants.SpeechCategoryAudioIn, False)
        recognizer.AudioInput = category.EnumerateTokens.Item(0)
        For recogcount = 0 To (SREngines.Items.Count - 1)
            If InStr(recognizer.GetRecognizers.Item(recogcount).Id, "2052", CompareMethod.Binary) Then
                recognizer.Recognizer = recognizer.GetRecognizers.Item(recogcount)
                SREngines.SelectedIndex = recogcount

            End If
        Next
        RecoContext = recognizer.CreateRecoContext
        myGrammar = RecoContext.CreateGrammar
        ' Dictation is activated instead of a rule grammar, so recognition through this context is
        ' free-form rather than limited to the single phrase heighrecone allows.
        myGrammar.DictationSetState(SpeechRuleState.SGDSActive)
        ' SREAllEvents makes the context raise every recognition event type.
        RecoContext.EventInterests = SpeechRecoEvents.SREAllEvents
    End Sub

#End Region
#Region "CHINESE WORDS TO PINYING"
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        userpinying.Text = pinyingdone(usertext.Text)
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Shell("c:\Program Files\Internet Explorer\IEXPLORE.exe " & " http://www.chinesecourse.example", AppWinStyle.MinimizedFocus)

    End Sub

    ''' <summary>
    ''' Reads doubelwords into Mdoubleywords. For each row it then runs an UPDATE that sets pin to
    ''' pinyingmake of the row's chinese text, matching rows by chinese. Rows that share the same
    ''' chinese text are each updated to the same value. A failed read stops before the connection
    ''' is opened. A failed update shows the error and closes the connection, and rows updated
    ''' before the failure keep their new pin.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        'this give pinying to all the data in the doublewors table
        Dim wordcount As Integer

        Try
            MyDataAdapter = New OleDb.OleDbDataAdapter("select * from doubelwords", MyConn)
            MyDataAdapter.Fill(Mdoubleywords, "doubelwords")
            ' Fill adds to any rows already in Mdoubleywords, so the count includes rows loaded by an
            ' earlier fill.
            wordcount = Mdoubleywords.Tables("doubelwords").Rows.Count
        Catch ex As Exception

            MsgBox("服务器连接超时", MsgBoxStyle.OkOnly, "选书数据接收错误")
            Exit Sub
        End Try
        Try
            MyConn.Open()
            For i As Integer = 0 To wordcount - 1
                ' OleDb parameters are positional, so the two AddWithValue calls must stay in the
                ' same order as the ? placeholders. Their names are not used for matching.
                Dim SQL5 As New OleDb.OleDbCommand("update doubelwords set pin=? where chinese=?", Me.MyConn)
                SQL5.Parameters.AddWithValue("pin", pinyingmake(Mdoubleywords.Tables("doubelwords").Rows(i).Item("chinese")))
                SQL5.Parameters.AddWithValue("chinese", Mdoubleywords.Tables("doubelwords").Rows(i).Item("chinese"))
                SQL5.ExecuteNonQuery()
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "服务器连接错误")
            MyConn.Close()
            Exit Sub
        End Try
        MyConn.Close()

    End Sub

    ''' <summary>
    ''' Builds a space-prefixed pinyin string for words with all spaces removed. For each character
    ''' it scans pintabel in row order and appends the pin of the first row whose chinese field
    ''' contains that character. A character with no match adds nothing, so the output can have
    ''' fewer syllables than the input. For example, with input characters X, Y, Z, where Y matches
    ''' no row, the result is " pX pZ". pintabel must already be in MywordDataset; if it is missing,
    ''' the Rows lookup before the loop throws.
    ''' </summary>
    Private Function pinyingmake(ByVal words As String) As Object
        Dim i As Integer
        Dim strlength As Integer = Len(Microsoft.VisualBasic.Trim(Replace(words, " ", "")))
        Dim pinyings As Object
        Dim countword As Integer
        Dim rowcount As Integer
        pinyings = ""
        countword = 0
        rowcount = MywordDataset.Tables("pintabel").Rows.Count
        i = 0

        For i = 1 To strlength
            For countword = 0 To rowcount - 1

                Try
                    ' InStr returns 0 when the character is not found, which converts to False,
                    ' and any positive position is True. An error from a row is swallowed and the
                    ' scan moves on to the next row.
                    If (InStr(MywordDataset.Tables("pintabel").Rows(countword).Item("chinese"), Mid(Microsoft.VisualBasic.Trim(Replace(words, " ", "")), i, 1), CompareMethod.Binary)) Then

                        pinyings = pinyings & " " & MywordDataset.Tables("pintabel").Rows(countword).Item("pin")
                        ' Exit For leaves only the inner row scan, so each matched character
                        ' contributes exactly one pin.
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next

        Next


        pinyingmake = pinyings

    End Function
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        pinyingwords()
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Shell("c:\Program Files\Internet Explorer\IEXPLORE.exe " & " http://www.chinesecourse.example", AppWinStyle.MinimizedFocus)
    End Sub

    ''' <summary>
    ''' Loads doubelwords into Mdoubleywords and enables the double-syllable buttons only when the
    ''' fill succeeds. On failure they stay disabled and Button14 stays clickable for another
    ''' attempt. After a success Button14 is disabled, so this path fills the table once.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Try
            MyDataAdapter = New OleDb.OleDbDataAdapter("select * from doubelwords", MyConn)
            MyDataAdapter.Fill(Mdoubleywords, "doubelwords")
            Button8.Enabled = True
            Button9.Enabled = True
            Button16.Enabled = True
            Button14.Text = "数据加载完成"
            Button14.Enabled = False

        Catch ex As Exception
            MsgBox("服务器连接超时", MsgBoxStyle.OkOnly, "选书数据接收错误")
            Button8.Enabled = False
            Button9.Enabled = False
            Button16.Enabled = False
            Button14.Text = "启用双音节数据"
            Button14.Enabled = True
            Exit Sub
        End Try

        Voice.Speak("数据加载完成", SpeechVoiceSpeakFlags.SVSFlagsAsync)

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        dublerecordnext()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        dublrecordpre()
    End Sub

#End Region


    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
#Region "training datas"


    '使用"用户界面对话框"训练识别引擎
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Execution falls through into Err_Handler on success too. Err.Number tells the two paths
        ' apart.
        On Error GoTo Err_Handler
        ' TextString is the selected article text, trimmed and lower-cased, and is passed to the
        ' engine's training dialog as its extra data.
        Dim TextString As String = LCase(Trim(trainstrings))
        ' trainstrings is filled when an article is picked in ListView3. Richtrain must also be
        ' visible, so the article view has to be showing.
        If trainstrings = "" Or Richtrain.Visible = False Then
            Voice.Speak("请选择文章", SpeechVoiceSpeakFlags.SVSFlagsAsync)
        Else
            ' DisplayUI goes through RecoContext. If no context has been created yet, the error
            ' reaches Err_Handler.
            RecoContext.Recognizer.DisplayUI(Me.Handle.ToInt32, "朗读文章训练", "UserTraining", TextString)
        End If
Err_Handler:
        If Err.Number <> 0 Then
            ShowErrMsg()
        End If

    End Sub

#End Region

#Region "article editor and pinyin file"
    ''' <summary>
    ''' Works as a toggle keyed on the button's caption. With the first caption it switches to an
    ''' empty editor and returns. With the other caption it validates and saves, then switches back
    ''' to the list view in every outcome. Validation rejects an empty body, an empty title or a
    ''' body over 500 characters; each failing check speaks its own message, and the editor is
    ''' hidden without saving.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If Button15.Text = "添加文章" Then
            Button15.Text = "保存返回"
            Richtrain.Visible = True
            Texttitle.Visible = True
            ListView3.Visible = False
            Label11.Visible = True
            Label12.Visible = True
            Richtrain.Text = ""
            Texttitle.Text = ""
            ad1.Visible = False
            Exit Sub

        End If
        If Richtrain.Text = "" Or Texttitle.Text = "" Or Len(Richtrain.Text) > 500 Then

            If Richtrain.Text = "" Then Voice.Speak("文章的不能为空", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            If Texttitle.Text = "" Then Voice.Speak("标题不能为空,文章添加不成功,请检查", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            If Len(Richtrain.Text) > 500 Then Voice.Speak("并且文章长度不能超过500字,文章添加不成功,请检查", SpeechVoiceSpeakFlags.SVSFlagsAsync)
        Else
            Dim cmd As OleDbCommand = New OleDbCommand("insert into arts(title,content) values(?,?)", MyConn)
            cmd.Parameters.AddWithValue("title", Trim(Texttitle.Text))
            cmd.Parameters.AddWithValue("content", Richtrain.Text)
            Try
                MyConn.Open()
                cmd.ExecuteNonQuery()
                MyConn.Close()
                ' The titles are listed again from the database, the new one with them.
                MyartsDataSet.Clear()
                ' Emptying ListView3 is what makes arts refetch from the database instead of
                ' re-adding titles from the cached table. Clearing the DataSet first keeps the
                ' refill from stacking onto the old rows.
                ListView3.Items.Clear()
                arts()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "服务器连接错误")
                MyConn.Close()
            End Try

        End If
        Button15.Text = "添加文章"
        ListView3.Visible = True
        Richtrain.Visible = False
        Texttitle.Visible = False
        Label11.Visible = False
        Label12.Visible = False
        ad1.Visible = True
    End Sub


    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' Writes the pinyin box as RTF to a fixed file path on drive C.
        userpinying.SaveFile("c:\1.rtf")
    End Sub
#End Region


    ''' <summary>
    ''' Dispatches on the selected tab's caption, not its index, so changing a caption stops its
    ''' case from matching. Each case stores a number in TabIndex, and heighrecone acts only on 1, 2
    ''' and 4. Data is loaded lazily: the city list while Combcity has at most two items, articles
    ''' while MyartsDataSet has no tables, and pinyin words while MywordDataset has no tables.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Dim alltexts As String = TabControl1.SelectedTab.Text
        Select Case alltexts
            Case "转义语言"
                TabIndex = 0
                ' The empty Then branch means citylist runs only while Combcity holds two items or
                ' fewer. With three or more items it is not reloaded.
                If Combcity.Items.Count > 2 Then
                Else
                    citylist()
                End If
                ' This Speak call has no async flag, so it blocks until the caption has been
                ' spoken.
                Voice.Speak(TabControl1.SelectedTab.Text)
                WordLabel.Visible = True
                Label1.Text = ""
                WordLabel.Text = ""
                MediaPlayer.Ctlcontrols.stop()
            Case "单音节练习"
                TabIndex = 1
                Voice.Speak("单音节练习", SpeechVoiceSpeakFlags.SVSFlagsAsync)
                WordLabel.Visible = True
                Label1.Text = ""
                WordLabel.Text = ""
                MediaPlayer.Ctlcontrols.stop()
            Case "多音节练习"
                TabIndex = 2
                Voice.Speak("多音节练习", SpeechVoiceSpeakFlags.SVSFlagsAsync)
                WordLabel.Visible = True
                Label1.Text = ""
                WordLabel.Text = ""
                MediaPlayer.Ctlcontrols.stop()
            Case "朗读短文"
                TabIndex = 3
                If MyartsDataSet.Tables.Count = 0 Then arts()
                ad1.Visible = True
                Voice.Speak("朗读短文练习", SpeechVoiceSpeakFlags.SVSFlagsAsync)
                WordLabel.Visible = True
                Label1.Text = ""
                WordLabel.Text = ""
                MediaPlayer.Ctlcontrols.stop()
            ' Unlike the other tabs, this one hides WordLabel and does not stop the media player.
            ' It also rebuilds Listmove through AddSubDirectory on every visit.
            Case "对话练习"
                TabIndex = 4
                WordLabel.Visible = False
                Listmove.Items.Clear()
                AddSubDirectory()

                MediaPlayer.fullScreen = False
                Label1.Text = ""
                WordLabel.Text = ""

            Case "生成拼音"
                TabIndex = 5
                If MywordDataset.Tables.Count = 0 Then pinyingwords()
                WordLabel.Visible = True
                Label1.Text = ""
                WordLabel.Text = ""
                MediaPlayer.Ctlcontrols.stop()
            Case "语音百科"
                TabIndex = 6
                ' Entering this tab rebuilds the dictation context with genmodel before the prompt
                ' is spoken.
                genmodel()
                Voice.Speak("进入语音百科", SpeechVoiceSpeakFlags.SVSFlagsAsync)
                WordLabel.Visible = True
                Label1.Text = ""
                WordLabel.Text = ""
                MediaPlayer.Ctlcontrols.stop()

            Case "系统设置"
                TabIndex = 7
                Voice.Speak("进入系统设置模块", SpeechVoiceSpeakFlags.SVSFlagsAsync)
                WordLabel.Visible = True
                Label1.Text = ""
                WordLabel.Text = ""
                MediaPlayer.Ctlcontrols.stop()
            Case "退出软件"
                TabIndex = 8
                Voice.Speak("准备退出系统,能不能请你分享一下这个软件。谢谢", SpeechVoiceSpeakFlags.SVSFlagsAsync)
                WordLabel.Visible = True
                Label1.Text = ""
                WordLabel.Text = ""
                MediaPlayer.Ctlcontrols.stop()

        End Select

    End Sub

    ''' <summary>
    ''' Reads every city row through a data reader and adds cityname to both Combcity and Comselect,
    ''' so the two lists hold the same names in the same order. A second call appends the names
    ''' again.
    ''' </summary>
    Private Sub citylist()
        Dim citysql As New OleDb.OleDbCommand("select * from city", MyConn)

        Try
            MyConn.Open()
            Dim dr As OleDbDataReader = citysql.ExecuteReader
            While dr.Read
                Combcity.Items.Add(dr("cityname").ToString())
                Comselect.Items.Add(dr("cityname").ToString())
            End While

            MyConn.Close()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "服务器连接错误")
            MyConn.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Chooses between two paths based on whether ListView3 already has items. If it does, it adds
    ''' every non-null title from the cached arts table without touching the database. If it is
    ''' empty, it first fills arts from the database and then lists the titles. Titles are trimmed,
    ''' and null titles are skipped. A failed fill shows a message and adds nothing.
    ''' </summary>
    Private Sub arts()
        ListView3.Visible = True
        ' DoEvents processes pending window messages so the list becomes visible before the
        ' database work starts.
        My.Application.DoEvents()


        Dim rowcount As Integer = 0
        If ListView3.Items.Count > 0 Then
            For rowcount = 0 To MyartsDataSet.Tables("arts").Rows.Count - 1
                If IsDBNull(MyartsDataSet.Tables("arts").Rows(rowcount).Item("title")) Then

                Else

                    ListView3.Items.Add(Microsoft.VisualBasic.Trim(MyartsDataSet.Tables("arts").Rows(rowcount).Item("title")))
                End If


            Next
            Exit Sub

        Else
            Try
                MyDataAdapter = New OleDb.OleDbDataAdapter("select * from arts", MyConn)
                MyDataAdapter.Fill(MyartsDataSet, "arts")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "数据接收错误")
                Exit Sub
            End Try
            For rowcount = 0 To MyartsDataSet.Tables("arts").Rows.Count - 1
                If IsDBNull(MyartsDataSet.Tables("arts").Rows(rowcount).Item("title")) Then

                Else

                    ListView3.Items.Add(Microsoft.VisualBasic.Trim(MyartsDataSet.Tables("arts").Rows(rowcount).Item("title")))
                End If


            Next
        End If
    End Sub

#Region "listview changes"
    ''' <summary>
    ''' Opens the selected article by finding its row in the cached arts table by title. The content
    ''' is split on full-width commas, each piece is followed by a line break, and the result goes
    ''' into both Richtrain and trainstrings, which Button11 hands to the training dialog. If
    ''' several articles share a title, the first match is used.
    ''' </summary>
    Private Sub ListView3_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView3.SelectedIndexChanged
        ad1.Visible = False
        Dim i As Integer = 0
        Dim words As String
        Richtrain.Text = ""

        Texttitle.Visible = True
        Richtrain.Visible = True
        Label11.Visible = True
        Label12.Visible = True
        If ListView3.SelectedItem = "" Then
            Voice.Speak("没有文章被选中", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            Exit Sub
        End If
        Try

            ' Single quotes are doubled because the title is placed inside a quoted literal in a
            ' DataTable.Select filter. For example, it's becomes it''s.
            words = Replace(Microsoft.VisualBasic.Trim(ListView3.SelectedItem), "'", "''")
            Dim data As DataRow() = MyartsDataSet.Tables("arts").Select("title='" & words & "'")
            Texttitle.Text = data(0).Item("title")
            ' When the content is null, the handler exits after showing the title. Richtrain stays
            ' empty and trainstrings keeps whatever it held before.
            If IsDBNull(data(0).Item("content")) Then

                Exit Sub
            End If
            ' Example: content A，B，C splits into three pieces, and trainstrings becomes A, B and
            ' C, each followed by a line break, with the commas dropped.
            artstrings = Split(data(0).Item("content"), "，")
            trainstrings = ""
            For i = 0 To UBound(Split(data(0).Item("content"), "，"))
                trainstrings = trainstrings & artstrings(i) & vbCrLf
            Next
            Richtrain.Text = trainstrings
        Catch ex As Exception
            MsgBox("数据读取超时")

        End Try

    End Sub

    ''' <summary>
    ''' Has no Handles clause; when called, it hides ListView3.
    ''' </summary>
    Private Sub ListView3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ListView3.Visible = False


    End Sub
#End Region
End Class
