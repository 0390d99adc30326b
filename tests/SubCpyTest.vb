''' <summary>
''' Checks that SubCpy moves every file whose name contains FileNameKey, from any depth, flat into
''' the output folder. Other files are left behind, and a failed move is counted and logged.
''' </summary>
Public Class SubCpyTest
    <Fact>
    Public Sub MovesKeywordFilesOutOfSubfoldersAndCountsFailures()
        Dim inDir As String = Dialogs.NewDir(), outDir As String = Dialogs.NewDir()
        Dialogs.Touch(IO.Path.Combine(inDir, "a_key.txt"))
        Dialogs.Touch(IO.Path.Combine(inDir, "sub", "b_key.txt"))
        Dialogs.Touch(IO.Path.Combine(inDir, "sub", "deep", "c_key.txt"))
        Dialogs.Touch(IO.Path.Combine(inDir, "sub", "other.txt"))
        Dialogs.Touch(IO.Path.Combine(inDir, "sub", "bad_key.txt"))
        ' A folder named bad_key.txt in the output blocks that move, which gives the one expected
        ' error.
        IO.Directory.CreateDirectory(IO.Path.Combine(outDir, "bad_key.txt"))
        Using f As New SubCpy, d As New Dialogs(Nothing, DialogResult.Yes)
            f.Show()
            f.txtIn.Text = inDir
            f.txtOut.Text = outDir
            f.FileNameKey.Text = "key"
            f.Command1.PerformClick()
            Assert.Contains("処理エラー発生件数　　：1", d.Texts.Last())
        End Using
        For Each name As String In {"a_key.txt", "b_key.txt", "c_key.txt"}
            Assert.True(IO.File.Exists(IO.Path.Combine(outDir, name)), name)
        Next
        Assert.False(IO.File.Exists(IO.Path.Combine(inDir, "sub", "deep", "c_key.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(inDir, "sub", "other.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(inDir, "sub", "bad_key.txt")))
        Assert.False(IO.File.Exists(IO.Path.Combine(outDir, "other.txt")))
        ' The failure is logged in today's ErrorLog as ErrorCopy, a tab and the source path, and
        ' the source file stays in place.
        Assert.Contains("ErrorCopy" & vbTab & IO.Path.Combine(inDir, "sub", "bad_key.txt"), Dialogs.LogText("ErrorLog"))
    End Sub
End Class
