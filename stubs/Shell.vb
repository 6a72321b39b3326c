' Stand-in for the Windows shell opening an address (Process.Start with a web address): Mono's own
' shell execution can't open one here, so the address is handed to xdg-open. It stands in for
' System.Diagnostics.Process only in the program's own namespace.
Friend NotInheritable Class Process

    Public Shared Function Start(fileName As String) As Diagnostics.Process
        Return Diagnostics.Process.Start(New ProcessStartInfo("xdg-open", """" & fileName & """") With {.UseShellExecute = False})
    End Function

End Class
