Partial Public Class esegg
	''' <summary>
	''' Opened from the delete command when the document text is esegg.
	''' </summary>
	Public Sub New()
		InitializeComponent()
	End Sub
End Class
