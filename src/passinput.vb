Partial Public Class passinput
	''' <summary>
	''' Password prompt on saving and encrypting; the tests fill textBox1, then press OK.
	''' </summary>
	Public Sub New()
		InitializeComponent()
	End Sub
End Class
