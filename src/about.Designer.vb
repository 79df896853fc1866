Partial Class about
	Inherits System.Windows.Forms.Form
	Private components As System.ComponentModel.IContainer
	Private label1 As System.Windows.Forms.Label
	Private label2 As System.Windows.Forms.Label
	Private label3 As System.Windows.Forms.Label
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
		Me.label2 = New System.Windows.Forms.Label()
		Me.label3 = New System.Windows.Forms.Label()
		Me.button1 = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'label1
		'
		Me.label1.Location = New System.Drawing.Point(12, 9)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(260, 18)
		'
		'label2
		'
		Me.label2.Location = New System.Drawing.Point(12, 30)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(260, 18)
		'
		'label3
		'
		Me.label3.Location = New System.Drawing.Point(12, 51)
		Me.label3.Name = "label3"
		Me.label3.Size = New System.Drawing.Size(260, 18)
		'
		'button1
		'
		Me.button1.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.button1.Location = New System.Drawing.Point(197, 78)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(75, 23)
		Me.button1.TabIndex = 0
		Me.button1.Text = "OK"
		'
		'about
		'
		Me.AcceptButton = Me.button1
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.button1
		Me.ClientSize = New System.Drawing.Size(284, 113)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.label2)
		Me.Controls.Add(Me.label3)
		Me.Controls.Add(Me.button1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "about"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "バージョン情報"
		AddHandler Load, AddressOf Me.AboutLoad
		Me.ResumeLayout(False)
	End Sub
End Class
