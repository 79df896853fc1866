Partial Class passinput
	Inherits System.Windows.Forms.Form
	Private components As System.ComponentModel.IContainer
	Friend label1 As System.Windows.Forms.Label
	Friend textBox1 As System.Windows.Forms.TextBox
	Private button1 As System.Windows.Forms.Button
	Private button2 As System.Windows.Forms.Button

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private Sub InitializeComponent()
		Me.label1 = New System.Windows.Forms.Label()
		Me.textBox1 = New System.Windows.Forms.TextBox()
		Me.button1 = New System.Windows.Forms.Button()
		Me.button2 = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'label1
		'
		Me.label1.Location = New System.Drawing.Point(12, 9)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(300, 36)
		Me.label1.Text = "パスワードを入力してください。"
		'
		'textBox1
		'
		Me.textBox1.Location = New System.Drawing.Point(12, 48)
		Me.textBox1.Name = "textBox1"
		Me.textBox1.Size = New System.Drawing.Size(300, 19)
		Me.textBox1.TabIndex = 0
		Me.textBox1.UseSystemPasswordChar = True
		'
		'button1
		'
		Me.button1.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.button1.Location = New System.Drawing.Point(156, 78)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(75, 23)
		Me.button1.TabIndex = 1
		Me.button1.Text = "OK"
		'
		'button2
		'
		Me.button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.button2.Location = New System.Drawing.Point(237, 78)
		Me.button2.Name = "button2"
		Me.button2.Size = New System.Drawing.Size(75, 23)
		Me.button2.TabIndex = 2
		Me.button2.Text = "キャンセル"
		'
		'passinput
		'
		Me.AcceptButton = Me.button1
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.button2
		Me.ClientSize = New System.Drawing.Size(324, 113)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.textBox1)
		Me.Controls.Add(Me.button1)
		Me.Controls.Add(Me.button2)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "passinput"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "新しいパスワード"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
End Class
