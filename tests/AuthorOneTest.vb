''' <summary>
''' Checks AuthorOne sorting in file mode and in folder mode. The text between the square brackets
''' picks the output subfolder. The modal DoCpy is driven from the Dialogs callback.
''' </summary>
Public Class AuthorOneTest
    ''' <summary>Runs AuthorOne and the DoCpy it opens, in move or copy mode; returns the listed rows.</summary>
    Friend Shared Function Run(ByVal inDir As String, ByVal outDir As String, ByVal dirs As Boolean, ByVal move As Boolean) As List(Of String)
        Dim listed As List(Of String) = Nothing
        Using f As New AuthorOne, d As New Dialogs(Sub(o)
                                                      listed = Dialogs.Rows(o)
                                                      CType(o, DoCpy).Check2.Checked = Not move
                                                      CType(o, DoCpy).Button1.PerformClick()
                                                  End Sub)
            f.Show()
            f.txtIn.Text = inDir
            f.txtOut.Text = outDir
            f.DirCheck.Checked = dirs
            f.Command1.PerformClick()
            Assert.Contains("処理エラー発生件数　　：0", d.Texts.Last())
        End Using
        Return listed
    End Function

    <Fact>
    Public Sub FilesGoToTheirBracketNameFolders()
        Dim inDir As String = Dialogs.NewDir(), outDir As String = Dialogs.NewDir()
        ' plain.txt has no brackets and [] d.txt has an empty name between them, so neither is
        ' listed and plain.txt stays where it is.
        For Each name As String In {"[Ann] a.txt", "[Ann] b.txt", "[Bob] c.txt", "plain.txt", "[] d.txt"}
            Dialogs.Touch(IO.Path.Combine(inDir, name))
        Next
        Dim listed As List(Of String) = Run(inDir, outDir, False, True)
        ' Rows read as name>folder>kind, with kind 0 for a file.
        Assert.Equivalent({"[Ann] a.txt>Ann>0", "[Ann] b.txt>Ann>0", "[Bob] c.txt>Bob>0"}, listed)
        Assert.True(IO.File.Exists(IO.Path.Combine(outDir, "Ann", "[Ann] a.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(outDir, "Ann", "[Ann] b.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(outDir, "Bob", "[Bob] c.txt")))
        Assert.False(IO.File.Exists(IO.Path.Combine(inDir, "[Ann] a.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(inDir, "plain.txt")))
    End Sub

    <Fact>
    Public Sub FoldersMoveTheirContentUnderTheNameFolder()
        ' 入力フォルダ自身のパスにあるキーはフォルダ名に使わない
        Dim inDir As String = IO.Path.Combine(Dialogs.NewDir(), "[DL]", "in"), outDir As String = Dialogs.NewDir()
        Dialogs.Touch(IO.Path.Combine(inDir, "[Ann] x", "f.txt"))
        Dialogs.Touch(IO.Path.Combine(inDir, "[Ann] y.txt"))
        Dim listed As List(Of String) = Run(inDir, outDir, True, True)
        Assert.Equal({"[Ann] x>Ann>1"}, listed)
        Assert.True(IO.File.Exists(IO.Path.Combine(outDir, "Ann", "[Ann] x", "f.txt")))
        Assert.False(IO.File.Exists(IO.Path.Combine(inDir, "[Ann] x", "f.txt")))
    End Sub
End Class
