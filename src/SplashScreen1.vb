Partial Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim fn, lines As String

        fn = My.Application.Info.DirectoryPath + "\server.dat"

        ' Each line of the file becomes one item; the file needs at least one line, because index
        ' 0 is selected right after the loop.
        FileOpen(1, fn, OpenMode.Input)
        While Not EOF(1)
            lines = LineInput(1)
            Me.serverip.Items.Add(lines)

        End While
        FileClose(1)
        ' Selecting index 0 raises SelectedIndexChanged, so ConnStr is already built before any
        ' connect attempt.
        Me.serverip.SelectedIndex = 0


        '将“系统”标题重置为应用程序标题
        If (My.Application.Info.Title <> "") Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            '如果 AssemblyInfo 标题为空，使用程序名
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        '版本设置为应用程序的主要和次要版本。
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        '复制品的信息“附录”在启动表单更新运行时
        '  在版权的特性可以改变所需的信息中包含。
        Copyright.Text = My.Application.Info.Copyright

    End Sub
    Private Sub serverip_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles serverip.SelectedIndexChanged
        serverid = CStr(Me.serverip.SelectedItem)
        ConnStr = "Provider=SQLOLEDB.1;Password=YOUR_DB_PASSWORD;User ID=speechasr;Initial Catalog=sqlspeechasr;Data Source=" + serverid + ";timeout=10"

    End Sub


    Private Sub connetion()

        Me.Button1.Enabled = False
        Me.Button2.Enabled = False
        serverip.Enabled = False
        Version.Text = "服务器连接中..."
        ' AndAlso runs the database check only when the network test returns True.
        If nettest.nettests() = True AndAlso nettest.ShowOleDbException() = True Then
            Version.Text = "服务器连接成功"
            Me.Visible = False
            Try
                My.Forms.VIKImain.Show()
            Catch ep As Exception
                MsgBox(ep.Message)
            End Try
        Else
            Version.Text = "服务器连接失败"
            ' Both buttons are shown again so the user can reveal the server list with Button1 and
            ' retry with Button2.
            Me.Button1.Visible = True
            Me.Button2.Visible = True
            Me.Button1.Enabled = True
            Me.Button2.Enabled = True
            serverip.Enabled = True

        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' This only reveals the list; no connection is made until Button2 is clicked.
        serverip.Visible = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call connetion()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Application.Exit()
    End Sub

    Private Sub SplashScreen1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, &H112, &HF012, 0)
    End Sub

End Class
