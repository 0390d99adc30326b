''' <summary>
''' Menu form whose five buttons each open one operation screen through its default instance with
''' Show. The screens are therefore modeless, several can be open together, and a second click on
''' the same button shows the same instance again.
''' </summary>
Public Class start

    '全ファイルコピー処理
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        AllCpy.Show()
    End Sub

    'サブフォルダ内ファイル抽出処理
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        SubCpy.Show()
    End Sub

    '特定複数ファイル統一処理
    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        MultiOne.Show()
    End Sub

    '作者別フォルダ統一処理
    Private Sub Command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command4.Click
        AuthorOne.Show()
    End Sub

    '名前表フォルダ振分処理
    Private Sub Command5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command5.Click
        CsvOne.Show()
    End Sub

End Class
