''' <summary>
''' Checks AllCpy end to end on temporary folders. In move mode and in copy mode, files from
''' subfolders are carried into the output folder too. A file already present at the destination is
''' not overwritten. The folder checks stop, fill in or create the output folder depending on the
''' answers given. Dialogs answers the message boxes in order and keeps their texts, and the summary
''' is the last text.
''' </summary>
Public Class AllCpyTest
    <Fact>
    Public Sub MoveModeMovesAllAndSkipsExisting()
        Dim inDir As String = Dialogs.NewDir(), outDir As String = Dialogs.NewDir()
        Dialogs.Touch(IO.Path.Combine(inDir, "a.txt"))
        Dialogs.Touch(IO.Path.Combine(inDir, "sub", "b.txt"))
        Dialogs.Touch(IO.Path.Combine(inDir, "c.txt"))
        ' A same-named file already in the output makes c.txt the skip case: it must stay in the
        ' input folder and keep its old content.
        IO.File.WriteAllText(IO.Path.Combine(outDir, "c.txt"), "old")
        ' The single Yes goes to the first message box, and every later box, including the
        ' summary, gets OK.
        Using f As New AllCpy, d As New Dialogs(Nothing, DialogResult.Yes)
            f.Show()
            f.txtIn.Text = inDir
            f.txtOut.Text = outDir
            f.Check2.Checked = False
            f.Command1.PerformClick()
            Assert.Contains("移動処理完了", d.Texts.Last())
            Assert.Contains("処理エラー発生件数　　：0", d.Texts.Last())
        End Using
        Assert.True(IO.File.Exists(IO.Path.Combine(outDir, "a.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(outDir, "sub", "b.txt")))
        Assert.False(IO.File.Exists(IO.Path.Combine(inDir, "a.txt")))
        Assert.False(IO.File.Exists(IO.Path.Combine(inDir, "sub", "b.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(inDir, "c.txt")))
        Assert.Equal("old", IO.File.ReadAllText(IO.Path.Combine(outDir, "c.txt")))
        ' Log lines are an action word, a tab and the source path, and Through marks the skipped
        ' file.
        Assert.Contains("Through" & vbTab & IO.Path.Combine(inDir, "c.txt"), Dialogs.LogText("Log"))
        Assert.Contains("Move" & vbTab & IO.Path.Combine(inDir, "a.txt"), Dialogs.LogText("Log"))
    End Sub

    <Fact>
    Public Sub CopyModeKeepsOriginalsAndSkipsExisting()
        Dim inDir As String = Dialogs.NewDir(), outDir As String = Dialogs.NewDir()
        Dialogs.Touch(IO.Path.Combine(inDir, "a.txt"))
        Dialogs.Touch(IO.Path.Combine(inDir, "sub", "b.txt"))
        IO.File.WriteAllText(IO.Path.Combine(outDir, "a.txt"), "old")
        Using f As New AllCpy, d As New Dialogs(Nothing, DialogResult.Yes)
            f.Show()
            f.txtIn.Text = inDir
            f.txtOut.Text = outDir
            ' Check2 is left at its designer value, and this test relies on that value meaning
            ' copy mode.
            f.Command1.PerformClick()
            Assert.Contains("コピー処理完了", d.Texts.Last())
            Assert.Contains("処理エラー発生件数　　：0", d.Texts.Last())
        End Using
        ' Touch writes each file's own name as its content, so this proves the right file was
        ' copied into the matching subfolder.
        Assert.Equal("b.txt", IO.File.ReadAllText(IO.Path.Combine(outDir, "sub", "b.txt")))
        Assert.Equal("old", IO.File.ReadAllText(IO.Path.Combine(outDir, "a.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(inDir, "a.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(inDir, "sub", "b.txt")))
    End Sub

    <Fact>
    Public Sub FolderCheckStopsOrFillsOrCreates()
        Dim inDir As String = Dialogs.NewDir(), outDir As String = Dialogs.NewDir()
        Using f As New AllCpy
            f.Show()
            f.Check2.Checked = False
            ' 入力フォルダなし: 中止
            f.txtIn.Text = IO.Path.Combine(inDir, "none")
            f.txtOut.Text = IO.Path.Combine(outDir, "out1")
            Using d As New Dialogs(Nothing, DialogResult.Yes)
                f.Command1.PerformClick()
                Assert.Contains("入力フォルダが存在しない", d.Texts.Last())
            End Using
            ' The run stops before anything is created, so out1 must not exist afterwards.
            Assert.False(IO.Directory.Exists(f.txtOut.Text))
            ' 出力フォルダ空欄: Yes で入力フォルダを使う
            f.txtIn.Text = inDir
            f.txtOut.Text = ""
            ' A blank output box adds a prompt, so two answers are queued. Afterwards the output
            ' box holds the input path.
            Using d As New Dialogs(Nothing, DialogResult.Yes, DialogResult.Yes)
                f.Command1.PerformClick()
            End Using
            Assert.Equal(inDir, f.txtOut.Text)
            ' 出力フォルダなし: Yes で作成、No で中止
            f.txtOut.Text = IO.Path.Combine(outDir, "out2")
            Using d As New Dialogs(Nothing, DialogResult.Yes, DialogResult.Yes)
                f.Command1.PerformClick()
            End Using
            Assert.True(IO.Directory.Exists(f.txtOut.Text))
            f.txtOut.Text = IO.Path.Combine(outDir, "out3")
            ' The second answer declines creating out3, so the run ends with this message and no
            ' folder is made.
            Using d As New Dialogs(Nothing, DialogResult.Yes, DialogResult.No)
                f.Command1.PerformClick()
                Assert.Equal("処理を終了します", d.Texts.Last())
            End Using
            Assert.False(IO.Directory.Exists(f.txtOut.Text))
        End Using
    End Sub
End Class
