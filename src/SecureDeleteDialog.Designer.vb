Partial Class SecureDeleteDialog
	Inherits System.Windows.Forms.Form
	Private components As System.ComponentModel.IContainer
	Private openFileDialog1 As System.Windows.Forms.OpenFileDialog
	Private label1 As System.Windows.Forms.Label
	Friend textBox1 As System.Windows.Forms.TextBox
	Private button1 As System.Windows.Forms.Button
	Private label2 As System.Windows.Forms.Label
	Friend rka As System.Windows.Forms.NumericUpDown
	Private label3 As System.Windows.Forms.Label
	Friend zka As System.Windows.Forms.NumericUpDown
	Friend checkBox2 As System.Windows.Forms.CheckBox
	Private button2 As System.Windows.Forms.Button
	Private button3 As System.Windows.Forms.Button

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private Sub InitializeComponent()
		Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog()
		Me.label1 = New System.Windows.Forms.Label()
		Me.textBox1 = New System.Windows.Forms.TextBox()
		Me.button1 = New System.Windows.Forms.Button()
		Me.label2 = New System.Windows.Forms.Label()
		Me.rka = New System.Windows.Forms.NumericUpDown()
		Me.label3 = New System.Windows.Forms.Label()
		Me.zka = New System.Windows.Forms.NumericUpDown()
		Me.checkBox2 = New System.Windows.Forms.CheckBox()
		Me.button2 = New System.Windows.Forms.Button()
		Me.button3 = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'openFileDialog1
		'
		Me.openFileDialog1.Title = "完全削除するファイル"
		'
		'label1
		'
		Me.label1.Location = New System.Drawing.Point(12, 9)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(300, 16)
		Me.label1.Text = "完全削除するファイル"
		'
		'textBox1
		'
		Me.textBox1.Location = New System.Drawing.Point(12, 26)
		Me.textBox1.Name = "textBox1"
		Me.textBox1.Size = New System.Drawing.Size(219, 19)
		Me.textBox1.TabIndex = 0
		'
		'button1
		'
		Me.button1.Location = New System.Drawing.Point(237, 24)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(75, 23)
		Me.button1.TabIndex = 1
		Me.button1.Text = "参照..."
		AddHandler Me.button1.Click, AddressOf Me.Button1Click
		'
		'label2
		'
		Me.label2.Location = New System.Drawing.Point(12, 58)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(200, 16)
		Me.label2.Text = "ランダム書き込み回数"
		'
		'rka
		'
		Me.rka.Location = New System.Drawing.Point(237, 54)
		Me.rka.Name = "rka"
		Me.rka.Size = New System.Drawing.Size(75, 19)
		Me.rka.TabIndex = 2
		'
		'label3
		'
		Me.label3.Location = New System.Drawing.Point(12, 83)
		Me.label3.Name = "label3"
		Me.label3.Size = New System.Drawing.Size(200, 16)
		Me.label3.Text = "0書き込み回数"
		'
		'zka
		'
		Me.zka.Location = New System.Drawing.Point(237, 79)
		Me.zka.Name = "zka"
		Me.zka.Size = New System.Drawing.Size(75, 19)
		Me.zka.TabIndex = 3
		'
		'checkBox2
		'
		Me.checkBox2.Location = New System.Drawing.Point(12, 104)
		Me.checkBox2.Name = "checkBox2"
		Me.checkBox2.Size = New System.Drawing.Size(300, 20)
		Me.checkBox2.TabIndex = 4
		Me.checkBox2.Text = "書き込みごとに確認する"
		'
		'button2
		'
		Me.button2.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.button2.Location = New System.Drawing.Point(156, 132)
		Me.button2.Name = "button2"
		Me.button2.Size = New System.Drawing.Size(75, 23)
		Me.button2.TabIndex = 5
		Me.button2.Text = "OK"
		'
		'button3
		'
		Me.button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.button3.Location = New System.Drawing.Point(237, 132)
		Me.button3.Name = "button3"
		Me.button3.Size = New System.Drawing.Size(75, 23)
		Me.button3.TabIndex = 6
		Me.button3.Text = "キャンセル"
		'
		'SecureDeleteDialog
		'
		Me.AcceptButton = Me.button2
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.button3
		Me.ClientSize = New System.Drawing.Size(324, 167)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.textBox1)
		Me.Controls.Add(Me.button1)
		Me.Controls.Add(Me.label2)
		Me.Controls.Add(Me.rka)
		Me.Controls.Add(Me.label3)
		Me.Controls.Add(Me.zka)
		Me.Controls.Add(Me.checkBox2)
		Me.Controls.Add(Me.button2)
		Me.Controls.Add(Me.button3)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "SecureDeleteDialog"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "ファイルの完全削除"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
End Class
