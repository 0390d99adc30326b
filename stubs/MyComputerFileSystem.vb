' Stand-in for one member that fails under Mono: Mono's My.Computer.FileSystem.CopyFile(source,
' destination, UIOption, UICancelOption) calls CopyDirectory and throws DirectoryNotFoundException for
' every file. This part shadows My.Computer.FileSystem with an object whose CopyFile and MoveFile, the
' two members the program calls, hand on to Microsoft.VisualBasic.FileIO.FileSystem, which works here.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As New FileSystemStandIn
    End Class

    Friend Class FileSystemStandIn
        Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String, ByVal showUI As FileIO.UIOption, ByVal onUserCancel As FileIO.UICancelOption)
            FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName, showUI, onUserCancel)
        End Sub

        Public Sub MoveFile(ByVal sourceFileName As String, ByVal destinationFileName As String, ByVal showUI As FileIO.UIOption, ByVal onUserCancel As FileIO.UICancelOption)
            FileIO.FileSystem.MoveFile(sourceFileName, destinationFileName, showUI, onUserCancel)
        End Sub
    End Class
End Namespace
