' Builds a plan of move jobs as rows in the DoCpy form's ListView1, and moves files out of a
' directory tree. Each *Set function scans one source directory and works out a destination
' subfolder name, either from markers in each file or directory name or from the name/folder pairs
' in csvRecords. It then adds a row of entry name, destination path and "0" (file) or "1"
' (directory), and records its source in inSetDir. These functions return False when a single
' entry failed and was logged, and rethrow errors from listing the directory itself.
' SubDirFileCopy separately walks a tree recursively, moving matching files into one flat folder
' and counting failures.
Option Strict On
Module ItemSet
    ''' <summary>
    ''' Every *Set function overwrites this with stSourcePath, so it holds the source of the most
    ''' recent scan.
    ''' </summary>
    Public inSetDir As String
    Public karipath As String

    ''' <summary>
    ''' Each element is cast to a String() whose index 0 is a name pattern and index 1 the
    ''' destination subfolder name, so an element of any other type throws at the cast in the CSV
    ''' functions.
    ''' </summary>
    Public csvRecords As New ArrayList
    Public dupChkDir As New ArrayList

#Region "１セット所得"
    'コピー元ディレクトリにある、種類別のファイルをそのコピー先に移動するためのアイテムの設定
    '同一ファイル時の上書きは考えていない。
    Public Function MultiOneSet(ByVal stSourcePath As String, ByVal stDestPath As String, ByVal endKey As String, ByVal leftKey As String, ByVal rightKey As String, ByVal DirOne As Boolean, ByRef formInstance As DoCpy) As Boolean
        '関数名取得（スタックトレース関連）
        Dim objStackTrace As New System.Diagnostics.StackTrace(False)
        ' Frame 0 is the running method, so className and MethodName form the log prefix without
        ' hard-coding names.
        Dim className As String = objStackTrace.GetFrame(0).GetMethod().ReflectedType.FullName
        Dim MethodName As String = objStackTrace.GetFrame(0).GetMethod().Name
        inSetDir = stSourcePath
        ' Matches names where endKey sits just before an extension, e.g. endKey "_s" gives
        ' "*_s.*".
        Dim endKeystr As String = "*" & endKey & ".*"
        MultiOneSet = True

        Try
            For Each filename As String In IO.Directory.GetFiles(stSourcePath, endKeystr)
                Try
                    Dim basename As String = IO.Path.GetFileNameWithoutExtension(filename)
                    Dim stKeyIndex As Integer
                    ' A leftKey of Nothing or "" takes this branch, because VB string equality
                    ' treats them alike, so the set name starts at the beginning of the name.
                    If leftKey = Nothing Then
                        stKeyIndex = 0
                    Else
                        stKeyIndex = basename.IndexOf(leftKey)
                    End If
                    If stKeyIndex >= 0 Then
                        ' The set name runs up to the last space; names with no space, or with it
                        ' at index 0 or 1, are skipped by the next test.
                        Dim endKeyIndex As Integer = basename.LastIndexOf(" ")
                        If endKeyIndex > 1 Then
                            ' The character just before the last space is compared as a string
                            ' with rightKey, so only a one-character rightKey can match and select
                            ' the ElseIf.
                            If basename(endKeyIndex - 1) <> rightKey Then
                                ' Example: basename "Alpha Beta 03", leftKey Nothing, rightKey ")"
                                ' gives endKeyIndex 10, the character before it is "a", so setName
                                ' is "Alpha Beta". If leftKey is found after the last space the
                                ' length is negative and Substring throws, which the Catch below
                                ' logs as a False result.
                                Dim setName As String = basename.Substring(stKeyIndex, endKeyIndex - stKeyIndex)
                                Dim desname As String = IO.Path.Combine(stDestPath, setName)
                                Dim strs() As String = {IO.Path.GetFileName(filename), desname, "0"}
                                formInstance.ListView1.Items.Add(New ListViewItem(strs))
                            ElseIf DirOne Then
                                ' When the character before the last space equals rightKey,
                                ' everything after stKeyIndex becomes the folder name, but only
                                ' with DirOne set; otherwise the file gets no row.
                                Dim setName As String = basename.Substring(stKeyIndex, basename.Length - stKeyIndex)
                                Dim desname As String = IO.Path.Combine(stDestPath, setName)
                                Dim strs() As String = {IO.Path.GetFileName(filename), desname, "0"}
                                formInstance.ListView1.Items.Add(New ListViewItem(strs))
                            End If
                        End If
                    End If
                Catch ex As Exception
                    ' A failing entry is logged and reflected in the result while the loop carries
                    ' on with the next file.
                    WriteTraceLog(className & "." & MethodName & vbTab & "ErrorCheck" & vbTab & filename, False, ex)
                    MultiOneSet = False
                End Try
            Next filename
        Catch ex As Exception
            ' Errors outside the per-file Try, such as GetFiles failing on the source directory,
            ' reach the caller unchanged.
            Throw
        End Try

    End Function

    '同一ファイル時の上書きは考えていない。
    Public Function AuthorFileOneSet(ByVal stSourcePath As String, ByVal stDestPath As String, ByVal leftKey As String, ByVal rightKey As String, ByVal nameKey As String, ByRef formInstance As DoCpy) As Boolean
        '関数名取得（スタックトレース関連）
        Dim objStackTrace As New System.Diagnostics.StackTrace(False)
        Dim className As String = objStackTrace.GetFrame(0).GetMethod().ReflectedType.FullName
        Dim MethodName As String = objStackTrace.GetFrame(0).GetMethod().Name
        inSetDir = stSourcePath
        Dim nameKeystr As String = "*" & nameKey & "*"
        AuthorFileOneSet = True

        Try
            For Each filename As String In IO.Directory.GetFiles(stSourcePath, nameKeystr)
                Try
                    Dim basename As String = IO.Path.GetFileNameWithoutExtension(filename)
                    Dim stKeyIndex As Integer = basename.IndexOf(leftKey)
                    ' Searching from one past stKeyIndex keeps the rightKey hit after the left
                    ' marker; when leftKey is absent the search starts at 0, but the test below
                    ' still rejects the entry.
                    Dim endKeyIndex As Integer = basename.IndexOf(rightKey, stKeyIndex + 1)

                    ' Requiring endKeyIndex > stKeyIndex + 1 means at least one character lies
                    ' between the markers; both operands of And are always evaluated.
                    If stKeyIndex >= 0 And endKeyIndex > stKeyIndex + 1 Then
                        ' Example: "[Name] Title" with leftKey "[" and rightKey "]" gives indexes
                        ' 0 and 5, so setName is Substring(1, 4) = "Name"; the text starts one
                        ' character past stKeyIndex.
                        Dim setName As String = basename.Substring(stKeyIndex + 1, endKeyIndex - stKeyIndex - 1)
                        Dim desname As String = IO.Path.Combine(stDestPath, setName)
                        Dim strs() As String = {IO.Path.GetFileName(filename), desname, "0"}
                        formInstance.ListView1.Items.Add(New ListViewItem(strs))
                    End If
                Catch ex As Exception
                    WriteTraceLog(className & "." & MethodName & vbTab & "ErrorCheck" & vbTab & filename, False, ex)
                    AuthorFileOneSet = False
                End Try
            Next filename
        Catch ex As Exception
            Throw
        End Try
    End Function

    '同一ファイル時の上書きは考えていない。
    Public Function AuthorDirOneSet(ByVal stSourcePath As String, ByVal stDestPath As String, ByVal leftKey As String, ByVal rightKey As String, ByVal nameKey As String, ByRef formInstance As DoCpy) As Boolean
        '関数名取得（スタックトレース関連）
        Dim objStackTrace As New System.Diagnostics.StackTrace(False)
        Dim className As String = objStackTrace.GetFrame(0).GetMethod().ReflectedType.FullName
        Dim MethodName As String = objStackTrace.GetFrame(0).GetMethod().Name
        inSetDir = stSourcePath
        Dim nameKeystr As String = "*" & nameKey & "*"
        AuthorDirOneSet = True

        Try
            ' Same marker rule as AuthorFileOneSet, but over subdirectories whose names contain
            ' nameKey, and each row is flagged "1".
            For Each dirpath As String In IO.Directory.GetDirectories(stSourcePath, nameKeystr)
                Try
                    Dim basename As String = IO.Path.GetFileName(dirpath)
                    Dim stKeyIndex As Integer = basename.IndexOf(leftKey)
                    Dim endKeyIndex As Integer = basename.IndexOf(rightKey, stKeyIndex + 1)

                    If stKeyIndex >= 0 And endKeyIndex > stKeyIndex + 1 Then
                        Dim setName As String = basename.Substring(stKeyIndex + 1, endKeyIndex - stKeyIndex - 1)
                        Dim desname As String = IO.Path.Combine(stDestPath, setName)
                        Dim strs() As String = {IO.Path.GetFileName(dirpath), desname, "1"}
                        formInstance.ListView1.Items.Add(New ListViewItem(strs))
                    End If
                Catch ex As Exception
                    WriteTraceLog(className & "." & MethodName & vbTab & "ErrorCheck" & vbTab & dirpath, False, ex)
                    AuthorDirOneSet = False
                End Try
            Next dirpath
        Catch ex As Exception
            Throw
        End Try
    End Function

    '読み込んだCSVから普通のディレクトリコピー
    Public Function CsvReadDirSet(ByVal stSourcePath As String, ByVal stDestPath As String, ByVal perfectEqual As Boolean, ByRef formInstance As DoCpy) As Boolean
        '関数名取得（スタックトレース関連）
        Dim objStackTrace As New System.Diagnostics.StackTrace(False)
        Dim className As String = objStackTrace.GetFrame(0).GetMethod().ReflectedType.FullName
        Dim MethodName As String = objStackTrace.GetFrame(0).GetMethod().Name
        inSetDir = stSourcePath
        Dim index As Integer = 0
        CsvReadDirSet = True
        Dim strs() As String
        Dim nameKeystr As String
        Dim dirpath As String
        Try
            ' An empty csvRecords adds no rows and returns True.
            For index = 0 To csvRecords.Count - 1
                strs = CType(csvRecords.Item(index), String())
                ' With perfectEqual the record's name is used verbatim as the pattern; otherwise
                ' it is wrapped in wildcards to match any name containing it.
                If perfectEqual Then
                    nameKeystr = strs(0)
                Else
                    nameKeystr = "*" & strs(0) & "*"
                End If
                ' A directory that matches several records gets one row per matching record, each
                ' with that record's destination.
                For Each dirpath In IO.Directory.GetDirectories(stSourcePath, nameKeystr)
                    Dim strsFix() As String
                    Try
                        ' The destination ignores the directory's own name and uses the record's
                        ' second field, so every match of one record shares one folder.
                        Dim setName As String = strs(1)
                        Dim desname As String = IO.Path.Combine(stDestPath, setName)
                        strsFix = {IO.Path.GetFileName(dirpath), desname, "1"}
                        formInstance.ListView1.Items.Add(New ListViewItem(strsFix))
                    Catch ex As Exception
                        WriteTraceLog(className & "." & MethodName & vbTab & "ErrorCheck" & vbTab & dirpath, False, ex)
                        CsvReadDirSet = False
                    End Try
                Next dirpath
            Next
        Catch ex As Exception
            Throw
        End Try
    End Function

    '読み込んだCSVから普通のファイルコピー
    Public Function CsvReadFileSet(ByVal stSourcePath As String, ByVal stDestPath As String, ByVal perfectEqual As Boolean, ByRef formInstance As DoCpy) As Boolean
        '関数名取得（スタックトレース関連）
        Dim objStackTrace As New System.Diagnostics.StackTrace(False)
        Dim className As String = objStackTrace.GetFrame(0).GetMethod().ReflectedType.FullName
        Dim MethodName As String = objStackTrace.GetFrame(0).GetMethod().Name
        inSetDir = stSourcePath
        Dim index As Integer = 0
        CsvReadFileSet = True
        Dim strs() As String
        Dim nameKeystr As String
        Dim filename As String
        Try
            For index = 0 To csvRecords.Count - 1
                strs = CType(csvRecords.Item(index), String())
                If perfectEqual Then
                    nameKeystr = strs(0)
                Else
                    nameKeystr = "*" & strs(0) & "*"
                End If
                ' Same as CsvReadDirSet but over files, with rows flagged "0".
                For Each filename In IO.Directory.GetFiles(stSourcePath, nameKeystr)
                    Dim strsFix() As String
                    Try
                        Dim setName As String = strs(1)
                        Dim desname As String = IO.Path.Combine(stDestPath, setName)
                        strsFix = {IO.Path.GetFileName(filename), desname, "0"}
                        formInstance.ListView1.Items.Add(New ListViewItem(strsFix))
                    Catch ex As Exception
                        WriteTraceLog(className & "." & MethodName & vbTab & "ErrorCheck" & vbTab & filename, False, ex)
                        CsvReadFileSet = False
                    End Try
                Next
            Next
        Catch ex As Exception
            Throw
        End Try
    End Function

#End Region

#Region "ファイル移動に使う、サブディレクトリ検索実行関数"
    ''' <summary>
    ''' Moves, not copies, every file matching the inFile pattern in stSourcePath and all its
    ''' subdirectories into the single folder stDestPath, and returns how many moves failed.
    ''' </summary>
    Public Function SubDirFileCopy(ByVal stSourcePath As String, ByVal stDestPath As String, ByVal inFile As String) As Integer
        Dim failureCount As Integer = 0 ' コピー失敗点のカウント
        '関数名取得（スタックトレース関連）
        Dim objStackTrace As New System.Diagnostics.StackTrace(False)
        Dim className As String = objStackTrace.GetFrame(0).GetMethod().ReflectedType.FullName
        Dim MethodName As String = objStackTrace.GetFrame(0).GetMethod().Name

        Try
            For Each ItemPath As String In IO.Directory.GetFiles(stSourcePath, inFile)
                Try
                    Dim destFilePath As String = IO.Path.Combine(stDestPath, IO.Path.GetFileName(ItemPath))
                    ' Files land flat in stDestPath, so when two folders hold the same name the
                    ' first one moved wins and later ones are logged as Through and left in place;
                    ' the current folder's files go before any subfolder's.
                    If Not IO.File.Exists(destFilePath) Then
                        ' AllDialogs shows the shell progress and error dialogs; because of
                        ' ThrowException a user cancel surfaces as OperationCanceledException and
                        ' is counted as a failure below.
                        My.Computer.FileSystem.MoveFile(ItemPath, destFilePath, FileIO.UIOption.AllDialogs, FileIO.UICancelOption.ThrowException)
                        WriteTraceLog(className & "." & MethodName & vbTab & "Move" & vbTab & ItemPath & vbTab & stDestPath, True, Nothing)
                    Else
                        WriteTraceLog(className & "." & MethodName & vbTab & "Through" & vbTab & ItemPath & vbTab & stDestPath, True, Nothing)
                    End If
                Catch ex As IO.IOException
                    ' Each of the five listed exception types counts one failure and lets the loop
                    ' continue; any other type ends the whole walk.
                    WriteTraceLog(className & "." & MethodName & vbTab & "ErrorCopy" & vbTab & ItemPath & vbTab & stDestPath, False, ex)
                    failureCount = failureCount + 1
                Catch ex As OperationCanceledException
                    WriteTraceLog(className & "." & MethodName & vbTab & "ErrorCopy" & vbTab & ItemPath & vbTab & stDestPath, False, ex)
                    failureCount = failureCount + 1
                Catch ex As UnauthorizedAccessException
                    WriteTraceLog(className & "." & MethodName & vbTab & "ErrorCopy" & vbTab & ItemPath & vbTab & stDestPath, False, ex)
                    failureCount = failureCount + 1
                Catch ex As ArgumentException
                    WriteTraceLog(className & "." & MethodName & vbTab & "ErrorCopy" & vbTab & ItemPath & vbTab & stDestPath, False, ex)
                    failureCount = failureCount + 1
                Catch ex As NotSupportedException
                    WriteTraceLog(className & "." & MethodName & vbTab & "ErrorCopy" & vbTab & ItemPath & vbTab & stDestPath, False, ex)
                    failureCount = failureCount + 1
                Catch ex As Exception
                    Throw
                End Try
            Next
            ' Subdirectories are listed after this folder's files were moved, and each recursive
            ' call's failures are added to this count.
            For Each InDirPath As String In IO.Directory.GetDirectories(stSourcePath)
                failureCount = failureCount + SubDirFileCopy(InDirPath, stDestPath, inFile)
            Next
        Catch ex As Exception
            Throw
        End Try
        Return failureCount
    End Function
#End Region

End Module
