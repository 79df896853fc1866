Partial Public Class opt
	Public Sub New()
		InitializeComponent()
	End Sub

	' AnimateWindow flags of menu effect index: AW_SLIDE &H40000, AW_VER_POSITIVE &H4, AW_BLEND &H80000, AW_CENTER &H10, AW_ACTIVATE &H20000
	Public Function GetKV(ByVal index As Integer) As Integer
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
		Dim p As String = "Software\ixnono\encform"
		Dim reg As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\commons\common")
		Me.Th.SelectedIndex = reg.GetValue("Th", 0)
		reg.Close()
		Me.abak.Checked = ixnono.regtool.strregread(p, "abak", "True")
		Me.bkan.Value = ixnono.regtool.strregread(p, "bkan", "0")
		Me.rndw.Value = ixnono.regtool.strregread(p, "rndw", "1")
		Me.zerw.Value = ixnono.regtool.strregread(p, "zerw", "1")
		Me.lotime.Value = ixnono.regtool.strregread(p, "lotime", "60")
		Me.useDO.Checked = ixnono.regtool.strregread(p, "useDO", "True")
		Me.FontName.Text = ixnono.regtool.strregread(p, "FontName", My.Forms.MainForm._editorFont.Name)
		Me.FontSize.Value = ixnono.regtool.strregread(p, "FontSize", My.Forms.MainForm._editorFont.Size)
		Me.useAn.Checked = ixnono.regtool.strregread(p, "useAn", "True")
		Me.AKouka.SelectedIndex = ixnono.regtool.strregread(p, "AKouka", "0")
		Me.useN.Checked = ixnono.regtool.strregread(p, "useN", "False")
		Me.edB.Checked = ixnono.regtool.strregread(p, "edB", "False")
		Me.alon.Checked = ixnono.regtool.strregread(p, "alon", "False")
	End Sub

	Sub Button1Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim p As String = "Software\ixnono\encform"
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
		My.Forms.MainForm.LoadSettings()
	End Sub
End Class
