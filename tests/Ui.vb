Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports MySqlConnector

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The program's forms live on one thread with a message loop, as in the program. Message boxes are
' closed as they open and their texts kept; what the voice says is read from standard output; the
' text microphone is a file of the tests' own.
Public Module Ui
    Public ReadOnly Microphone As String = Path.Combine(Path.GetTempPath(), "almelin-tests-microphone.txt")
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly speech As New StringWriter
    Private host As Control
    Private main As VIKImain

    Private Sub Start()
        Environment.SetEnvironmentVariable("ALMELIN_MICROPHONE", Microphone)
        File.WriteAllText(Microphone, "")
        Directory.CreateDirectory("c:")
        Directory.CreateDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "movies"))
        Console.SetOut(TextWriter.Synchronized(speech))
        Dim ready As New ManualResetEvent(False)
        Dim loop_ As New Thread(Sub()
                                    host = New Control
                                    Dim handle = host.Handle
                                    Dim closer As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
                                    AddHandler closer.Tick, AddressOf CloseMessageBoxes
                                    ready.Set()
                                    Application.Run()
                                End Sub)
        loop_.SetApartmentState(ApartmentState.STA)
        loop_.IsBackground = True
        loop_.Start()
        ready.WaitOne()
    End Sub

    Private Sub CloseMessageBoxes(sender As Object, e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
            SyncLock Messages
                Messages.Add(box.Text & ": " & CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
            End SyncLock
            box.Close()
        Next
    End Sub

    Public Function Run(Of T)(work As Func(Of T)) As T
        SyncLock Messages
            If host Is Nothing Then Start()
        End SyncLock
        Return CType(host.Invoke(work), T)
    End Function

    Public Sub Act(work As Action)
        Run(Function()
                work()
                Return True
            End Function)
    End Sub

    ' Waits, with the message loop running, until the condition holds on the forms' thread.
    Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 20) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do
            If Run(condition) Then Return True
            Thread.Sleep(50)
        Loop While Now < deadline
        Return False
    End Function

    ' Lets the message loop run for a while, for things that must not happen.
    Public Sub Pause(Optional milliseconds As Integer = 800)
        Thread.Sleep(milliseconds)
        Act(Sub() Application.DoEvents())
    End Sub

    Public Function Spoken() As String()
        Return Split(speech.ToString().Replace(vbCr, ""), vbLf)
    End Function

    ' Where the next thing the voice says will stand in Spoken.
    Public Function NextSpoken() As Integer
        Return Spoken().Length - 1
    End Function

    ' Whether the voice said the text after the mark.
    Public Function Said(text As String, Optional mark As Integer = 0) As Boolean
        Return WaitFor(Function() Spoken().Skip(mark).Contains(text))
    End Function

    Public Function Message(part As String) As Boolean
        Return WaitFor(Function()
                           SyncLock Messages
                               Return Messages.Any(Function(m) m.Contains(part))
                           End SyncLock
                       End Function)
    End Function

    ' An utterance: a line appended to the text microphone.
    Public Sub Say(text As String)
        File.AppendAllText(Microphone, text & vbLf)
    End Sub

    ' The main window, opened from the login form as the program opens it.
    Public Function Login() As VIKImain
        If main Is Nothing Then
            Act(Sub()
                    Global.almelin.My.Forms.SplashScreen1.Show()
                    Global.almelin.My.Forms.SplashScreen1.Button2.PerformClick()
                End Sub)
            Assert.True(WaitFor(Function() Global.almelin.My.Forms.VIKImain.Visible))
            main = Run(Function() Global.almelin.My.Forms.VIKImain)
        End If
        Return main
    End Function

    ' A main window of its own, for a test that needs its counters from the start.
    Public Function Fresh() As VIKImain
        Login()
        Return Run(Function()
                       Dim window As New VIKImain
                       window.Show()
                       Return window
                   End Function)
    End Function

    ' Lets a fresh window go, with the voice and the recogniser it listens to.
    Public Sub Done(window As VIKImain)
        Act(Sub()
                window.Voice = Nothing
                window.RecoContext = Nothing
                window.Dispose()
            End Sub)
    End Sub

    Public Sub Show(window As VIKImain, tab As String)
        Act(Sub() window.TabControl1.SelectedTab = window.TabControl1.TabPages.Cast(Of TabPage).First(Function(page) page.Text = tab))
    End Sub

    ' Raises an event as the control does when the user acts on it.
    Public Sub Raise(control As Object, method As String, e As EventArgs)
        Act(Sub() control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, New Object() {e}))
    End Sub

    Public Sub ClickLink(link As LinkLabel)
        Raise(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
    End Sub

    Public Function Query(sql As String, ParamArray values() As Object) As Object
        Using connection As New MySqlConnection("Server=127.0.0.1;Database=sqlspeechasr;User ID=speechasr;Password=YOUR_DB_PASSWORD;CharacterSet=utf8mb4")
            connection.Open()
            Dim command As New MySqlCommand(sql, connection)
            For Each value As Object In values
                command.Parameters.AddWithValue("", value)
            Next
            Return command.ExecuteScalar()
        End Using
    End Function
End Module
