Partial Public Class about
	Public Sub New()
		InitializeComponent()
	End Sub

	Sub AboutLoad(ByVal sender As Object, ByVal e As System.EventArgs)
		label1.Text = My.Application.Info.ProductName
		' The label joins バージョン and the version's string form with one space.
		label2.Text = "バージョン " & My.Application.Info.Version.ToString
		label3.Text = My.Application.Info.Copyright
	End Sub
End Class
