''' <summary>
''' Runs the author-folder sorting screen. A click on Command1 first validates the input and output
''' folders. It then has ItemSet fill a fresh DoCpy with either folder entries or file entries, and
''' shows that DoCpy modally so that its own buttons carry out the work. The form stays disabled
''' under a wait cursor for the whole run, including while the modal DoCpy is open. Command4 and
''' Command5 fill the folder boxes from ItemSet.karipath after Moromoro.InOutSet returns True.
''' </summary>
Public Class AuthorOne

    Public DoCpyInstance As DoCpy

    '作者別フォルダ統一
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        ' A new DoCpy is made on each click, because the Finally block below disposes the previous
        ' one.
        DoCpyInstance = New DoCpy

        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Call Moromoro.ListClear(DoCpyInstance)

        Try

            ' Exit Sub here still passes through Finally, so the form is re-enabled and the DoCpy
            ' is disposed without being shown.
            If Moromoro.InOutCheck(txtIn.Text, txtOut.Text) = False Then Exit Sub

            If DirCheck.Checked = True Then
                If ItemSet.AuthorDirOneSet(txtIn.Text, txtOut.Text, LeftKgr.Text, RightKgr.Text, NameKey.Text, DoCpyInstance) = False Then
                    MessageBox.Show("ファイルチェック時にエラーが発生したファイルが存在します、エラーログを確認してください", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                If ItemSet.AuthorFileOneSet(txtIn.Text, txtOut.Text, LeftKgr.Text, RightKgr.Text, NameKey.Text, DoCpyInstance) = False Then
                    MessageBox.Show("ファイルチェック時にエラーが発生したファイルが存在します、エラーログを確認してください", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
            Call Moromoro.ListSet(DoCpyInstance)
            DoCpyInstance.ShowDialog()

        Catch ex As Exception
            MessageBox.Show("予期せぬエラーが発生したため、処理を終了します" & vbCrLf & vbCrLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            DoCpyInstance.Dispose()
            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try

    End Sub

    '入力フォルダ設定
    Private Sub Command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command4.Click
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
