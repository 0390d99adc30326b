' Copies or moves the ticked ListView rows from ItemSet.inSetDir into each row's target folder,
' which is held in SubItems(1). A row whose SubItems(2) is "1" is handed to Moromoro.CopyDirectory
' as a folder; any other row is treated as a single file. The Load and ItemChecked handlers count
' the ticked rows to set Label5 and the progress bar maximum, so the bar fills exactly as the
' click handler's loop advances. Button1_Click_1 logs each outcome through Moromoro.WriteTraceLog,
' totals the counts, shows a summary and then closes the form whatever happened. Check2 chooses
' copy (ticked) or move, and Check1 chooses whether only error dialogs are shown.
Option Strict On

Imports System
Imports System.IO


Public Class DoCpy

    ''' <summary>
    ''' The whole transfer runs on the UI thread. The form stays disabled for the loop, so no second
    ''' run can start, and the Finally block re-enables it and closes it whether the run succeeded
    ''' or not.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Frame 0 is this handler, so RType and MName form the "Type.Method" prefix written at the
        ' start of every log line below.
        Dim objStackTrace As New System.Diagnostics.StackTrace(False)
        Dim RType As String = objStackTrace.GetFrame(0).GetMethod.ReflectedType.FullName
        Dim MName As String = objStackTrace.GetFrame(0).GetMethod.Name


        Dim tFile As Integer
        Dim tDir As Integer
        Dim tError As Integer

        Dim i As Integer
        Dim tDone As Integer
        Dim StartTime As Date = DateTime.Now
        Dim EndTime As DateTime

        Dim tThrough As Integer
        tFile = 0
        tThrough = 0
        tError = 0
        tDir = 0
        tDone = 0
        Try

            ' Rows are read by index but never removed, so counting down only sets the order of
            ' work: the last row is handled first.
            For i = ListView1.Items.Count - 1 To 0 Step -1

                Dim moveitemD As ListViewItem

                ' Unticked rows are skipped completely and do not advance tDone or the bar.
                If ListView1.Items(i).Checked = True Then
                    moveitemD = ListView1.Items(i)

                    Try

                        ' The target folder is created first so the move or copy has somewhere to
                        ' land. If this fails, tError goes up by one but the row is not skipped,
                        ' so the transfer below may also fail and add a further error for the same
                        ' row.
                        If System.IO.Directory.Exists(moveitemD.SubItems(1).Text) = False Then
                            System.IO.Directory.CreateDirectory(moveitemD.SubItems(1).Text)
                        End If


                    Catch ex As IO.IOException

                        Moromoro.WriteTraceLog(RType & "." & MName & vbTab & "ErrorCreateDirectory" & vbTab & moveitemD.SubItems(1).Text, False, ex)
                        tError = tError + 1

                    Catch ex As UnauthorizedAccessException

                        Moromoro.WriteTraceLog(RType & "." & MName & vbTab & "ErrorCreateDirectory" & vbTab & moveitemD.SubItems(1).Text, False, ex)
                        tError = tError + 1

                    Catch ex As ArgumentException

                        Moromoro.WriteTraceLog(RType & "." & MName & vbTab & "ErrorCreateDirectory" & vbTab & moveitemD.SubItems(1).Text, False, ex)
                        tError = tError + 1

                    Catch ex As NotSupportedException

                        Moromoro.WriteTraceLog(RType & "." & MName & vbTab & "ErrorCreateDirectory" & vbTab & moveitemD.SubItems(1).Text, False, ex)
                        tError = tError + 1
                    Catch ex As Exception

                        ' Any other exception type is rethrown. It leaves the loop and reaches the
                        ' outer Catch, so the remaining rows are not processed.
                        Throw

                    End Try

                    Try
                        ' With Check2 unticked, folders go to CopyDirectory with True as the third
                        ' argument and files go through MoveFile. With Check2 ticked, the same
                        ' calls use False and CopyFile.
                        If Check2.Checked = False Then
                            If ListView1.Items(i).SubItems(2).Text = "1" Then
                                ' CopyDirectory returns a number that is added to the error count.
                                ' tDir counts folder entries however many of their files failed.
                                tError = tError + Moromoro.CopyDirectory(IO.Path.Combine(ItemSet.inSetDir, moveitemD.Text), IO.Path.Combine(moveitemD.SubItems(1).Text, moveitemD.Text), True, Check1.Checked)
                                tDir = tDir + 1
                            Else
                                ' If the target file already exists, it is logged as "Through" and
                                ' counted in tThrough instead of being overwritten.
                                If IO.File.Exists(IO.Path.Combine(moveitemD.SubItems(1).Text, moveitemD.Text)) = False Then

                                    ' With Check1 unticked, all shell dialogs are shown; with it
                                    ' ticked, only error dialogs appear.
                                    ' UICancelOption.ThrowException turns a user cancel into an
                                    ' OperationCanceledException, which the catch below counts as
                                    ' an error.
                                    If Check1.Checked = False Then
                                        My.Computer.FileSystem.MoveFile( _
                                        IO.Path.Combine(ItemSet.inSetDir, moveitemD.Text), _
                                        IO.Path.Combine(moveitemD.SubItems(1).Text, moveitemD.Text), _
                                        FileIO.UIOption.AllDialogs, FileIO.UICancelOption.ThrowException)
                                    Else
                                        My.Computer.FileSystem.MoveFile( _
                                        IO.Path.Combine(ItemSet.inSetDir, moveitemD.Text), _
                                        IO.Path.Combine(moveitemD.SubItems(1).Text, moveitemD.Text), _
                                        FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.ThrowException)
                                    End If

                                    ' Success lines pass True and no exception, while error lines
                                    ' pass False with the exception. The logged target is the
                                    ' folder, not the full destination path.
                                    Moromoro.WriteTraceLog(RType & "." & MName & vbTab & "Move" & vbTab & IO.Path.Combine(ItemSet.inSetDir, moveitemD.Text) & _
                                    vbTab & moveitemD.SubItems(1).Text, True, Nothing)
                                    tFile = tFile + 1
                                Else
                                    Moromoro.WriteTraceLog(RType & "." & MName & vbTab & "Through" & vbTab & IO.Path.Combine(ItemSet.inSetDir, moveitemD.Text) & vbTab & moveitemD.SubItems(1).Text, True, Nothing)

                                    tThrough = tThrough + 1
                                End If


                            End If
                        Else
                            ' This copy branch mirrors the move branch above, including the
                            ' existing-file check and the "Through" count.
                            If ListView1.Items(i).SubItems(2).Text = "1" Then
                                tError = tError + Moromoro.CopyDirectory(IO.Path.Combine(ItemSet.inSetDir, moveitemD.Text), IO.Path.Combine(moveitemD.SubItems(1).Text, moveitemD.Text), False, Check1.Checked)
                                tDir = tDir + 1
                            Else
                                If IO.File.Exists(IO.Path.Combine(moveitemD.SubItems(1).Text, moveitemD.Text)) = False Then

                                    If Check1.Checked = False Then
                                        My.Computer.FileSystem.CopyFile( _
                                        IO.Path.Combine(ItemSet.inSetDir, moveitemD.Text), _
                                        IO.Path.Combine(moveitemD.SubItems(1).Text, moveitemD.Text), _
                                        FileIO.UIOption.AllDialogs, FileIO.UICancelOption.ThrowException)
                                    Else
                                        My.Computer.FileSystem.CopyFile( _
                                         IO.Path.Combine(ItemSet.inSetDir, moveitemD.Text), _
                                         IO.Path.Combine(moveitemD.SubItems(1).Text, moveitemD.Text), _
                                         FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.ThrowException)
                                    End If

                                    Moromoro.WriteTraceLog(RType & "." & MName & vbTab & "Copy" & vbTab & IO.Path.Combine(ItemSet.inSetDir, moveitemD.Text) & _
                                    vbTab & moveitemD.SubItems(1).Text, True, Nothing)
                                    tFile = tFile + 1
                                Else
                                    Moromoro.WriteTraceLog(RType & "." & MName & vbTab & "Through" & vbTab & IO.Path.Combine(ItemSet.inSetDir, moveitemD.Text) & vbTab & moveitemD.SubItems(1).Text, True, Nothing)
                                    tThrough = tThrough + 1
                                End If


                            End If
                        End If
                        ' Gray marks a row that finished without an exception, and that includes
                        ' "Through" rows. A row that hit a caught error keeps its colour, so the
                        ' uncoloured ticked rows are the ones to retry.
                        ListView1.Items(i).BackColor = Color.Gray
                    Catch ex As IO.IOException
                        Moromoro.WriteTraceLog(RType & "." & MName & vbTab & "ErrorCopy" & vbTab & IO.Path.Combine(ItemSet.inSetDir, moveitemD.Text) & vbTab & moveitemD.SubItems(1).Text, False, ex)
                        tError = tError + 1

                    Catch ex As OperationCanceledException
                        ' Reached when the user cancels a shell dialog, because of the
                        ' ThrowException option used on both MoveFile and CopyFile.
                        Moromoro.WriteTraceLog(RType & "." & MName & vbTab & "ErrorCopy" & vbTab & IO.Path.Combine(ItemSet.inSetDir, moveitemD.Text) & vbTab & moveitemD.SubItems(1).Text, False, ex)
                        tError = tError + 1

                    Catch ex As UnauthorizedAccessException

                        Moromoro.WriteTraceLog(RType & "." & MName & vbTab & "ErrorCopy" & vbTab & IO.Path.Combine(ItemSet.inSetDir, moveitemD.Text) & vbTab & moveitemD.SubItems(1).Text, False, ex)
                        tError = tError + 1

                    Catch ex As ArgumentException

                        Moromoro.WriteTraceLog(RType & "." & MName & vbTab & "ErrorCopy" & vbTab & IO.Path.Combine(ItemSet.inSetDir, moveitemD.Text) & vbTab & moveitemD.SubItems(1).Text, False, ex)
                        tError = tError + 1


                    Catch ex As NotSupportedException

                        Moromoro.WriteTraceLog(RType & "." & MName & vbTab & "ErrorCopy" & vbTab & IO.Path.Combine(ItemSet.inSetDir, moveitemD.Text) & vbTab & moveitemD.SubItems(1).Text, False, ex)
                        tError = tError + 1

                    Catch ex As Exception
                        ' As with the folder step, an unexpected exception type ends the whole run
                        ' through the outer handler.
                        Throw

                    End Try

                    ' Every ticked row advances the bar, failed or not. At the end, tDone equals the
                    ' Maximum set from the tick count.
                    tDone = tDone + 1
                    ' Label3 shows rows done, against the total that the ItemChecked handler put
                    ' in Label5.
                    Label3.Text = tDone.ToString
                    Me.ProgressBar1.Value = tDone

                    ' DoEvents lets the label and bar repaint between rows; without it the UI
                    ' would appear frozen until the loop ends.
                    System.Windows.Forms.Application.DoEvents()
                End If
            Next

            EndTime = DateTime.Now

            ' The summary wording follows the same Check2 choice as the loop. For example, with
            ' three ticked files where one already exists at the target and one raises
            ' IOException, the result is tFile 1, tThrough 1 and tError 1.
            If Check2.Checked = False Then
                MessageBox.Show( _
                "移動処理完了" & vbCrLf & vbCrLf & _
                "移動ファイル件数　　　：" & tFile & vbCrLf & _
                "既存ファイルスルー件数：" & tThrough & vbCrLf & _
                "処理ディレクトリ件数　：" & tDir & vbCrLf & _
                "処理エラー発生件数　　：" & tError & vbCrLf & _
                "開始時刻　　　　　　　：" & StartTime & vbCrLf & _
                "終了時刻　　　　　　　：" & EndTime)

            Else
                MessageBox.Show( _
                "コピー処理完了" & vbCrLf & vbCrLf & _
                "コピーファイル件数　　：" & tFile & vbCrLf & _
                "既存ファイルスルー件数：" & tThrough & vbCrLf & _
                "処理ディレクトリ件数　：" & tDir & vbCrLf & _
                "処理エラー発生件数　　：" & tError & vbCrLf & _
                "開始時刻　　　　　　　：" & StartTime & vbCrLf & _
                "終了時刻　　　　　　　：" & EndTime)
            End If

        Catch ex As Exception
            ' Only rethrown or unexpected exceptions reach this handler, and the counts gathered
            ' so far are not reported.
            MessageBox.Show( _
            "予期せぬエラーが発生したため、処理を終了します" & vbCrLf & vbCrLf & _
            ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
            Me.Enabled = True
            ' The form closes after every run, so each opening of the dialog handles the list
            ' exactly once.
            Me.Close()
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes the dialog without transferring anything.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Recounts every row on each tick change instead of adding or subtracting one, so Label5 and
    ''' the bar maximum always equal the current number of ticked rows.
    ''' </summary>
    Private Sub ListView1_ItemChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.ItemChecked
        Dim checkedCount As Integer = 0
        For c1 As Integer = ListView1.Items.Count - 1 To 0 Step -1
            Try
                If ListView1.Items(c1).Checked = True Then
                    checkedCount = checkedCount + 1
                End If
            Catch ex As Exception

            End Try

        Next
        Label5.Text = checkedCount.ToString
        ProgressBar1.Minimum = 0
        ' With no ticked rows the maximum becomes 0, which matches the click loop, because that
        ' loop then never sets Value.
        ProgressBar1.Maximum = checkedCount '最大値

    End Sub

    ''' <summary>
    ''' Deselects the first selected row as soon as a selection appears, so rows can be ticked but
    ''' do not stay highlighted.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

        If ListView1.SelectedIndices.Count > 0 Then
            ListView1.Items(ListView1.SelectedIndices(0)).Selected = False
        End If

    End Sub

    ''' <summary>
    ''' Repeats the ItemChecked count when the form loads, so rows that were already ticked give the
    ''' right total before any tick changes.
    ''' </summary>
    Private Sub DoCpy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim checkedCount As Integer = 0
        For c1 As Integer = ListView1.Items.Count - 1 To 0 Step -1
            Try
                If ListView1.Items(c1).Checked = True Then
                    checkedCount = checkedCount + 1
                End If
            Catch ex As Exception

            End Try

        Next
        Label5.Text = checkedCount.ToString
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = checkedCount '最大値
    End Sub


End Class
