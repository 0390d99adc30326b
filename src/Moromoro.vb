Imports Microsoft.VisualBasic.FileIO

Module Moromoro
    ''' <summary>
    ''' Shows the folder dialog that belongs to start and stores the chosen path in
    ''' ItemSet.karipath. It returns True only when the dialog closes with OK. On cancel, karipath
    ''' is left as it was and the result is False.
    ''' </summary>
    Function InOutSet() As Boolean
        Try
            With start.FolderBrowserDialog1
                'ダイアログを表示するメッセージを指定してください。
                .Description = "フォルダを指定してください。"
                'はじめに選択するフォルダを指定してください。
                .RootFolder = Environment.SpecialFolder.Desktop
                '「新しいフォルダ作成ボタン」を表示するかどうかしてください。
                .ShowNewFolderButton = True
                If .ShowDialog() = DialogResult.OK Then
                    ItemSet.karipath = .SelectedPath
                    Return True
                Else
                    Return False
                End If
            End With

        Catch ex As Exception
            ' Rethrowing hands the original exception to the caller, so a dialog failure is never
            ' reported as a plain False.
            Throw
        End Try
    End Function

    '移動元と移動先のフォルダチェック
    Function InOutCheck(ByRef inDir As String, ByRef outDir As String) As Boolean

        ' Checks the input folder and prepares the output folder, asking the user at each
        ' decision. Each False result comes right after a message box has been shown, so the
        ' caller only needs to stop.
        Try
            '処理対象
            If System.IO.Directory.Exists(inDir) = False Then
                MessageBox.Show("入力フォルダが存在しないため、処理を終了します", "", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            '移動先
            If outDir = "" Then
                If MessageBox.Show("出力予定フォルダが入力されませんでした。入力フォルダと同一に設定しますか？", "", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                    ' outDir is ByRef, so the caller's own variable is overwritten with the input
                    ' folder path.
                    outDir = inDir
                Else
                    MessageBox.Show("処理を終了します")
                    Return False
                End If
            Else
                ' An output folder that already exists needs no question. A missing one is created
                ' only after the user agrees, and a failure to create it is rethrown rather than
                ' returned as False.
                If System.IO.Directory.Exists(outDir) = False Then
                    If MessageBox.Show("出力予定フォルダが存在しません。作成しますか？", "", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                        System.IO.Directory.CreateDirectory(outDir)
                    Else
                        MessageBox.Show("処理を終了します")
                        Return False
                    End If
                End If
            End If
            Return True
        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' CSVファイルを取得する(TextFieldParserを使う)
    ''' </summary>
    Function CsvRead(ByVal fileNameKey As String) As Boolean
        ' The parser is built before the Try. If the file is missing or can't be opened, the
        ' exception goes to the caller instead of giving False, and the Finally block does not run
        ' for that case.
        Dim tfp As _
            New Microsoft.VisualBasic.FileIO.TextFieldParser(fileNameKey _
            , System.Text.Encoding.UTF8)

        Try
            ' csvRecords is emptied first. If a parse error happens partway, the list keeps only
            ' the rows read before it, and the result is False.
            Dim currentRecord() As String

            ' キーワードリストをいったん解放する
            ItemSet.csvRecords.Clear()

            'フィールドが文字で区切られているとする
            tfp.TextFieldType = _
                Microsoft.VisualBasic.FileIO.FieldType.Delimited
            'カンマで区切る
            tfp.Delimiters = New String() {","}
            'フィールドが引用符で囲まれている場合を考慮する
            tfp.HasFieldsEnclosedInQuotes = True
            '各フィールドの前後にあるスペースを値に含ませない
            tfp.TrimWhiteSpace = True

            'フィールドの読み込み
            While Not tfp.EndOfData
                'CSVを1行ずつ読んで、配列に入れる
                currentRecord = tfp.ReadFields()

                '2列でない場合は飛ばす
                If currentRecord.Length <> 2 Then

                    ' 列の途中に空欄がある場合飛ばす
                ElseIf currentRecord(0).Length = 0 Or currentRecord(1).Length = 0 Then
                Else
                    ' Only rows with exactly two non-empty fields after trimming are kept. For
                    ' "abc , def" the fields become "abc" and "def" and the row is added. "abc,"
                    ' has an empty second field and "a,b,c" has three fields, so both are skipped
                    ' without notice.
                    ItemSet.csvRecords.Add(currentRecord)
                End If
            End While
            Return True
        Catch ex As Exception
            ' A malformed line, such as an unclosed quote, makes ReadFields throw, and this is
            ' reported only as False.
            Return False
        Finally
            '後始末
            If tfp IsNot Nothing Then
                tfp.Close()
            End If
        End Try

    End Function

    ''' <summary>指定したディレクトリとその中のすべてのサブディレクトリをコピーする
    ''' (既存ファイルは飛ばす)</summary>
    ''' <param name="stSourcePath">コピー元のディレクトリのパス</param>
    ''' <param name="stDestPath">コピー先のディレクトリのパス</param>
    ''' <returns>エラー件数</returns>
    Function CopyDirectory(ByVal stSourcePath As String, ByVal stDestPath As String, ByVal cpyMove As Boolean, ByVal displayCopy As Boolean) As Integer
        'TraceLog
        Dim errCnt As Integer = 0
        Dim strClassName As String
        Dim strFuncName As String
        ' Frame 0 of a new stack trace is this method itself. So every log line, in recursive
        ' calls too, starts with the module's full name plus the method name.
        Dim st As New System.Diagnostics.StackTrace(False)
        strClassName = st.GetFrame(0).GetMethod().ReflectedType.FullName
        strFuncName = st.GetFrame(0).GetMethod().Name

        Try
            Try
                ' Known failures while creating the destination are logged to the error log and
                ' counted, and the method still goes on to the file loop. Any other exception type
                ' is rethrown.
                If Not System.IO.Directory.Exists(stDestPath) Then
                    System.IO.Directory.CreateDirectory(stDestPath)
                End If
            Catch IOEx As System.IO.IOException
                WriteTraceLog(strClassName & "." & strFuncName & vbTab & "ErrorCreateDirectory" & vbTab & stDestPath, False, IOEx)
                errCnt += 1
            Catch UnAuthEx As System.UnauthorizedAccessException
                WriteTraceLog(strClassName & "." & strFuncName & vbTab & "ErrorCreateDirectory" & vbTab & stDestPath, False, UnAuthEx)
                errCnt += 1
            Catch ArgEx As System.ArgumentException
                WriteTraceLog(strClassName & "." & strFuncName & vbTab & "ErrorCreateDirectory" & vbTab & stDestPath, False, ArgEx)
                errCnt += 1
            Catch NotSupportEx As System.NotSupportedException
                WriteTraceLog(strClassName & "." & strFuncName & vbTab & "ErrorCreateDirectory" & vbTab & stDestPath, False, NotSupportEx)
                errCnt += 1
            Catch ex As Exception
                Throw
            End Try

            'ディレクトリにあるすべてのファイルをコピーする
            Dim pathSrc As String
            ' Only files directly inside stSourcePath are handled here; subfolders are handled in
            ' the second loop. If GetFiles itself fails, for example because the source is
            ' missing, the exception is not counted and reaches the caller.
            For Each pathSrc In System.IO.Directory.GetFiles(stSourcePath)
                Try
                    Dim stNewCopyFilePath As String = System.IO.Path.Combine( _
                        stDestPath, System.IO.Path.GetFileName(pathSrc))

                    '移動先にファイルがなかったら。
                    If System.IO.File.Exists(stNewCopyFilePath) = False Then
                        ' cpyMove True moves each file and False copies it. Folders themselves are
                        ' never moved, so after a move the source tree keeps its directories,
                        ' holding only files that were skipped or failed.
                        If cpyMove Then

                            ' displayCopy False selects AllDialogs, with the shell progress
                            ' dialog, while True selects OnlyErrorDialogs. With ThrowException, a
                            ' cancel by the user surfaces as OperationCanceledException and is
                            ' counted below as one error.
                            If Not displayCopy Then
                                My.Computer.FileSystem.MoveFile(pathSrc, stNewCopyFilePath, UIOption.AllDialogs, UICancelOption.ThrowException)
                            Else
                                My.Computer.FileSystem.MoveFile(pathSrc, stNewCopyFilePath, UIOption.OnlyErrorDialogs, UICancelOption.ThrowException)
                            End If

                            WriteTraceLog(strClassName & "." & strFuncName & vbTab & "Move" & vbTab & pathSrc & vbTab & stDestPath, True)
                        Else
                            If Not displayCopy Then
                                My.Computer.FileSystem.CopyFile(pathSrc, stNewCopyFilePath, UIOption.AllDialogs, UICancelOption.ThrowException)
                            Else
                                My.Computer.FileSystem.CopyFile(pathSrc, stNewCopyFilePath, UIOption.OnlyErrorDialogs, UICancelOption.ThrowException)
                            End If

                            WriteTraceLog(strClassName & "." & strFuncName & vbTab & "Copy" & vbTab & pathSrc & vbTab & stDestPath, True)
                        End If
                    Else
                        WriteTraceLog(strClassName & "." & strFuncName & vbTab & "Through" & vbTab & pathSrc & vbTab & stDestPath, True)
                    End If

                Catch IOEx As System.IO.IOException
                    ' Each failure for a file is written to the error log with the exception
                    ' message and adds one to errCnt. The loop then goes on to the next file.
                    WriteTraceLog(strClassName & "." & strFuncName & vbTab & "ErrorCopy" & vbTab & pathSrc & vbTab & stDestPath, False, IOEx)
                    errCnt += 1
                Catch CanEx As System.OperationCanceledException
                    WriteTraceLog(strClassName & "." & strFuncName & vbTab & "ErrorCopy" & vbTab & pathSrc & vbTab & stDestPath, False, CanEx)
                    errCnt += 1
                Catch UnAuthEx As System.UnauthorizedAccessException
                    WriteTraceLog(strClassName & "." & strFuncName & vbTab & "ErrorCopy" & vbTab & pathSrc & vbTab & stDestPath, False, UnAuthEx)
                    errCnt += 1
                Catch ArgEx As System.ArgumentException
                    WriteTraceLog(strClassName & "." & strFuncName & vbTab & "ErrorCopy" & vbTab & pathSrc & vbTab & stDestPath, False, ArgEx)
                    errCnt += 1
                Catch NotSupportEx As System.NotSupportedException
                    WriteTraceLog(strClassName & "." & strFuncName & vbTab & "ErrorCopy" & vbTab & pathSrc & vbTab & stDestPath, False, NotSupportEx)
                    errCnt += 1
                Catch ex As Exception
                    Throw
                End Try
            Next pathSrc

            'ディレクトリを再帰的にコピーする
            Dim pathD As String
            Dim stNewCopyDirPath As String
            ' Each subfolder is processed with the same flags into a folder of the same name under
            ' stDestPath.
            For Each pathD In System.IO.Directory.GetDirectories(stSourcePath)
                'コピー先のディレクトリ名を作成
                stNewCopyDirPath = System.IO.Path.Combine( _
                    stDestPath, System.IO.Path.GetFileName(pathD))
                '再帰的にコピーしつつエラーカウントを足す
                errCnt += CopyDirectory(pathD, stNewCopyDirPath, cpyMove, displayCopy)
            Next pathD

        Catch ex As Exception
            Throw
        End Try
        Return errCnt
    End Function

    ''' <summary>
    ''' Resets the list view to a detail grid with three columns and no rows. The third column holds
    ''' a file/folder marker that ListSet later hides. This must run before rows are added and
    ''' before ListSet, which indexes columns 0 to 2.
    ''' </summary>
    Sub ListClear(ByRef FormInstance As DoCpy)

        With FormInstance

            .ListView1.View = View.Details
            'グリッド表示
            .ListView1.GridLines = True

            .ListView1.Items.Clear()
            .ListView1.Columns.Clear()

            .ListView1.Columns.Add("ファイル・フォルダ名")
            .ListView1.Columns.Add("移動先フォルダ名")
            .ListView1.Columns.Add("ファイル・フォルダ識別（非表示）")

        End With

    End Sub

    Sub ListSet(ByRef FormInstance As DoCpy)

        With FormInstance
            ' A width of -2 lets the control size the first two columns automatically, while width
            ' 0 hides the marker column.
            .ListView1.Columns(0).Width = -2
            .ListView1.Columns(1).Width = -2
            .ListView1.Columns(2).Width = 0

            Dim i As Integer
            ' Every row starts checked, and rows whose marker sub item is "1" get a tinted
            ' background. Each row must already have at least three sub items, or SubItems(2)
            ' throws.
            For i = 0 To .ListView1.Items.Count - 1
                .ListView1.Items(i).Checked = True
                '背景色
                If .ListView1.Items(i).SubItems(2).Text = "1" Then
                    .ListView1.Items(i).BackColor = Color.AntiqueWhite
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' トレースログファイルを出力する
    ''' </summary>
    ''' <param name="msg">ログ内容</param>
    ''' <param name="errFlg">正常ログか(Falseでエラーログに出力)</param>
    ''' <param name="ex">例外オブジェクト</param>
    Public Sub WriteTraceLog(ByVal msg As String, ByVal errFlg As Boolean, Optional ByVal ex As Exception = Nothing)
        ' The whole body is wrapped so that any logging failure is swallowed. A log problem never
        ' interrupts the copy or move that called it.
        Try
            Dim DateNow As DateTime = Now
            Dim path As String

            'TraceLogフォルダがなければ作成
            Dim LogPath As String = System.IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Log")
            ' The Log folder sits under the application's base directory and is created on first
            ' use.
            If System.IO.Directory.Exists(LogPath) = False Then
                System.IO.Directory.CreateDirectory(LogPath)
            End If

            'ログファイル
            If errFlg Then
                path = System.IO.Path.Combine(LogPath, "Log_" & DateNow.ToString("yyyyMMdd") & ".log")
            Else
                path = System.IO.Path.Combine(LogPath, "ErrorLog_" & DateNow.ToString("yyyyMMdd") & ".log")
            End If

            '書き込む文字列
            Dim outline As String = DateNow.ToString("yyyy/MM/dd HH:mm:ss") & vbTab & msg
            If ex IsNot Nothing Then
                outline &= vbTab & ex.Message
            End If

            Dim sw As System.IO.StreamWriter = Nothing
            ' The writer opens the file in append mode with UTF-8, so entries build up through the
            ' day. Closing it in Finally releases the file even if WriteLine fails.
            Try
                'StreamWriterの作成
                sw = New System.IO.StreamWriter(path, True, System.Text.Encoding.UTF8)

                '書き込み
                sw.WriteLine(outline)
            Catch exTryIn As Exception
            Finally
                If sw IsNot Nothing Then
                    '閉じる
                    sw.Close()
                End If
            End Try

        Catch exTryOut As Exception
        End Try
    End Sub

End Module
