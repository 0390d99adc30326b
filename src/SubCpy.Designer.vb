<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubCpy
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	'メモ: 以下のプロシージャは、Windows フォーム デザイナで必要です。
	'変更するには、Windows フォーム デザイナを使用して行ってください。
	'コード エディタを使用して変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Command1 = New System.Windows.Forms.Button
		Me.Command5 = New System.Windows.Forms.Button
		Me.Command4 = New System.Windows.Forms.Button
		Me.FileNameKey = New System.Windows.Forms.TextBox
		Me.Command2 = New System.Windows.Forms.Button
		Me.txtOut = New System.Windows.Forms.TextBox
		Me.txtIn = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.SuspendLayout()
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
		Me.Command1.TabIndex = 5
		Me.Command1.Text = "サブフォルダ内ファイル抽出処理実行"
		Me.Command1.UseVisualStyleBackColor = False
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
		'FileNameKey
		'
		Me.FileNameKey.AcceptsReturn = True
		Me.FileNameKey.BackColor = System.Drawing.SystemColors.Window
		Me.FileNameKey.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FileNameKey.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FileNameKey.Location = New System.Drawing.Point(12, 168)
		Me.FileNameKey.MaxLength = 0
		Me.FileNameKey.Name = "FileNameKey"
		Me.FileNameKey.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FileNameKey.Size = New System.Drawing.Size(115, 19)
		Me.FileNameKey.TabIndex = 4
		Me.FileNameKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
		Me.Command2.TabIndex = 6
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
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(12, 96)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(94, 14)
		Me.Label3.TabIndex = 30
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
		Me.Label2.TabIndex = 28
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
		Me.Label1.Size = New System.Drawing.Size(168, 17)
		Me.Label1.TabIndex = 26
		Me.Label1.Text = "サブフォルダ内ファイル抽出処理"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(133, 168)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(126, 19)
		Me.Label4.TabIndex = 36
		Me.Label4.Text = "がファイル名に含まれる"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'SubCpy
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(494, 222)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.Command5)
		Me.Controls.Add(Me.Command4)
		Me.Controls.Add(Me.FileNameKey)
		Me.Controls.Add(Me.Command2)
		Me.Controls.Add(Me.txtOut)
		Me.Controls.Add(Me.txtIn)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.Name = "SubCpy"
		Me.Text = "ralleren-system"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Command5 As System.Windows.Forms.Button
	Public WithEvents Command4 As System.Windows.Forms.Button
	Public WithEvents FileNameKey As System.Windows.Forms.TextBox
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents txtOut As System.Windows.Forms.TextBox
	Public WithEvents txtIn As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
#End Region 
End Class
