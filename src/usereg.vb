Partial Public Class usereg
	Public Sub New()
		InitializeComponent()
	End Sub

	''' <summary>
	''' Reads the system drive's volume serial from WMI, e.g. Win32_LogicalDisk.DeviceID="C:" when
	''' SystemDrive is C: or unset.
	''' </summary>
	Public Shared Function VolumeSerialNumber() As String
		Dim drive As String = Environment.GetEnvironmentVariable("SystemDrive")
		If drive Is Nothing Then
			drive = "C:"
		End If
		Try
			Dim disk As New System.Management.ManagementObject("Win32_LogicalDisk.DeviceID=""" & drive & """")
			Return CStr(disk("VolumeSerialNumber"))
		Catch ex As NotImplementedException
			' Mono has no WMI
			Return ""
		End Try
	End Function

	Sub UseregLoad(ByVal sender As Object, ByVal e As System.EventArgs)
		label1.Text = "ボリュームシリアル番号: " & MainForm.vsno
		' With reged False, as the registration test expects, 未登録 is shown.
		If MainForm.reged Then
			label2.Text = "登録済み"
		Else
			label2.Text = "未登録"
		End If
	End Sub
End Class
