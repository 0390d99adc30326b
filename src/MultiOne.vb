''' <summary>
''' Runs a batch job on an input and output folder and shows its results. The run button passes the
''' folders, EndKey, LeftKgr and RightKgr texts and the FileCheck flag to ItemSet.MultiOneSet, then
''' shows the lists in a new DoCpy dialog. The two folder buttons fill their text boxes from
''' ItemSet.karipath.
''' </summary>
Public Class MultiOne
    '反映系
    '2009/01/03
    '2009/01/04(フォルダ作成を一つでもっていうのを反映)

    Public DoCpyInstance As DoCpy   '横スクロールをstaticにしていたせいで、呼び出しを毎回にしたことへ対応

    '特定複数ファイル統一
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        ' A new DoCpy is made on each click, so every run gets its own dialog.
        DoCpyInstance = New DoCpy

        ' Finally restores the form and cursor, even after the early Exit Sub below.
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Call Moromoro.ListClear(DoCpyInstance)

        Try

            If Moromoro.InOutCheck(txtIn.Text, txtOut.Text) = False Then Exit Sub

            ' Both branches make the same call, with the flag passed through unchanged.
            If FileCheck.Checked = True Then
                ' A False result only warns, and the dialog is still shown.
                If ItemSet.MultiOneSet(txtIn.Text, txtOut.Text, EndKey.Text, LeftKgr.Text, RightKgr.Text, FileCheck.Checked, DoCpyInstance) = False Then
                    MessageBox.Show("ファイルチェック時にエラーが発生したファイルが存在します、エラーログを確認してください", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                If ItemSet.MultiOneSet(txtIn.Text, txtOut.Text, EndKey.Text, LeftKgr.Text, RightKgr.Text, FileCheck.Checked, DoCpyInstance) = False Then
                    MessageBox.Show("ファイルチェック時にエラーが発生したファイルが存在します、エラーログを確認してください", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
            ' ListSet runs after MultiOneSet, so the dialog shows this run's results.
            Call Moromoro.ListSet(DoCpyInstance)
            DoCpyInstance.ShowDialog()

        Catch ex As Exception
            MessageBox.Show("予期せぬエラーが発生したため、処理を終了します" & vbCrLf & vbCrLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' ShowDialog does not dispose the form when it closes, and an early exit or an error skips
            ' it, so the form is released here.
            DoCpyInstance.Dispose()
            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try

    End Sub

    '入力フォルダ設定
    Private Sub Command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command4.Click
        ' When InOutSet returns False, the box keeps its old text.
        If Moromoro.InOutSet() Then txtIn.Text = ItemSet.karipath
    End Sub

    '出力フォルダ設定
    Private Sub Command5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command5.Click
        If Moromoro.InOutSet() Then txtOut.Text = ItemSet.karipath
    End Sub

    '終了
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

End Class
