Partial Public Class autogen
	Private chars As String

	Public Sub New()
		InitializeComponent()
	End Sub

	Public Sub pwgen(ByVal chars As String)
		' Button1Click draws from the kept alphabet; ShowDialog blocks until the form closes.
		Me.chars = chars
		Me.ShowDialog()
	End Sub

	Sub Button1Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim rd As New System.Security.Cryptography.RNGCryptoServiceProvider
		Dim rb(3) As Byte
		Dim pw As String = ""
		For i As Integer = 1 To CInt(Me.numericUpDown1.Value)
			rd.GetBytes(rb)
			' Four random bytes are read as a UInt32 and taken modulo the alphabet length, e.g. 70
			' Mod 62 gives index 8.
			pw &= chars.Substring(CInt(BitConverter.ToUInt32(rb, 0) Mod CUInt(chars.Length)), 1)
		Next
		Me.textBox1.Text = pw
	End Sub
End Class
