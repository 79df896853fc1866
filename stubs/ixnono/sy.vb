' Stands in for the maker's library ixnono (which can't be had here): licence and registration, which always refuses.
Namespace ixnono.sy
	Public Enum exret
		Ignore
		Terminate
		Restart
	End Enum

	Public Class regwid
		Inherits System.Windows.Forms.Form
		Private label1 As System.Windows.Forms.Label
		Private button1 As System.Windows.Forms.Button
		Private _regpath As String = ""

		Public Property url As String
		Public Property nochangeid As Boolean
		Public Property neWiD As Boolean
		Public Property Newd As Boolean
		Public Property SetupMsgFlg As Boolean
		Public Property EditonName1 As String()
		Public Property Allowbuy1 As Boolean()
		Public Property Dsoftname1 As String
		Public Property Dmaker1 As String
		Public Property VAKey1 As String()
		Public Property nwindotext As String = ""
		Public Property VAHaveNotAct As Boolean

		' The stand-in never registers: these stay fixed.
		Public ReadOnly Property regok As Boolean
			Get
				Return False
			End Get
		End Property

		Public ReadOnly Property nined As Boolean
			Get
				Return False
			End Get
		End Property

		Public ReadOnly Property lank As Integer
			Get
				Return 0
			End Get
		End Property

		Public ReadOnly Property codex As String
			Get
				Return ""
			End Get
		End Property

		Public ReadOnly Property kidx As String
			Get
				Return ""
			End Get
		End Property

		Public ReadOnly Property lcodex As String
			Get
				Return ""
			End Get
		End Property

		Public ReadOnly Property regpathx As String
			Get
				Return _regpath
			End Get
		End Property

		Public Sub New()
			InitializeComponent()
		End Sub

		Private Sub InitializeComponent()
			Me.label1 = New System.Windows.Forms.Label()
			Me.button1 = New System.Windows.Forms.Button()
			Me.SuspendLayout()
			'
			'label1
			'
			Me.label1.Location = New System.Drawing.Point(12, 12)
			Me.label1.Name = "label1"
			Me.label1.Size = New System.Drawing.Size(400, 120)
			'
			'button1
			'
			Me.button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
			Me.button1.Location = New System.Drawing.Point(337, 140)
			Me.button1.Name = "button1"
			Me.button1.Size = New System.Drawing.Size(75, 23)
			Me.button1.TabIndex = 0
			Me.button1.Text = "閉じる"
			'
			'regwid
			'
			Me.AcceptButton = Me.button1
			Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
			Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
			Me.CancelButton = Me.button1
			Me.ClientSize = New System.Drawing.Size(424, 175)
			Me.Controls.Add(Me.label1)
			Me.Controls.Add(Me.button1)
			Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
			Me.MaximizeBox = False
			Me.MinimizeBox = False
			Me.Name = "regwid"
			Me.ShowInTaskbar = False
			Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
			Me.Text = "ライセンス認証"
			AddHandler Me.Load, AddressOf Me.RegwidLoad
			Me.ResumeLayout(False)
		End Sub

		Sub RegwidLoad(ByVal sender As Object, ByVal e As System.EventArgs)
			Me.label1.Text = nwindotext & vbCrLf & "未登録 (この版ではライセンス認証を行えません)"
		End Sub

		Public Sub setup(ByVal maker As String, ByVal product As String, ByVal a3 As Object, ByVal a4 As Object, ByVal a5 As Boolean, ByVal a6 As String, _
				ByVal a7 As Object, ByVal a8 As Object, ByVal a9 As String, ByVal a10 As Boolean, ByVal a11 As Object, ByVal a12 As String, ByVal a13 As String, _
				ByVal a14 As Object, ByVal a15 As Object, ByVal a16 As String, ByVal a17 As String, ByVal a18 As Object, ByVal a19 As String, ByVal a20 As Boolean, _
				ByVal a21 As Boolean, ByVal a22 As Boolean, ByVal a23 As Object, ByVal a24 As Object, ByVal a25 As Boolean, ByVal a26 As String, ByVal a27 As String)
			_regpath = "Software\" & maker & "\" & product
		End Sub

		Public Function rl(ByVal path As String, ByVal name As String, ByVal def As Object, ByVal b1 As Boolean, ByVal b2 As Boolean) As String
			Return ixnono.regtool.strregreadm(path, name, def)
		End Function

		Public Sub rs(ByVal path As String, ByVal name As String, ByVal value As Object, ByVal b As Boolean)
			Using k As RegistryKey = Registry.LocalMachine.CreateSubKey(path)
				k.SetValue(name, CStr(value))
			End Using
		End Sub

		Public Sub ks(ByVal name As String, ByVal count As Integer, ByVal b1 As Boolean, ByVal b2 As Boolean)
			rs(regpathx, name, count, False)
		End Sub

		Public Function kaiset(ByVal name As String, ByVal count As Integer, ByVal b1 As Boolean, ByVal b2 As Boolean) As Integer
			Dim n As Integer = Math.Max(CInt(rl(regpathx, name, count, False, False)) - 1, -1)
			rs(regpathx, name, n, False)
			Return n
		End Function

		Public Function lidou() As Boolean
			If rl(regpathx, "lidou", "", False, False) = "True" Then Return True
			Dim msg As String = "このソフトウェアはシェアウェアです。基本的な機能は無料で利用できますが、拡張機能の利用にはIDの購入が必要です。" & vbCrLf & _
				"このソフトウェアは現状のまま提供され、使用によって生じたいかなる損害についても作者は責任を負いません。" & vbCrLf & _
				"このソフトウェアの著作権は作者に帰属します。" & vbCrLf & vbCrLf & "この契約に同意しますか?"
			If ixnono.mb.sharedclass.msgboxex("使用許諾契約", msg, "使用許諾契約", MessageBoxIcon.Information, MessageBoxButtons.YesNo) <> DialogResult.Yes Then Return False
			rs(regpathx, "lidou", "True", False)
			Return True
		End Function

		Public Sub ShowActUI(ByVal b1 As Boolean, ByVal b2 As Boolean, ByVal b3 As Boolean, ByVal b4 As Boolean, ByVal s5 As String, ByVal s6 As String, ByVal s7 As String)
			ixnono.mb.sharedclass.msgboxex("ライセンス認証はできません", "この版の登録機能は代わりのものであり、ここではライセンス認証を行えません。", "ライセンス認証", MessageBoxIcon.Information)
		End Sub

		Public Function showIDInputUI(ByVal s1 As String, ByVal b2 As Boolean, ByVal b3 As Boolean) As DialogResult
			ixnono.mb.sharedclass.msgboxex("ユーザー登録はできません", "この版の登録機能は代わりのものであり、ここではIDの登録を行えません。", "ユーザー登録", MessageBoxIcon.Information)
			Return DialogResult.Cancel
		End Function

		Public Function ue(ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs, ByVal b1 As Boolean, ByVal b2 As Boolean) As exret
			Using d As New ixnono.mb.MessageDialog
				d.dialogtitle = "エラー"
				d.messagetitle = "エラーが発生しました"
				d.message = e.Exception.Message
				d.Icons = MessageBoxIcon.Error
				d.Buttons = MessageBoxButtons.AbortRetryIgnore
				d.Buttontext1 = "終了"
				d.Buttontext2 = "再起動"
				d.Buttontext3 = "無視"
				d.BtnUs1 = True
				d.BtnUs2 = True
				d.BtnUs3 = True
				Select Case d.ShowDialog()
					Case DialogResult.Abort : Return exret.Terminate
					Case DialogResult.Retry : Return exret.Restart
				End Select
				Return exret.Ignore
			End Using
		End Function

		Public Shared Function libs() As String()
			Return New String() {}
		End Function

		Public Shared Function pobs() As String()
			Return New String() {}
		End Function
	End Class
End Namespace
