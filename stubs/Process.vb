' Stand-in for Process.Start, compiled in only off Windows: Mono's shell execute fails here to open
' a web address, so Start hands the address to xdg-open, which opens it in the system's browser.
Friend Class Process
    Public Shared Function Start(ByVal fileName As String) As System.Diagnostics.Process
        Return System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("xdg-open", fileName) With {.UseShellExecute = False})
    End Function
End Class
