''' <summary>
''' Copies files whose names contain a user-entered key from an input folder to an output folder,
''' after a confirmation prompt and a path check by Moromoro.InOutCheck. The two browse buttons call
''' Moromoro.InOutSet and, when it returns True, read the chosen path from ItemSet.karipath into the
''' input or output box.
''' </summary>
Public Class SubCpy
    Inherits System.Windows.Forms.Form

	'実行ボタン押下
	Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click

        Dim lngKen As Integer
        Dim strKeyFile As String
        Dim strDateStart As Date

        ' The Finally block restores the cursor and re-enables the form on every exit, including
        ' the early returns after a declined prompt or a failed path check.
        Me.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The start time is taken before the confirmation prompt, so the reported start includes
        ' the time spent on that dialog.
        strDateStart = DateTime.Now
        lngKen = 0
        ' Wraps the key in wildcards, so "abc" becomes "*abc*".
        strKeyFile = "*" & FileNameKey.Text & "*"

		Try

            '実行の最終確認
            If MessageBox.Show("コピー処理を開始するとキャンセルできません。実行しますか？", "", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                MessageBox.Show("処理を終了します")
                Exit Sub
            End If

            Dim strDateEnd As Date

			'フォルダパス入力チェック
			If Moromoro.InOutCheck(txtIn.Text, txtOut.Text) = False Then
				Exit Sub
			End If

            '処理実行、エラー件数加算
            lngKen = lngKen + ItemSet.SubDirFileCopy(txtIn.Text, txtOut.Text, strKeyFile)

            'メイン処理ここまで==========================================
            strDateEnd = DateTime.Now

            ' The error count shown is the value returned by ItemSet.SubDirFileCopy, added to
            ' zero.
            MsgBox("移動処理完了" & vbCrLf & vbCrLf & _
                    "処理エラー発生件数　　：" & lngKen & vbCrLf & _
                    "開始時刻：" & strDateStart & vbCrLf & _
                    "終了時刻：" & strDateEnd)

        Catch Exception1 As Exception
            MessageBox.Show("予期せぬエラーが発生したため、処理を終了します" & vbCrLf & vbCrLf & Exception1.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Me.Enabled = True
        End Try
	End Sub

	'フォルダダイアログボックス
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click

		'空白でOKボタン押下時は何もしない
		If Moromoro.InOutSet() = True Then
			'フォルダ名設定
			txtIn.Text = ItemSet.karipath
		End If

		Exit Sub


    End Sub

	'フォルダダイアログボックス
	Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
		'空白でOKボタン押下時は何もしない
		If Moromoro.InOutSet() = True Then
			'フォルダ名設定
			txtOut.Text = ItemSet.karipath
		End If

		Exit Sub

    End Sub

    '終了
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
End Class
