<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CsvOne
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Command5 = New System.Windows.Forms.Button()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.CsvPath = New System.Windows.Forms.TextBox()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.txtOut = New System.Windows.Forms.TextBox()
        Me.txtIn = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.PerfectCheck = New System.Windows.Forms.CheckBox()
        Me.DirCheck = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.SystemColors.Control
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Location = New System.Drawing.Point(449, 91)
        Me.Command5.Name = "Command5"
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.Size = New System.Drawing.Size(41, 19)
        Me.Command5.TabIndex = 3
        Me.Command5.Text = "Ｄｉｒ"
        Me.Command5.UseVisualStyleBackColor = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(449, 42)
        Me.Command4.Name = "Command4"
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.Size = New System.Drawing.Size(41, 19)
        Me.Command4.TabIndex = 1
        Me.Command4.Text = "Ｄｉｒ"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'CsvPath
        '
        Me.CsvPath.AcceptsReturn = True
        Me.CsvPath.BackColor = System.Drawing.SystemColors.Window
        Me.CsvPath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CsvPath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CsvPath.Location = New System.Drawing.Point(12, 160)
        Me.CsvPath.MaxLength = 0
        Me.CsvPath.Name = "CsvPath"
        Me.CsvPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CsvPath.Size = New System.Drawing.Size(290, 19)
        Me.CsvPath.TabIndex = 4
        '
        'Command2
        '
        Me.Command2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(423, 168)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(59, 42)
        Me.Command2.TabIndex = 9
        Me.Command2.Text = "終了"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'txtOut
        '
        Me.txtOut.AcceptsReturn = True
        Me.txtOut.BackColor = System.Drawing.SystemColors.Window
        Me.txtOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOut.Location = New System.Drawing.Point(12, 116)
        Me.txtOut.MaxLength = 0
        Me.txtOut.Name = "txtOut"
        Me.txtOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOut.Size = New System.Drawing.Size(478, 19)
        Me.txtOut.TabIndex = 2
        '
        'txtIn
        '
        Me.txtIn.AcceptsReturn = True
        Me.txtIn.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn.Location = New System.Drawing.Point(12, 64)
        Me.txtIn.MaxLength = 0
        Me.txtIn.Name = "txtIn"
        Me.txtIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn.Size = New System.Drawing.Size(478, 19)
        Me.txtIn.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(12, 143)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(198, 14)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "名前表CSVファイル名"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(12, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(94, 14)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "出力フォルダ名"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(94, 14)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "入力フォルダ名"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(151, 17)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "名前表フォルダ振分処理"
        '
        'Command1
        '
        Me.Command1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(313, 168)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(104, 42)
        Me.Command1.TabIndex = 9
        Me.Command1.Text = "移動予定ファイル取得処理実行"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'PerfectCheck
        '
        Me.PerfectCheck.AutoSize = True
        Me.PerfectCheck.Location = New System.Drawing.Point(12, 187)
        Me.PerfectCheck.Name = "PerfectCheck"
        Me.PerfectCheck.Size = New System.Drawing.Size(96, 16)
        Me.PerfectCheck.TabIndex = 5
        Me.PerfectCheck.Text = "名前が完全一致"
        Me.PerfectCheck.UseVisualStyleBackColor = True
        '
        'DirCheck
        '
        Me.DirCheck.AutoSize = True
        Me.DirCheck.Location = New System.Drawing.Point(120, 187)
        Me.DirCheck.Name = "DirCheck"
        Me.DirCheck.Size = New System.Drawing.Size(120, 16)
        Me.DirCheck.TabIndex = 6
        Me.DirCheck.Text = "フォルダを対象にする"
        Me.DirCheck.UseVisualStyleBackColor = True
        '
        'CsvOne
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 222)
        Me.Controls.Add(Me.DirCheck)
        Me.Controls.Add(Me.PerfectCheck)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Command5)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.CsvPath)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.txtOut)
        Me.Controls.Add(Me.txtIn)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "CsvOne"
        Me.Text = "ralleren-system"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Command5 As System.Windows.Forms.Button
    Public WithEvents Command4 As System.Windows.Forms.Button
    Public WithEvents CsvPath As System.Windows.Forms.TextBox
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents txtOut As System.Windows.Forms.TextBox
    Public WithEvents txtIn As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents PerfectCheck As System.Windows.Forms.CheckBox
    Public WithEvents DirCheck As System.Windows.Forms.CheckBox
End Class
