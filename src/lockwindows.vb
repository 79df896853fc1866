Partial Public Class lockwindows
	''' <summary>
	''' Set only on a match; until then FormClosing cancels each close.
	''' </summary>
	Private unlocked As Boolean

	Public Sub New()
		InitializeComponent()
	End Sub

	Sub Button1Click(ByVal sender As Object, ByVal e As System.EventArgs)
		' Unlocks when the MD5 hash of the text equals the stored master entry.
		If ixnono.enc.GetMD5Hash(textBox1.Text) = My.Forms.MainForm.pwkiokure("master", True) Then
			unlocked = True
			Me.Close()
		End If
		textBox1.Text = ""
	End Sub

	Sub LockwindowsFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
		e.Cancel = Not unlocked
		' locked again for the next ShowDialog
		unlocked = False
	End Sub
End Class
