Partial Class kioku
	Inherits System.Windows.Forms.Form
	Private components As System.ComponentModel.IContainer
	Friend label1 As System.Windows.Forms.Label
	Private listBox1 As System.Windows.Forms.ListBox
	Private button1 As System.Windows.Forms.Button
	Private button2 As System.Windows.Forms.Button
	Private button3 As System.Windows.Forms.Button
	Private button4 As System.Windows.Forms.Button
	Private button5 As System.Windows.Forms.Button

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
		Me.listBox1 = New System.Windows.Forms.ListBox()
		Me.button1 = New System.Windows.Forms.Button()
		Me.button2 = New System.Windows.Forms.Button()
		Me.button3 = New System.Windows.Forms.Button()
		Me.button4 = New System.Windows.Forms.Button()
		Me.button5 = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'label1
		'
		Me.label1.Location = New System.Drawing.Point(12, 9)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(300, 36)
		Me.label1.Text = "パスワードを入力してください。"
		'
		'listBox1
		'
		Me.listBox1.ItemHeight = 12
		Me.listBox1.Location = New System.Drawing.Point(12, 48)
		Me.listBox1.Name = "listBox1"
		Me.listBox1.Size = New System.Drawing.Size(200, 136)
		Me.listBox1.TabIndex = 0
		'
		'button1
		'
		Me.button1.Location = New System.Drawing.Point(224, 48)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(88, 23)
		Me.button1.TabIndex = 1
		Me.button1.Text = "使用"
		AddHandler Me.button1.Click, AddressOf Me.Button1Click
		'
		'button2
		'
		Me.button2.Location = New System.Drawing.Point(224, 77)
		Me.button2.Name = "button2"
		Me.button2.Size = New System.Drawing.Size(88, 23)
		Me.button2.TabIndex = 2
		Me.button2.Text = "記憶"
		AddHandler Me.button2.Click, AddressOf Me.Button2Click
		'
		'button3
		'
		Me.button3.Location = New System.Drawing.Point(224, 106)
		Me.button3.Name = "button3"
		Me.button3.Size = New System.Drawing.Size(88, 23)
		Me.button3.TabIndex = 3
		Me.button3.Text = "削除"
		AddHandler Me.button3.Click, AddressOf Me.Button3Click
		'
		'button4
		'
		Me.button4.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.button4.Location = New System.Drawing.Point(224, 135)
		Me.button4.Name = "button4"
		Me.button4.Size = New System.Drawing.Size(88, 23)
		Me.button4.TabIndex = 4
		Me.button4.Text = "手入力"
		'
		'button5
		'
		Me.button5.DialogResult = System.Windows.Forms.DialogResult.Abort
		Me.button5.Location = New System.Drawing.Point(224, 164)
		Me.button5.Name = "button5"
		Me.button5.Size = New System.Drawing.Size(88, 23)
		Me.button5.TabIndex = 5
		Me.button5.Text = "中止"
		'
		'kioku
		'
		Me.AcceptButton = Me.button4
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.button5
		Me.ClientSize = New System.Drawing.Size(324, 199)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.listBox1)
		Me.Controls.Add(Me.button1)
		Me.Controls.Add(Me.button2)
		Me.Controls.Add(Me.button3)
		Me.Controls.Add(Me.button4)
		Me.Controls.Add(Me.button5)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "kioku"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "パスワード記憶"
		AddHandler Me.VisibleChanged, AddressOf Me.KiokuVisibleChanged
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
End Class
