Partial Public Class genid
	Public Sub New()
		InitializeComponent()
	End Sub

	Sub GenidLoad(ByVal sender As Object, ByVal e As System.EventArgs)
		' Shows the code held in MainForm's shared lcode field on load.
		textBox1.Text = MainForm.lcode
	End Sub
End Class
