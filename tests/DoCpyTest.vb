''' <summary>
''' Runs AuthorOne twice in copy mode, first for files and then for folders. It checks that DoCpy
''' copies both kinds of row, nested subfolders included, while every original stays in the input
''' folder.
''' </summary>
Public Class DoCpyTest
    <Fact>
    Public Sub CopyModeCopiesFileAndFolderRowsAndKeepsOriginals()
        Dim inDir As String = Dialogs.NewDir(), outDir As String = Dialogs.NewDir()
        Dialogs.Touch(IO.Path.Combine(inDir, "[Ann] a.txt"))
        Dialogs.Touch(IO.Path.Combine(inDir, "[Ann] x", "sub", "f.txt"))
        AuthorOneTest.Run(inDir, outDir, False, False)
        AuthorOneTest.Run(inDir, outDir, True, False)
        Assert.True(IO.File.Exists(IO.Path.Combine(outDir, "Ann", "[Ann] a.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(outDir, "Ann", "[Ann] x", "sub", "f.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(inDir, "[Ann] a.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(inDir, "[Ann] x", "sub", "f.txt")))
    End Sub
End Class
