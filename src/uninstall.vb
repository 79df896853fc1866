Partial Public Class uninstall
	Public Sub New()
		InitializeComponent()
	End Sub

	Sub UninstallLoad(ByVal sender As Object, ByVal e As System.EventArgs)
		If ixnono.mb.sharedclass.msgboxex("設定の削除", "このプログラムの設定をすべて削除しますか?", "プログラムの変更と削除", MessageBoxIcon.Question, MessageBoxButtons.YesNo) = DialogResult.Yes Then
			' Removes both per-user trees; False skips missing ones without an error.
			My.Computer.Registry.CurrentUser.DeleteSubKeyTree("Software\ixnono\encform", False)
			My.Computer.Registry.CurrentUser.DeleteSubKeyTree("Software\ixnono\enctools", False)
		End If
		' Closes inside Load whatever the answer, so only the question is ever seen.
		Me.Close()
	End Sub
End Class
