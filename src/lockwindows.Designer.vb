Partial Class lockwindows
	Inherits System.Windows.Forms.Form
	Private components As System.ComponentModel.IContainer
	Private label1 As System.Windows.Forms.Label
	Private textBox1 As System.Windows.Forms.TextBox
	Private button1 As System.Windows.Forms.Button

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
		Me.SuspendLayout()
		'
		'label1
		'
		Me.label1.Location = New System.Drawing.Point(40, 40)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(300, 18)
		Me.label1.Text = "ロックを解除するにはマスターキーを入力してください。"
		'
		'textBox1
		'
		Me.textBox1.Location = New System.Drawing.Point(40, 64)
		Me.textBox1.Name = "textBox1"
		Me.textBox1.Size = New System.Drawing.Size(219, 19)
		Me.textBox1.TabIndex = 0
		Me.textBox1.UseSystemPasswordChar = True
		'
		'button1
		'
		Me.button1.Location = New System.Drawing.Point(265, 62)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(75, 23)
		Me.button1.TabIndex = 1
		Me.button1.Text = "解除"
		AddHandler Me.button1.Click, AddressOf Me.Button1Click
		'
		'lockwindows
		'
		Me.AcceptButton = Me.button1
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(380, 120)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.textBox1)
		Me.Controls.Add(Me.button1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Name = "lockwindows"
		Me.ShowInTaskbar = False
		Me.Text = "ロック"
		Me.TopMost = True
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		AddHandler FormClosing, AddressOf Me.LockwindowsFormClosing
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
End Class
