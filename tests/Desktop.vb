Imports System.Threading

' The program started as a user starts it, on a display of its own, and driven with xdotool: for
' the jobs that end the program.
Public Class Desktop
    Implements IDisposable

    ''' <summary>
    ''' The X display name: a colon plus the number Xvfb prints. It is passed to the program and to
    ''' every tool run.
    ''' </summary>
    Private ReadOnly display As String
    Private ReadOnly server As Diagnostics.Process
    Public ReadOnly Program As Diagnostics.Process
    ''' <summary>
    ''' Gathers the error output of Xvfb and of the program, so Find can report it when the program
    ''' has ended.
    ''' </summary>
    Private ReadOnly errors As New Text.StringBuilder

    Public Sub New()
        ' -displayfd 1 makes Xvfb choose a free display and write its number to standard output.
        ' -noreset keeps the server from resetting when its last client leaves.
        server = Diagnostics.Process.Start(New ProcessStartInfo("Xvfb", "-displayfd 1 -noreset -screen 0 1280x1024x24") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        AddHandler server.ErrorDataReceived, Sub(sender, e) errors.AppendLine("Xvfb: " & e.Data)
        server.BeginErrorReadLine()
        ' ReadLine waits until Xvfb has printed the number, so the program is started only once
        ' the display is known.
        display = ":" & server.StandardOutput.ReadLine()
        Dim start As New ProcessStartInfo("mono", "almelin.exe") With {.UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .RedirectStandardError = True}
        start.EnvironmentVariables("DISPLAY") = display
        ' MONO_IOMAP=all makes Mono map Windows-style paths and letter case in the program's file
        ' access.
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Program = Diagnostics.Process.Start(start)
        AddHandler Program.ErrorDataReceived, Sub(sender, e) errors.AppendLine(e.Data)
        Program.BeginErrorReadLine()
    End Sub

    ' Where the window of the control whose text is given stands on the screen, once it is there.
    Public Function Find(text As String) As Rectangle
        Dim line As String = Nothing
        ' Polls the xwininfo window tree for up to 30 seconds for a line holding the text in
        ' double quotes, as window names appear there. On timeout the message adds the program's
        ' error output if it has exited.
        Assert.True(SpinWait.SpinUntil(Function()
                                           line = Split(Tool("xwininfo", "-root -tree"), vbLf).FirstOrDefault(Function(l) l.Contains("""" & text & """"))
                                           Return line IsNot Nothing
                                       End Function, 30000), text & If(Program.HasExited, " (the program ended: " & errors.ToString() & ")", ""))
        ' The last two fields give size and absolute position. For example, 120x30+5+6 splits into
        ' 120, 30, 5 and 6, and +300+200 splits into an empty string, 300 and 200. Together they
        ' give Rectangle(300, 200, 120, 30).
        Dim fields() As String = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Dim size() As String = fields(fields.Length - 2).Split("x"c, "+"c)
        Dim origin() As String = fields(fields.Length - 1).Split("+"c)
        Return New Rectangle(CInt(origin(1)), CInt(origin(2)), CInt(size(0)), CInt(size(1)))
    End Function

    Public Sub Click(text As String)
        Dim window As Rectangle = Find(text)
        ' Clicks the window's centre with integer halves: X 300 and width 120 give 360.
        Click(New Point(window.X + window.Width \ 2, window.Y + window.Height \ 2))
    End Sub

    Public Sub Click(at As Point)
        Tool("xdotool", "mousemove " & at.X & " " & at.Y & " click 1")
        ' Each click and key press is followed by a pause, so the program can handle the event
        ' before the caller looks again.
        Thread.Sleep(500)
    End Sub

    Public Sub Key(name As String)
        Tool("xdotool", "key " & name)
        Thread.Sleep(300)
    End Sub

    ''' <summary>
    ''' Waits for the login form's version label, pauses a second, clicks 登陆服务器, then waits for the
    ''' main window's 单音节练习 tab.
    ''' </summary>
    Public Sub Login()
        Find("版本 1.00")
        Thread.Sleep(1000)
        Click("登陆服务器")
        Find("单音节练习")
    End Sub

    Private Function Tool(name As String, arguments As String) As String
        Dim start As New ProcessStartInfo(name, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        start.EnvironmentVariables("DISPLAY") = display
        Using run As Diagnostics.Process = Diagnostics.Process.Start(start)
            ' All output is read before WaitForExit, so the call returns the whole xwininfo
            ' listing.
            Dim output As String = run.StandardOutput.ReadToEnd()
            run.WaitForExit()
            Return output
        End Using
    End Function

    ''' <summary>
    ''' Kills the program only if it is still running, then sends kill's default signal to Xvfb and
    ''' waits for it to end.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Program.HasExited Then Program.Kill()
        Diagnostics.Process.Start("kill", server.Id.ToString()).WaitForExit()
        server.WaitForExit()
    End Sub
End Class
