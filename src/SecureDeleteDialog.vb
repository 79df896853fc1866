Partial Public Class SecureDeleteDialog
	Public Sub New()
		InitializeComponent()
	End Sub

	Sub Button1Click(ByVal sender As Object, ByVal e As System.EventArgs)
		' Cancelling the picker leaves whatever path is already in textBox1.
		If Me.openFileDialog1.ShowDialog() = DialogResult.OK Then
			Me.textBox1.Text = Me.openFileDialog1.FileName
		End If
	End Sub
End Class
