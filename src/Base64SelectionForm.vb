Partial Public Class Base64SelectionForm
	''' <summary>
	''' The tests close it with its 暗号化Base64 or 通常のBase64 button.
	''' </summary>
	Public Sub New()
		InitializeComponent()
	End Sub
End Class
