''' <summary>
''' Form that, after a Yes/No confirmation, runs Moromoro.CopyDirectory from the folder in txtIn to
''' the folder in txtOut and reports the returned error count with the start and end times. Command4
''' and Command5 fill those text boxes from ItemSet.karipath when Moromoro.InOutSet returns True,
''' and Command2 closes the form.
''' </summary>
Public Class AllCpy
    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click

        ' 処理がかかる可能性のため待ち時間カーソルへ
        Me.Enabled = False
        ' The Finally block restores the form and cursor, and it also runs on each Exit Sub inside
        ' the Try, so declining or failing the folder check never leaves the form disabled.
        Me.Cursor = Cursors.WaitCursor

        Dim errCnt As Integer
        Dim startTime As DateTime  ' 処理開始時刻

        ' 処理開始時刻設定
        startTime = Date.Now

        errCnt = 0

        Try
            ' ================================
            ' 対象ファイルコピー処理
            ' ================================

            If MessageBox.Show("コピー処理を開始するとキャンセルできません。実行しますか？", "", MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                MessageBox.Show("処理を終了します")
                Exit Sub
            End If

            ' 入力フォルダ、出力フォルダの存在チェック
            If Not Moromoro.InOutCheck(txtIn.Text, txtOut.Text) Then
                Exit Sub
            End If

            ' When Check2 is unchecked, True is passed as the third argument and the result is
            ' reported as a move. When it is checked, False is passed and the result is reported
            ' as a copy.
            If Check2.Checked = False Then
                errCnt = errCnt + Moromoro.CopyDirectory(txtIn.Text, txtOut.Text, True, Check1.Checked)
            Else
                errCnt = errCnt + Moromoro.CopyDirectory(txtIn.Text, txtOut.Text, False, Check1.Checked)
            End If

            ' ================================
            ' 処理終了
            ' ================================
            Dim endTime As DateTime  ' 処理終了時刻
            endTime = Date.Now

            If Check2.Checked = False Then
                MsgBox("移動処理完了" & vbCrLf & vbCrLf & "処理エラー発生件数　　：" & errCnt & vbCrLf & "開始時刻：" & startTime & vbCrLf & "終了時刻：" & endTime)
            Else
                MsgBox("コピー処理完了" & vbCrLf & vbCrLf & "処理エラー発生件数　　：" & errCnt & vbCrLf & "開始時刻：" & startTime & vbCrLf & "終了時刻：" & endTime)
            End If
        Catch ex As Exception
            ' On an exception, no error count or times are shown.
            MessageBox.Show("予期せぬエラーが発生したため、処理を終了します" & vbCrLf & vbCrLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try
    End Sub

    Private Sub Command4_Click(sender As Object, e As EventArgs) Handles Command4.Click
        If Moromoro.InOutSet() = True Then
            txtIn.Text = ItemSet.karipath
        End If
    End Sub

    Private Sub Command5_Click(sender As Object, e As EventArgs) Handles Command5.Click
        If Moromoro.InOutSet() = True Then
            txtOut.Text = ItemSet.karipath
        End If
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
End Class
