' Handles several features of the main form: it sends user feedback to a SQL Server through OLE
' DB, draws random practice words from two preloaded datasets, and stores and lists
' dialect-to-Mandarin phrase pairs for each city. It also drives movie-subtitle practice. Choosing
' a dialect pair or a movie rebuilds the speech-recognition grammar as one top-level rule named
' "greeting" that holds the target phrases. For movies, SrtParser supplies the cue count and
' "start^end^text" cues: Bmovnext and Bmovpre move _movieIndex, set start and endtime, and call
' PlayRange, and Timer1 pauses playback once endtime is passed. Voice StartStream and EndStream
' switch recognition off and back on around synthesized speech, so the program does not hear its
' own voice.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports SpeechLib
Imports AxWMPLib
Partial Public Class VIKImain
    Inherits System.Windows.Forms.Form


#Region "数据库初始化"


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ''消息提示
        ConnStr = "Provider=SQLOLEDB.1;Password=<password>;User ID=<user>;Initial Catalog=sqlspeechasr;Data Source=" & System.Configuration.ConfigurationManager.AppSettings("feedbackserver") & ";timeout=15"
        ' This local MyConn hides the class-level connection that addchangelang and Comselect use.
        ' Its connection string targets the server named in the "feedbackserver" app setting.
        Dim MyConn As New OleDbConnection(ConnStr)
        Dim usersaysmessage As String
        usersaysmessage = Trim(Textopin.Text)
        ' Trim makes whitespace-only input count as empty, so the method shows the prompt and
        ' returns before any connection is opened.
        If usersaysmessage = "" Then
            MsgBox("输入用户意见,让我们开发更实用的系统")
            Exit Sub
        End If

        ' OLE DB binds "?" placeholders by position, so only the order of added parameters
        ' matters, not the name "usersays".
        Dim cmd As OleDbCommand = New OleDbCommand("INSERT INTO users (usersays) VALUES (?)", MyConn)
        cmd.Parameters.AddWithValue("usersays", usersaysmessage)
        ' Opening and executing sit in separate Try blocks, so a failed open shows a timeout
        ' message and a failed insert shows the provider's message and closes the connection.
        Try
            MyConn.Open()
        Catch ex As Exception
            MsgBox("服务器连接超时", , "数据传输错误")
            Exit Sub
        End Try
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, , "数据传输错误")
            MyConn.Close()
            Exit Sub
        End Try
        '创建数据引擎，OleDbCommand
        '创建连接数据源，OleDbConnection
        '给数据集填充数据，OleDbDataAdapter DataSet都可以连接不同的数据源
        MyConn.Close()
        ' Speak is called without the async flag, so the feedback box hides only after the thanks
        ' has been spoken.
        Voice.Speak("感谢你对VIKI系列软件的支持")
        Textopin.Visible = False
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Try
            ' Starts SpProfileMgr.exe from the application folder, minimized; any failure to start
            ' it is swallowed without a message.
            Shell(My.Application.Info.DirectoryPath + "\SpProfileMgr.exe", AppWinStyle.MinimizedFocus)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ListView3.Visible = True
    End Sub
    Private Sub Button16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub



    Private Sub Button10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' The form's TabIndex is set to 1 here, to 2 for two-character words and to 4 when a movie
        ' is chosen.
        Me.TabIndex = 1

        Dim index, i As Integer
        Dim ra As New Random
        listwords.Items.Clear()
        TextBox1.Text = ""
        For i = 0 To 99
            ' Random.Next excludes its upper bound, so this draws rows 0 to Count-1. Draws are
            ' independent, so a word can repeat.
            index = ra.Next(0, MywordDataset.Tables("pintabel").Rows.Count)
            ' Each entry reads chinese*[pin], so a row with pin "ma1" shows as its character
            ' followed by "*[ma1]".
            listwords.Items.Add(MywordDataset.Tables("pintabel").Rows(index)("chinese") & "*" & "[" & MywordDataset.Tables("pintabel").Rows(index)("pin") & "]")

            ' Trim removes the leading space from the first pass: "" & " " & "A" gives " A", which
            ' becomes "A".
            TextBox1.Text = Trim(TextBox1.Text & " " & MywordDataset.Tables("pintabel").Rows(index)("chinese"))
        Next
        ' The table must have at least one row, because Next(0, 0) returns 0 and Rows(0) is then
        ' read. On success recordcount is 100, one item per pass.
        recordcount = listwords.Items.Count

    End Sub

    Private Sub Button16_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Me.TabIndex = 2

        Dim index, i As Integer
        Dim ra As New Random
        Listgrous.Items.Clear()
        TextBox2.Text = ""
        For i = 0 To 99
            ' Same draw rule as the single characters: rows 0 to Count-1, repeats allowed.
            index = ra.Next(0, Mdoubleywords.Tables("doubelwords").Rows.Count)
            Listgrous.Items.Add(Mdoubleywords.Tables("doubelwords").Rows(index)("chinese") & "*" & "[" & Mdoubleywords.Tables("doubelwords").Rows(index)("pin") & "]")

            TextBox2.Text = Trim(TextBox2.Text & " " & Mdoubleywords.Tables("doubelwords").Rows(index)("chinese"))
        Next
        ' recordcountdoubel ends at 100 in the same way, and doubelwords must not be empty.
        recordcountdoubel = Listgrous.Items.Count

    End Sub


    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Shutdown()
    End Sub


    '关闭系统
    Protected Sub Shutdown()
        ' The tray icon is hidden before exiting so it does not stay in the notification area.
        NotifyIcon1.Visible = False
        Application.Exit()
    End Sub
    Private Sub NotifyIcon1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        NotifyIcon1.Visible = False
        ' Brings the form back from the tray, reversing what Button26_Click does.
        Me.Show()
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        ' Hands the link's LinkData string to the shell, which opens it with the default handler.
        Process.Start(e.Link.LinkData.ToString)
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        addchangelang()
    End Sub

    Private Sub addchangelang()
        Dim city As String = Trim(Combcity.Text)

        Dim myshorthandwords, Mandarn As String

        myshorthandwords = Trim(TextBox3.Text)
        Mandarn = Trim(TextBox4.Text)
        ' Or evaluates all three tests. If any field is blank, a prompt is spoken asynchronously
        ' and nothing is inserted.
        If city = "" Or myshorthandwords = "" Or Mandarn = "" Then
            Voice.Speak("请填写完成的信息", SpeechVoiceSpeakFlags.SVSFlagsAsync)
        Else
            ' Uses the class-level MyConn, and the three placeholders bind in order to city,
            ' mywords and Mandarn.
            Dim cmd As OleDbCommand = New OleDbCommand("insert into changelang(city,mywords,Mandarn) values(?,?,?)", MyConn)
            cmd.Parameters.AddWithValue("city", city)
            cmd.Parameters.AddWithValue("mywords", myshorthandwords)
            cmd.Parameters.AddWithValue("Mandarn", Mandarn)
            Try
                MyConn.Open()
                cmd.ExecuteNonQuery()
                MyConn.Close()
                ' GroupBox18 is shown only after the insert succeeds.
                GroupBox18.Visible = True
            Catch ex As Exception
                ' On failure the error is shown and the connection closed; GroupBox18 stays
                ' hidden.
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "服务器连接错误")
                MyConn.Close()
                Exit Sub
            End Try


        End If


    End Sub
    Private Sub Comselect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Comselect.SelectedIndexChanged
        ' The dataset is cleared first; without this, Fill would append this city's rows to the
        ' previous city's.
        myownwrodsdataset.Clear()
        Dim cout As Integer = 0
        ListBox2.Items.Clear()

        Try
            MyDataAdapter = New OleDbDataAdapter("select * from changelang where city=?", MyConn)
            ' Concatenating "" turns a Nothing selection into an empty string, so the query still
            ' runs and simply matches no city.
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("city", Comselect.SelectedItem & "")
            MyDataAdapter.Fill(myownwrodsdataset, "changelang")
            For cout = 0 To myownwrodsdataset.Tables("changelang").Rows.Count - 1
                ' Shorthand and Mandarin are joined with "→", which ListBox2_SelectedIndexChanged
                ' splits on to recover both parts.
                ListBox2.Items.Add(myownwrodsdataset.Tables("changelang").Rows(cout)("mywords") & "→" & myownwrodsdataset.Tables("changelang").Rows(cout)("Mandarn"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "服务器连接错误")
        End Try
    End Sub


    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        If ListBox2.Items.Count > 0 Then
            ' Index 0 is the dialect shorthand and index 1 the Mandarin text that the recognizer
            ' will listen for.
            zhunayi = Split(ListBox2.SelectedItem, "→")
            Label16.Text = zhunayi(0)
            WordLabel.Text = zhunayi(1) '转化成语音文本

            Label1.Text = ""

            Try


                ' Builds one rule with one transition from the initial state to the end, commits
                ' it into gData, then loads that data into a fresh grammar and activates it, so
                ' only the selected Mandarin phrase is recognized.
                grammar2 = RecoContext.CreateGrammar()


                gRules = grammar2.Rules
                gRule = gRules.Add("greeting", SpeechRuleAttributes.SRATopLevel, 1)
                state = gRule.InitialState


                state.AddWordTransition(Nothing, WordLabel.Text, " ", SpeechGrammarWordType.SGLexical, "", 0, "")

                gData = grammar2.Rules.CommitAndSave(buffer) '提交到语法中
                grammar2 = RecoContext.CreateGrammar()


                grammar2.CmdLoadFromMemory(gData, SpeechLoadOption.SLOStatic)

                grammar2.CmdSetRuleState("greeting", SpeechRuleState.SGDSActive)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            ' Reached when the list is empty, where SelectedItem is Nothing, so the spoken text
            ' starts directly with the notice.
            Voice.Speak(ListBox2.SelectedItem & "暂时还没有方言数据", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            Exit Sub
        End If

    End Sub

    Private Sub Combcity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combcity.SelectedIndexChanged
        ' The entry fields and the save button stay disabled until a city is chosen.
        TextBox3.Enabled = True
        TextBox4.Enabled = True
        Button20.Enabled = True
    End Sub

    Private Sub AddSubDirectory()
        Dim Info() As System.IO.FileInfo
        Dim i As Integer = 0

        ' Only .rmvb files directly inside path are listed. For an empty folder UBound returns -1,
        ' so the loop does not run.
        Dim folder As New System.IO.DirectoryInfo(path)
        Info = folder.GetFiles("*.rmvb")

        For i = 0 To UBound(Info)
            '添加文本
            Listmove.Items.Add(Info(i).Name)
        Next
    End Sub

    Private Sub Listmove_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Listmove.SelectedIndexChanged

        '选择对应的

        Dim srtFile As String

        ' Only the file's extension becomes "srt", whatever its case. path is joined without a
        ' separator, so it must end with one.
        srtFile = path + IO.Path.ChangeExtension(Listmove.SelectedItem.ToString(), "srt")


        Me.TabIndex = 4

        Me.FlashAd.Visible = False
        Dim i As Integer
        Try

            ' A result of 0 means there are no cues, and the movie is neither loaded nor given a
            ' grammar. Each call to SRTFileAnalysis parses the file again, and the third result
            ' becomes moviecont, the upper bound for Bmovnext.
            If SrtParser.SRTFileAnalysis(srtFile) = 0 Then

            Else
                MediaPlayer.URL = path + Listmove.SelectedItem.ToString
                Voice.Speak("本电影共有" & Str(SrtParser.SRTFileAnalysis(srtFile)) & "句")
                moviecont = SrtParser.SRTFileAnalysis(srtFile)
                MediaPlayer.enableContextMenu = False
                MediaPlayer.Visible = True


                grammar2 = RecoContext.CreateGrammar()


                gRules = grammar2.Rules
                gRule = gRules.Add("greeting", SpeechRuleAttributes.SRATopLevel, 1)
                state = gRule.InitialState
                ' Each ListBox3 item is added as a separate transition from the initial state, so
                ' speaking any one of them completes the rule.
                For i = 0 To ListBox3.Items.Count - 1
                    state.AddWordTransition(Nothing, ListBox3.Items(i), " ", SpeechGrammarWordType.SGLexical, "", 0, "")

                Next
                gData = grammar2.Rules.CommitAndSave(buffer) '提交到语法中
                grammar2 = RecoContext.CreateGrammar()


                grammar2.CmdLoadFromMemory(gData, SpeechLoadOption.SLOStatic)

                grammar2.CmdSetRuleState("greeting", SpeechRuleState.SGDSActive)

            End If




        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' s is in milliseconds, so s = 12500 seeks to 12.5 seconds. The stop point is the endtime
    ''' field, set by the caller and checked by Timer1_Tick.
    ''' </summary>
    Public Sub PlayRange(ByVal s As Integer, ByVal en As Integer)

        Timer1.Enabled = True

        MediaPlayer.Ctlcontrols.currentPosition = s / 1000
        MediaPlayer.Ctlcontrols.play()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The position in seconds is scaled to milliseconds; with endtime 15000, the first tick at
        ' or after 15.0 seconds pauses and stops the timer.
        If MediaPlayer.Ctlcontrols.currentPosition * 1000 >= endtime Then
            MediaPlayer.Ctlcontrols.pause()

            Timer1.Enabled = False
        Else

        End If

    End Sub
    Private Sub Bmovnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bmovnext.Click 'next
        Dim str() As String


        Try


            ' _movieIndex runs from 1 to moviecont, and each SRTtitle entry splits on "^" into
            ' start ms, end ms and the subtitle text.
            If _movieIndex < moviecont Then
                _movieIndex = _movieIndex + 1

                str = Split(SrtParser.SRTtitle(_movieIndex), "^")
                ' start and endtime take their string parts by implicit conversion before
                ' PlayRange uses them.
                start = str(0)
                endtime = str(1)
                answers.Text = str(2)
                PlayRange(start, endtime)
            Else
                Voice.Speak("已经学完了，重新选一部吧", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub Bmovpre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bmovpre.Click 'pre

        Dim str() As String

        Try


            ' Stepping back stops at cue 1, the first; slot 0 of SRTtitle is empty.
            If _movieIndex <= 1 Then
                Voice.Speak("再前面就没有了", SpeechVoiceSpeakFlags.SVSFlagsAsync)
            Else
                _movieIndex = _movieIndex - 1
                str = Split(SrtParser.SRTtitle(_movieIndex), "^")
                start = str(0)
                endtime = str(1)
                answers.Text = str(2)
                PlayRange(start, endtime)

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub Web_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles Web.DocumentCompleted
        '搜索关键字当前属性的值
        Dim i As Integer = 0
        ListBox1.Items.Clear()
        ' Only span elements whose text is 25 characters or longer are kept; Len of Nothing is 0,
        ' so empty spans are skipped.
        For i = 0 To Web.Document.GetElementsByTagName("span").Count - 1
            If Len(Web.Document.GetElementsByTagName("span").Item(i).OuterText) < 25 Then

            Else
                ListBox1.Items.Add(Web.Document.GetElementsByTagName("span").Item(i).OuterText)
            End If

        Next

    End Sub


    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click

        Button23.Text = "一共有" & ListBox1.Items.Count & "答案"
        ' Each click saves and speaks one more answer. newsid counts up from its current value,
        ' and the label shows it after the increment, so the first answer reads as number 1.
        If newsid < ListBox1.Items.Count Then
            insertitem(Label1.Text, ListBox1.Items(newsid))
            Voice.Speak(ListBox1.Items(newsid), SpeechVoiceSpeakFlags.SVSFlagsAsync)
            newsid = newsid + 1
            Button23.Text = "第" & newsid & "个答案"
        End If

    End Sub

    Private Sub Voice_EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles Voice.EndStream
        ' When speech ends, recognition is turned back on.
        RecoContext.State = SpeechRecoContextState.SRCS_Enabled

    End Sub


    Private Sub Voice_StartStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles Voice.StartStream
        ' Recognition is turned off while speech plays, so the recognizer does not treat the
        ' synthesized voice as input.
        RecoContext.State = SpeechRecoContextState.SRCS_Disabled
    End Sub

    Private Sub Button18_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        MediaPlayer.Ctlcontrols.pause()

    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        MediaPlayer.Ctlcontrols.stop()

    End Sub

    Private Sub Button25_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        GroupBox18.Visible = True
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click, LinkLabel2.LinkClicked
        ' Hides the window and leaves the tray icon as the way back; NotifyIcon1_Click restores
        ' it.
        Me.Hide()
        NotifyIcon1.Visible = True
        NotifyIcon1.Text = "lorvorio"
    End Sub


End Class
