Partial Public Class pcstr
	Public Sub New()
		InitializeComponent()
	End Sub

	Sub PcstrLoad(ByVal sender As Object, ByVal e As System.EventArgs)
		' Checked when the Run key has any Encform value.
		checkBox1.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", "Encform", Nothing) IsNot Nothing
	End Sub

	Sub Button1Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim reg As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
		If checkBox1.Checked Then
			' A Run value naming the executable makes Windows start it at logon.
			reg.SetValue("Encform", Application.ExecutablePath)
		Else
			' False: no error when the value is already absent.
			reg.DeleteValue("Encform", False)
		End If
		reg.Close()
	End Sub
End Class
