' Stand-in for one member of Visual Basic's runtime: My.Computer.FileSystem.CopyFile with UI
' options. Mono's Microsoft.VisualBasic hands that overload to CopyDirectory, which fails on a file.
' It copies the file, replacing an existing one, as the shell copy does without confirmation.
Namespace My

    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As New FileSystemStandIn
    End Class

    Friend Class FileSystemStandIn
        Public Sub CopyFile(sourceFileName As String, destinationFileName As String, showUI As FileIO.UIOption, onUserCancel As FileIO.UICancelOption)
            IO.File.Copy(sourceFileName, destinationFileName, True)
        End Sub
    End Class

End Namespace
