Partial Public Class passreq
	''' <summary>
	''' Password prompt when opening or decrypting; it is asked again after a wrong password.
	''' </summary>
	Public Sub New()
		InitializeComponent()
	End Sub
End Class
