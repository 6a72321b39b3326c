' Stand-in for the Windows shell opening an address (Process.Start with a web address): Mono's own
' shell execution can't open one here, so the address is handed to xdg-open. It stands in for
' System.Diagnostics.Process only in the program's own namespace.
Friend NotInheritable Class Process

    Public Shared Function Start(fileName As String) As Diagnostics.Process
        Return Diagnostics.Process.Start(New ProcessStartInfo("xdg-open", """" & fileName & """") With {.UseShellExecute = False})
    End Function

End Class

' Stand-in for VB's Shell in the program's own namespace: Mono's can't read a Windows command line.
' As on Windows, the shortest run of words from the left that names a file is the program (a drive
' such as c: is the folder of that name in the working folder) and the rest its arguments.
Friend Module WindowsShell

    Public Function Shell(PathName As String, Style As AppWinStyle) As Integer
        Dim words() As String = PathName.Split(" "c)
        For count As Integer = 1 To words.Length
            Dim program As String = String.Join(" ", words, 0, count).Replace("\", "/")
            If IO.File.Exists(program) Then
                Return Diagnostics.Process.Start(New ProcessStartInfo(program, String.Join(" ", words, count, words.Length - count)) With {.UseShellExecute = False}).Id
            End If
        Next
        Throw New IO.FileNotFoundException("File not found", PathName)
    End Function

End Module
