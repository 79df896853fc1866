Partial Public Class Base64SelectionForm
	Public Sub New()
		InitializeComponent()
	End Sub

	Public Function showdialog2() As DialogResult
		Return Me.ShowDialog()
	End Function
End Class
