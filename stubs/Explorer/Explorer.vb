' Stands in for Windows Explorer, which the program starts with Shell("explorer.exe <path>") to open a
' job's file or a folder (fJobFiles, fSettings, cDatabase): PLAIN STAND-IN (a host program). It shows
' nothing: it says what it opens, a line "time<TAB>path" on its output and appended to explorer.log in
' the temp folder (/tmp/explorer.log). A path that isn't there is told on its error output (exit 1).
' Shell finds it in the current folder or on PATH (README: the start puts the program's folder on PATH).

Friend Module Explorer
    Function Main(ByVal args As String()) As Integer
        ' cDatabase passes the path unquoted: its parts, spaces and all, are the one path.
        Dim sPath As String = String.Join(" ", args)
        If Not File.Exists(sPath) AndAlso Not Directory.Exists(sPath) Then
            Console.Error.WriteLine("explorer: no such file or folder: " & sPath)
            Return 1
        End If
        Dim sLine As String = Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & Path.GetFullPath(sPath)
        Console.WriteLine(sLine)
        File.AppendAllText(Path.Combine(Path.GetTempPath(), "explorer.log"), sLine & vbLf)
        Return 0
    End Function
End Module
