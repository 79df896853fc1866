Partial Class Base64SelectionForm
	Inherits System.Windows.Forms.Form
	Private components As System.ComponentModel.IContainer
	Public _openEncodeDialog As System.Windows.Forms.OpenFileDialog
	Public _saveDecodeDialog As System.Windows.Forms.SaveFileDialog
	Private label1 As System.Windows.Forms.Label
	Private button1 As System.Windows.Forms.Button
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
		Me._openEncodeDialog = New System.Windows.Forms.OpenFileDialog()
		Me._saveDecodeDialog = New System.Windows.Forms.SaveFileDialog()
		Me.label1 = New System.Windows.Forms.Label()
		Me.button1 = New System.Windows.Forms.Button()
		Me.button2 = New System.Windows.Forms.Button()
		Me.button3 = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'_openEncodeDialog
		'
		Me._openEncodeDialog.Title = "Base64にエンコードするファイル"
		'
		'_saveDecodeDialog
		'
		Me._saveDecodeDialog.Title = "デコードしたデータの保存先"
		'
		'label1
		'
		Me.label1.Location = New System.Drawing.Point(12, 9)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(300, 36)
		Me.label1.Text = "Base64の種類を選んでください。"
		'
		'button1
		'
		Me.button1.DialogResult = System.Windows.Forms.DialogResult.Yes
		Me.button1.Location = New System.Drawing.Point(12, 48)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(100, 23)
		Me.button1.TabIndex = 0
		Me.button1.Text = "暗号化Base64"
		'
		'button2
		'
		Me.button2.DialogResult = System.Windows.Forms.DialogResult.No
		Me.button2.Location = New System.Drawing.Point(118, 48)
		Me.button2.Name = "button2"
		Me.button2.Size = New System.Drawing.Size(100, 23)
		Me.button2.TabIndex = 1
		Me.button2.Text = "通常のBase64"
		'
		'button3
		'
		Me.button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.button3.Location = New System.Drawing.Point(237, 48)
		Me.button3.Name = "button3"
		Me.button3.Size = New System.Drawing.Size(75, 23)
		Me.button3.TabIndex = 2
		Me.button3.Text = "キャンセル"
		'
		'Base64SelectionForm
		'
		Me.AcceptButton = Me.button1
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.button3
		Me.ClientSize = New System.Drawing.Size(324, 83)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.button1)
		Me.Controls.Add(Me.button2)
		Me.Controls.Add(Me.button3)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Base64SelectionForm"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Base64"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
End Class
