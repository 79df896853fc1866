Partial Public Class HintDialog
	''' <summary>
	''' Shown at start for an old proid until its OK is pressed.
	''' </summary>
	Public Sub New()
		InitializeComponent()
	End Sub
End Class
