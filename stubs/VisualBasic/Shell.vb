' Stand-in for one member of Microsoft.VisualBasic, Interaction.Shell, which the update job needs:
' Mono's looks for a program named without its folder only on PATH, where Windows looks in the
' current folder first, and a program started by a path with backslashes does not find its .config.
' This one names the current folder and turns backslashes into slashes, then hands on to Mono's.
Module Shell_Stand_In
    Public Function Shell(ByVal PathName As String) As Integer
        Return Interaction.Shell(IO.Path.Combine(CurDir(), PathName.Replace("\", "/")))
    End Function
End Module
