Partial Public Class opt
	Public Sub New()
		InitializeComponent()
	End Sub

	' AnimateWindow flags of menu effect index: AW_SLIDE &H40000, AW_VER_POSITIVE &H4, AW_BLEND &H80000, AW_CENTER &H10, AW_ACTIVATE &H20000
	Public Function GetKV(ByVal index As Integer) As Integer
		' Index 1 blends, 2 expands from the centre, and any other index (0 included) slides down;
		' all three activate the window.
		Select Case index
			Case 1
				Return &H80000 Or &H20000
			Case 2
				Return &H10 Or &H20000
			Case Else
				Return &H40000 Or &H4 Or &H20000
		End Select
	End Function

	Sub OptVisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		If Not Me.Visible Then
			Return
		End If
		' Every value below is read from and written under this path.
		Dim p As String = "Software\ixnono\encform"
		' As LoadSettings reads them: the user's value, else the machine-wide one, else the default.
		Dim v As Func(Of String, Object, String) = Function(n, d) ixnono.regtool.strregread(p, n, My.Forms.MainForm._registration.rl(p, n, d, False, False))
		' Th sits under a separate shared key and defaults to 0 when absent; CreateSubKey makes
		' the key if it is missing.
		Dim reg As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\commons\common")
		Me.Th.SelectedIndex = reg.GetValue("Th", 0)
		reg.Close()
		' The string results convert implicitly to Boolean and Decimal, e.g. "True" checks abak
		' and "60" sets lotime to 60.
		Me.abak.Checked = v("abak", "True")
		Me.bkan.Value = v("bkan", "0")
		Me.rndw.Value = v("rndw", "1")
		Me.zerw.Value = v("zerw", "1")
		Me.lotime.Value = v("lotime", "60")
		Me.useDO.Checked = v("useDO", "True")
		' Without a stored font, the editor's current font name and size are shown.
		Me.FontName.Text = v("FontName", My.Forms.MainForm._editorFont.Name)
		Me.FontSize.Value = v("FontSize", My.Forms.MainForm._editorFont.Size)
		Me.useAn.Checked = v("useAn", "True")
		Me.AKouka.SelectedIndex = v("AKouka", "0")
		Me.useN.Checked = v("useN", "False")
		Me.edB.Checked = v("edB", "False")
		Me.alon.Checked = v("alon", "False")
	End Sub

	Sub Button1Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim p As String = "Software\ixnono\encform"
		' Th is stored as the integer index under the shared key.
		My.Computer.Registry.CurrentUser.CreateSubKey("Software\commons\common").SetValue("Th", Me.Th.SelectedIndex)
		ixnono.regtool.strregset(p, "abak", Me.abak.Checked)
		ixnono.regtool.strregset(p, "bkan", Me.bkan.Value)
		ixnono.regtool.strregset(p, "rndw", Me.rndw.Value)
		ixnono.regtool.strregset(p, "zerw", Me.zerw.Value)
		ixnono.regtool.strregset(p, "lotime", Me.lotime.Value)
		ixnono.regtool.strregset(p, "useDO", Me.useDO.Checked)
		ixnono.regtool.strregset(p, "FontName", Me.FontName.Text)
		ixnono.regtool.strregset(p, "FontSize", Me.FontSize.Value)
		ixnono.regtool.strregset(p, "useAn", Me.useAn.Checked)
		ixnono.regtool.strregset(p, "AKouka", Me.AKouka.SelectedIndex)
		ixnono.regtool.strregset(p, "useN", Me.useN.Checked)
		ixnono.regtool.strregset(p, "edB", Me.edB.Checked)
		ixnono.regtool.strregset(p, "alon", Me.alon.Checked)
		' Reloading makes the new values take effect at once, as the settings test checks for the
		' font size.
		My.Forms.MainForm.LoadSettings()
	End Sub
End Class
