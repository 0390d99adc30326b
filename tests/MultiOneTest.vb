''' <summary>
''' Checks MultiOne, which gathers files whose names end in the EndKey text into a folder named from
''' the part before the last space. It also checks the DoCpy that then moves the listed rows.
''' </summary>
Public Class MultiOneTest
    <Fact>
    Public Sub ListsSetsAndDoCpyMovesTickedRows()
        Dim inDir As String = Dialogs.NewDir(), outDir As String = Dialogs.NewDir()
        For Each name As String In {"[Ann] Song 1.txt", "[Ann] Song 2.txt", "Other 1.txt", "[Ann] 1.txt"}
            Dialogs.Touch(IO.Path.Combine(inDir, name))
        Next
        Dim listed As List(Of String) = Nothing
        Using f As New MultiOne, d As New Dialogs(Sub(o)
                                                     listed = Dialogs.Rows(o)
                                                     CType(o, DoCpy).Check2.Checked = False
                                                     CType(o, DoCpy).Button1.PerformClick()
                                                 End Sub)
            f.Show()
            f.txtIn.Text = inDir
            f.txtOut.Text = outDir
            f.EndKey.Text = "1"
            f.Command1.PerformClick()
            ' Of the four files, only [Ann] Song 1.txt is listed and moved, so the summary counts
            ' one.
            Assert.Contains("移動ファイル件数　　　：1", d.Texts.Last())
        End Using
        Assert.Equal({"[Ann] Song 1.txt>[Ann] Song>0"}, listed)
        Assert.True(IO.File.Exists(IO.Path.Combine(outDir, "[Ann] Song", "[Ann] Song 1.txt")))
        Assert.False(IO.File.Exists(IO.Path.Combine(inDir, "[Ann] Song 1.txt")))
    End Sub

    <Fact>
    Public Sub KeyRules()
        Dim inDir As String = Dialogs.NewDir()
        For Each name As String In {"[Ann] Song 1.txt", "Other 1.txt", "[Ann] 1.txt", "x1.txt", "a b] 1.txt"}
            Dialogs.Touch(IO.Path.Combine(inDir, name))
        Next
        Dim listed As List(Of String) = Nothing
        Using f As New MultiOne, d As New Dialogs(Sub(o)
                                                     listed = Dialogs.Rows(o)
                                                     ' Button2 is clicked instead of Button1, and the
                                                     ' second run lists the same files again, so nothing
                                                     ' was moved between the two runs.
                                                     CType(o, DoCpy).Button2.PerformClick()
                                                 End Sub)
            f.Show()
            f.txtIn.Text = inDir
            f.txtOut.Text = inDir
            f.EndKey.Text = "1"
            ' 左キーなし: 先頭から最終スペースまで。右キーが最終スペースの左ならスルー
            f.LeftKgr.Text = ""
            f.Command1.PerformClick()
            Assert.Equivalent({"Other 1.txt>Other>0", "[Ann] Song 1.txt>[Ann] Song>0"}, listed)
            ' ファイルが一つでもフォルダ作成: 右キーの時は名前全体
            CType(f.Controls("FileCheck"), CheckBox).Checked = True
            f.Command1.PerformClick()
            Assert.Equivalent({"Other 1.txt>Other>0", "[Ann] 1.txt>[Ann] 1>0", "[Ann] Song 1.txt>[Ann] Song>0", "a b] 1.txt>a b] 1>0"}, listed)
        End Using
    End Sub
End Class
