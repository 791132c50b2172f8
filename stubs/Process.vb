' Stand-in for Process.Start (System.Diagnostics.Process), compiled only where the build is not on
' Windows. LanceFichier hands the files it wrote, the help and the data dictionary to the system.
' Windows opens a document with the program the desktop gives it; Mono hands a name to the desktop's
' opener only when it finds no such file, and refuses an existing document ("Access denied") and an
' http address ("Cannot find the specified file"). Here an existing file that is not a program, and
' an http address (the update page), are handed to xdg-open, the desktop's opener; anything else
' starts as before. Being in the program's namespace, this class is found before the imported one.
Friend Class Process
    Inherits System.Diagnostics.Process

    Friend Shadows Function Start() As Boolean
        If StartInfo.UseShellExecute AndAlso (StartInfo.FileName.StartsWith("http", StringComparison.Ordinal) OrElse IO.File.Exists(StartInfo.FileName) AndAlso Not StartInfo.FileName.EndsWith(".exe", StringComparison.OrdinalIgnoreCase)) Then
            StartInfo.Arguments = """" & StartInfo.FileName & """"
            StartInfo.FileName = "xdg-open"
        End If
        Return MyBase.Start()
    End Function

End Class
