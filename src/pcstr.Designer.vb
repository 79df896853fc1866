Partial Class pcstr
	Inherits System.Windows.Forms.Form
	Private components As System.ComponentModel.IContainer
	Private checkBox1 As System.Windows.Forms.CheckBox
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
		Me.checkBox1 = New System.Windows.Forms.CheckBox()
		Me.button1 = New System.Windows.Forms.Button()
		Me.button2 = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'checkBox1
		'
		Me.checkBox1.Location = New System.Drawing.Point(12, 12)
		Me.checkBox1.Name = "checkBox1"
		Me.checkBox1.Size = New System.Drawing.Size(300, 20)
		Me.checkBox1.TabIndex = 0
		Me.checkBox1.Text = "Windowsの起動時にEncformを起動する"
		'
		'button1
		'
		Me.button1.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.button1.Location = New System.Drawing.Point(156, 44)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(75, 23)
		Me.button1.TabIndex = 1
		Me.button1.Text = "OK"
		AddHandler Me.button1.Click, AddressOf Me.Button1Click
		'
		'button2
		'
		Me.button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.button2.Location = New System.Drawing.Point(237, 44)
		Me.button2.Name = "button2"
		Me.button2.Size = New System.Drawing.Size(75, 23)
		Me.button2.TabIndex = 2
		Me.button2.Text = "キャンセル"
		'
		'pcstr
		'
		Me.AcceptButton = Me.button1
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.button2
		Me.ClientSize = New System.Drawing.Size(324, 79)
		Me.Controls.Add(Me.checkBox1)
		Me.Controls.Add(Me.button1)
		Me.Controls.Add(Me.button2)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "pcstr"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "PC起動"
		AddHandler Load, AddressOf Me.PcstrLoad
		Me.ResumeLayout(False)
	End Sub
End Class
