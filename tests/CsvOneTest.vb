''' <summary>
''' Checks CsvOne. The name table is written into the output folder as UTF-8 without a byte order
''' mark, and CsvOne runs in move mode. The listed rows show which table rows matched which files or
''' folders, either by containment or by exact name.
''' </summary>
Public Class CsvOneTest
    ''' <summary>Writes the table, runs CsvOne and the DoCpy it opens (move mode); returns the listed rows and the message texts.</summary>
    Private Shared Function Run(ByVal inDir As String, ByVal outDir As String, ByVal table As String, ByVal perfect As Boolean, ByVal dirs As Boolean, ByRef texts As List(Of String)) As List(Of String)
        Dim csv As String = IO.Path.Combine(outDir, "table.csv")
        ' Passing Nothing writes no file, which leaves the path missing for the failure test.
        If table IsNot Nothing Then IO.File.WriteAllText(csv, table, New Text.UTF8Encoding(False))
        Dim listed As List(Of String) = Nothing
        Using f As New CsvOne, d As New Dialogs(Sub(o)
                                                   listed = Dialogs.Rows(o)
                                                   CType(o, DoCpy).Check2.Checked = False
                                                   CType(o, DoCpy).Button1.PerformClick()
                                               End Sub)
            f.Show()
            f.txtIn.Text = inDir
            f.txtOut.Text = outDir
            f.CsvPath.Text = csv
            f.PerfectCheck.Checked = perfect
            f.DirCheck.Checked = dirs
            f.Command1.PerformClick()
            texts = d.Texts
        End Using
        Return listed
    End Function

    <Fact>
    Public Sub ContainedNamesMoveToTheirTableFolders()
        Dim inDir As String = Dialogs.NewDir(), outDir As String = Dialogs.NewDir()
        For Each name As String In {"x Ann y.txt", "Bob.txt", "Carl.txt", "Dan.txt", "Eve.txt"}
            Dialogs.Touch(IO.Path.Combine(inDir, name))
        Next
        Dim texts As List(Of String) = Nothing
        ' Only the Ann and Bob rows have two columns with a destination. Carl, the empty Dan
        ' destination and the three-column Eve row produce no rows, and Ann matches because it is
        ' contained in x Ann y.txt.
        Dim listed As List(Of String) = Run(inDir, outDir, "Ann,AnnDir" & vbLf & "Bob,BobDir" & vbLf & "Carl" & vbLf & "Dan," & vbLf & "Eve,x,y" & vbLf, False, False, texts)
        Assert.Equivalent({"x Ann y.txt>AnnDir>0", "Bob.txt>BobDir>0"}, listed)
        Assert.Contains("処理エラー発生件数　　：0", texts.Last())
        Assert.True(IO.File.Exists(IO.Path.Combine(outDir, "AnnDir", "x Ann y.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(outDir, "BobDir", "Bob.txt")))
        Assert.False(IO.File.Exists(IO.Path.Combine(inDir, "Bob.txt")))
    End Sub

    <Fact>
    Public Sub ExactNamesListFilesOrFoldersAlone()
        Dim inDir As String = Dialogs.NewDir(), outDir As String = Dialogs.NewDir()
        For Each name As String In {"Bob.txt", "xBob.txt", "Bob.txt.bak", "Ann", "Ann 2"}
            ' Path.Combine drops the empty last part, so the Bob names become files while the Ann
            ' names become folders holding f.txt.
            Dialogs.Touch(IO.Path.Combine(inDir, name, If(name.StartsWith("Ann"), "f.txt", "")))
        Next
        Dim texts As List(Of String) = Nothing
        Dim table As String = "Bob.txt,BobDir" & vbLf & "Ann,AnnDir" & vbLf
        ' Exact matching in file mode lists Bob.txt but not xBob.txt or Bob.txt.bak.
        Assert.Equal({"Bob.txt>BobDir>0"}, Run(inDir, outDir, table, True, False, texts))
        ' The second run is folder mode on the same input. Ann 2 is not listed, and the Ann folder
        ' moves whole under AnnDir.
        Assert.Equal({"Ann>AnnDir>1"}, Run(inDir, outDir, table, True, True, texts))
        Assert.True(IO.File.Exists(IO.Path.Combine(outDir, "AnnDir", "Ann", "f.txt")))
    End Sub

    <Fact>
    Public Sub MissingOrBrokenTableStops()
        Dim inDir As String = Dialogs.NewDir(), outDir As String = Dialogs.NewDir()
        Dialogs.Touch(IO.Path.Combine(inDir, "Bob.txt"))
        Dim texts As List(Of String) = Nothing
        ' With no table file, the run ends in the unexpected-error box and DoCpy never opens, so
        ' listed stays Nothing.
        Assert.Null(Run(inDir, outDir, Nothing, False, False, texts))
        Assert.StartsWith("予期せぬエラーが発生したため", texts.Single())
        ' An unclosed quote produces the table-read message instead of the unexpected-error box.
        Assert.Null(Run(inDir, outDir, "Bob,BobDir" & vbLf & """Bob,x" & vbLf, False, False, texts))
        Assert.StartsWith("名前表CSVファイルが読み込めない", texts.Single())
    End Sub
End Class
