Partial Public Class kioku
	''' <summary>
	''' Passed unchanged to pwkiokure and negated to pwkiokuch for every slot.
	''' </summary>
	Public md5k As Boolean
	''' <summary>
	''' The chosen slot's stored password; reset to Nothing whenever the form is shown, so it stays
	''' Nothing unless Button1Click reads a slot.
	''' </summary>
	Public keyx As String

	Public Sub New()
		InitializeComponent()
	End Sub

	Sub KiokuVisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		' Refills the list only when the form becomes visible, and again after each store or
		' delete.
		If Not Me.Visible Then
			Return
		End If
		keyx = Nothing
		' Keeps the selection over the refill; -1 (nothing selected) becomes 0, which is slot 1.
		Dim sel As Integer = Me.listBox1.SelectedIndex
		Me.listBox1.Items.Clear()
		For i As Integer = 1 To 9
			' Item i-1 stands for slot i, so the handlers below use SelectedIndex + 1.
			If My.Forms.MainForm.pwkiokuch(CStr(i), Not md5k) Then
				Me.listBox1.Items.Add(i & ": 使用中")
			Else
				Me.listBox1.Items.Add(i & ": 空き")
			End If
		Next
		Me.listBox1.SelectedIndex = Math.Max(sel, 0)
	End Sub

	' The master key, asked while MainForm has none issued.
	Private Function MasterKeyCheck() As Boolean
		' Once a key is accepted, the shared flag skips the prompt for the rest of the run.
		If MainForm._masterKeyIssued Then
			Return True
		End If
		Dim master As String = My.Forms.MainForm.pwkiokure("master", True)
		Dim mk As String
		' An empty stored master counts as none, since = Nothing is also true for an empty string.
		If master = Nothing Then
			mk = My.Forms.MainForm.PromptPassword("マスターキーを設定してください。", True, True)
		Else
			mk = My.Forms.MainForm.PromptPassword("マスターキーを入力してください。", True, True)
		End If
		If mk = Nothing Then
			Return False
		End If
		' With no stored master, the typed key becomes the master instead of being compared.
		If master = Nothing Then
			My.Forms.MainForm.PasswordMemoryWrite("master", mk, True)
		ElseIf mk <> master Then
			ixnono.mb.sharedclass.msgboxex("マスターキーが違います", "入力されたマスターキーが正しくありません。", "エラー", MessageBoxIcon.Error)
			Return False
		End If
		MainForm.mkey = mk
		MainForm._masterKeyIssued = True
		Return True
	End Function

	Sub Button1Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim no As String = CStr(Me.listBox1.SelectedIndex + 1)
		' OrElse: an empty slot returns before the master key is asked.
		If Not My.Forms.MainForm.pwkiokuch(no, Not md5k) OrElse Not MasterKeyCheck() Then
			Return
		End If
		keyx = My.Forms.MainForm.pwkiokure(no, md5k)
		' Setting DialogResult ends the modal dialog with OK.
		Me.DialogResult = DialogResult.OK
	End Sub

	Sub Button2Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If Not MasterKeyCheck() Then
			Return
		End If
		Dim key As String = My.Forms.MainForm.PromptPassword("記憶するパスワードを入力してください。", False, True)
		If key = Nothing Then
			Return
		End If
		My.Forms.MainForm.PasswordMemoryWrite(CStr(Me.listBox1.SelectedIndex + 1), key)
		KiokuVisibleChanged(sender, e)
	End Sub

	Sub Button3Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If Not MasterKeyCheck() Then
			Return
		End If
		My.Forms.MainForm.pwkiokudel(CStr(Me.listBox1.SelectedIndex + 1))
		KiokuVisibleChanged(sender, e)
	End Sub
End Class
