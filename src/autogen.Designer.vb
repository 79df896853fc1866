Partial Class autogen
	Inherits System.Windows.Forms.Form
	Private components As System.ComponentModel.IContainer
	Private label1 As System.Windows.Forms.Label
	Private numericUpDown1 As System.Windows.Forms.NumericUpDown
	Private button1 As System.Windows.Forms.Button
	Private textBox1 As System.Windows.Forms.TextBox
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
		Me.numericUpDown1 = New System.Windows.Forms.NumericUpDown()
		Me.button1 = New System.Windows.Forms.Button()
		Me.textBox1 = New System.Windows.Forms.TextBox()
		Me.button2 = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'label1
		'
		Me.label1.Location = New System.Drawing.Point(12, 14)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(60, 16)
		Me.label1.Text = "長さ"
		'
		'numericUpDown1
		'
		Me.numericUpDown1.Location = New System.Drawing.Point(78, 10)
		Me.numericUpDown1.Maximum = New Decimal(1000)
		Me.numericUpDown1.Minimum = New Decimal(1)
		Me.numericUpDown1.Name = "numericUpDown1"
		Me.numericUpDown1.Size = New System.Drawing.Size(75, 19)
		Me.numericUpDown1.TabIndex = 0
		Me.numericUpDown1.Value = New Decimal(16)
		'
		'button1
		'
		Me.button1.Location = New System.Drawing.Point(237, 8)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(75, 23)
		Me.button1.TabIndex = 1
		Me.button1.Text = "生成"
		AddHandler Me.button1.Click, AddressOf Me.Button1Click
		'
		'textBox1
		'
		Me.textBox1.Location = New System.Drawing.Point(12, 40)
		Me.textBox1.Name = "textBox1"
		Me.textBox1.ReadOnly = True
		Me.textBox1.Size = New System.Drawing.Size(300, 19)
		Me.textBox1.TabIndex = 2
		'
		'button2
		'
		Me.button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.button2.Location = New System.Drawing.Point(237, 70)
		Me.button2.Name = "button2"
		Me.button2.Size = New System.Drawing.Size(75, 23)
		Me.button2.TabIndex = 3
		Me.button2.Text = "閉じる"
		'
		'autogen
		'
		Me.AcceptButton = Me.button1
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.button2
		Me.ClientSize = New System.Drawing.Size(324, 105)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.numericUpDown1)
		Me.Controls.Add(Me.button1)
		Me.Controls.Add(Me.textBox1)
		Me.Controls.Add(Me.button2)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "autogen"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "パスワード生成ツール"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
End Class
