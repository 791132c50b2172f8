' Stand-in for Visual Basic's ChDrive (Microsoft.VisualBasic.FileSystem.ChDrive), compiled only
' where the build is not on Windows. Mono's run-time library refuses every drive there with
' "Argument 'Drive' is not a valid value", so Modul.Main stops on its first line. Such a system
' has one file tree and no drives: the current drive is always the root, and there is nothing to
' change. Being in the program's namespace, this module is found before the imported one.
Friend Module ChDriveStandIn

    Friend Sub ChDrive(ByVal Drive As String)
    End Sub

End Module
