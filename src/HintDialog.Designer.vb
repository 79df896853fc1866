Partial Class HintDialog
	Inherits System.Windows.Forms.Form
	Private components As System.ComponentModel.IContainer
	Friend tfb As System.Windows.Forms.TextBox
	Friend button1 As System.Windows.Forms.Button

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private Sub InitializeComponent()
		Me.tfb = New System.Windows.Forms.TextBox()
		Me.button1 = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'tfb
		'
		Me.tfb.Location = New System.Drawing.Point(12, 12)
		Me.tfb.Multiline = True
		Me.tfb.Name = "tfb"
		Me.tfb.ReadOnly = True
		Me.tfb.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.tfb.Size = New System.Drawing.Size(400, 200)
		Me.tfb.TabIndex = 1
		'
		'button1
		'
		Me.button1.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.button1.Location = New System.Drawing.Point(337, 222)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(75, 23)
		Me.button1.TabIndex = 0
		Me.button1.Text = "OK"
		'
		'HintDialog
		'
		Me.AcceptButton = Me.button1
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.button1
		Me.ClientSize = New System.Drawing.Size(424, 257)
		Me.Controls.Add(Me.tfb)
		Me.Controls.Add(Me.button1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "HintDialog"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "ヒント"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
End Class
