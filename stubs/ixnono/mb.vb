' Stands in for the maker's library ixnono (which can't be had here): message dialogs and UI helpers.
Namespace ixnono.mb
	Public Enum langtext
		btnok
		btncancel
		btnyes
		btnno
		btnabort
		btnretry
		btnignore
	End Enum

	Public Enum CodeVariableOption
		maru
	End Enum

	Public Class textres
		Private Shared ReadOnly texts As String() = {"OK", "キャンセル", "はい(&Y)", "いいえ(&N)", "中止(&A)", "再試行(&R)", "無視(&I)"}

		Public Function gettext(ByVal t As langtext) As String
			Return texts(t)
		End Function
	End Class

	' Keeps the values only: the menu animation is the Windows renderer's.
	Public Class MenuStripAnimation
		Public Sub New(ByVal form As Form)
		End Sub

		Public Property Uan As Boolean
		Public Property UseN As Boolean
		Public Property Mde As Integer
	End Class

	Public Class sharedclass
		Public Shared Buttonssetonlyleftacc As Boolean

		Private Shared Function Show(ByVal title As String, ByVal message As String, ByVal caption As String, ByVal icon As MessageBoxIcon, ByVal buttons As MessageBoxButtons, ByVal defaultButton As MessageBoxDefaultButton, ByVal topMost As Boolean) As DialogResult
			Using d As New MessageDialog
				d.messagetitle = title
				d.message = message
				d.dialogtitle = caption
				d.Icons = icon
				d.Buttons = buttons
				d.DefaultButton = defaultButton
				d.TopMost = topMost
				Return d.ShowDialog()
			End Using
		End Function

		Public Shared Function msgboxex(ByVal title As String, ByVal message As String, ByVal caption As String, ByVal icon As MessageBoxIcon, Optional ByVal buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
			Return Show(title, message, caption, icon, buttons, defaultButton, False)
		End Function

		Public Shared Function msgboxex(ByVal message As String, ByVal caption As String, ByVal icon As MessageBoxIcon, Optional ByVal buttons As MessageBoxButtons = MessageBoxButtons.OK) As DialogResult
			Return Show("", message, caption, icon, buttons, MessageBoxDefaultButton.Button1, False)
		End Function

		Public Shared Function msgboxex(ByVal message As String, ByVal caption As String, ByVal icon As MessageBoxIcon, ByVal topMost As Boolean) As DialogResult
			Return Show("", message, caption, icon, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, topMost)
		End Function
	End Class

	Public Class MessageDialog
		Inherits System.Windows.Forms.Form
		Private pictureBox1 As System.Windows.Forms.PictureBox
		Private label1 As System.Windows.Forms.Label
		Private label2 As System.Windows.Forms.Label
		Private button1 As System.Windows.Forms.Button
		Private button2 As System.Windows.Forms.Button
		Private button3 As System.Windows.Forms.Button
		Private res As New textres

		Public Property dialogtitle As String = ""
		Public Property messagetitle As String = ""
		Public Property message As String = ""
		Public Property Buttons As MessageBoxButtons = MessageBoxButtons.OK
		Public Property Icons As MessageBoxIcon = MessageBoxIcon.None
		Public Property DefaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1
		Public Property Buttontext1 As String = ""
		Public Property Buttontext2 As String = ""
		Public Property Buttontext3 As String = ""
		Public Property BtnUs1 As Boolean
		Public Property BtnUs2 As Boolean
		Public Property BtnUs3 As Boolean

		Public Sub New()
			InitializeComponent()
		End Sub

		Private Sub InitializeComponent()
			Me.pictureBox1 = New System.Windows.Forms.PictureBox()
			Me.label1 = New System.Windows.Forms.Label()
			Me.label2 = New System.Windows.Forms.Label()
			Me.button1 = New System.Windows.Forms.Button()
			Me.button2 = New System.Windows.Forms.Button()
			Me.button3 = New System.Windows.Forms.Button()
			Me.SuspendLayout()
			'
			'pictureBox1
			'
			Me.pictureBox1.Location = New System.Drawing.Point(12, 12)
			Me.pictureBox1.Name = "pictureBox1"
			Me.pictureBox1.Size = New System.Drawing.Size(32, 32)
			'
			'label1
			'
			Me.label1.Font = New System.Drawing.Font(Me.Font, System.Drawing.FontStyle.Bold)
			Me.label1.Location = New System.Drawing.Point(56, 12)
			Me.label1.Name = "label1"
			Me.label1.Size = New System.Drawing.Size(356, 12)
			'
			'label2
			'
			Me.label2.Location = New System.Drawing.Point(56, 36)
			Me.label2.Name = "label2"
			Me.label2.Size = New System.Drawing.Size(356, 12)
			'
			'button1
			'
			Me.button1.Name = "button1"
			Me.button1.Size = New System.Drawing.Size(80, 23)
			Me.button1.TabIndex = 0
			'
			'button2
			'
			Me.button2.Name = "button2"
			Me.button2.Size = New System.Drawing.Size(80, 23)
			Me.button2.TabIndex = 1
			'
			'button3
			'
			Me.button3.Name = "button3"
			Me.button3.Size = New System.Drawing.Size(80, 23)
			Me.button3.TabIndex = 2
			'
			'MessageDialog
			'
			Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
			Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
			Me.ClientSize = New System.Drawing.Size(424, 100)
			Me.Controls.Add(Me.pictureBox1)
			Me.Controls.Add(Me.label1)
			Me.Controls.Add(Me.label2)
			Me.Controls.Add(Me.button1)
			Me.Controls.Add(Me.button2)
			Me.Controls.Add(Me.button3)
			Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
			Me.MaximizeBox = False
			Me.MinimizeBox = False
			Me.Name = "MessageDialog"
			Me.ShowInTaskbar = False
			Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
			AddHandler Me.Load, AddressOf Me.MessageDialogLoad
			Me.ResumeLayout(False)
			Me.PerformLayout()
		End Sub

		Sub MessageDialogLoad(ByVal sender As Object, ByVal e As System.EventArgs)
			Me.Text = dialogtitle
			Select Case Icons
				Case MessageBoxIcon.Error : Me.pictureBox1.Image = SystemIcons.Error.ToBitmap()
				Case MessageBoxIcon.Question : Me.pictureBox1.Image = SystemIcons.Question.ToBitmap()
				Case MessageBoxIcon.Warning : Me.pictureBox1.Image = SystemIcons.Warning.ToBitmap()
				Case MessageBoxIcon.Information : Me.pictureBox1.Image = SystemIcons.Information.ToBitmap()
			End Select
			Me.label1.Text = messagetitle
			Me.label2.Text = message
			Me.label1.Height = TextRenderer.MeasureText(messagetitle, Me.label1.Font, New Size(Me.label1.Width, Integer.MaxValue), TextFormatFlags.WordBreak).Height
			Me.label2.Height = TextRenderer.MeasureText(message, Me.label2.Font, New Size(Me.label2.Width, Integer.MaxValue), TextFormatFlags.WordBreak).Height
			If messagetitle <> "" Then Me.label2.Top = Me.label1.Bottom + 8 Else Me.label2.Top = Me.label1.Top
			' Results and usual captions of button1..button3 for each MessageBoxButtons value.
			Dim rs As DialogResult() = {DialogResult.OK}
			Dim tx As langtext() = {langtext.btnok}
			Select Case Buttons
				Case MessageBoxButtons.OKCancel
					rs = {DialogResult.OK, DialogResult.Cancel} : tx = {langtext.btnok, langtext.btncancel}
				Case MessageBoxButtons.YesNo
					rs = {DialogResult.Yes, DialogResult.No} : tx = {langtext.btnyes, langtext.btnno}
				Case MessageBoxButtons.YesNoCancel
					rs = {DialogResult.Yes, DialogResult.No, DialogResult.Cancel} : tx = {langtext.btnyes, langtext.btnno, langtext.btncancel}
				Case MessageBoxButtons.AbortRetryIgnore
					rs = {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore} : tx = {langtext.btnabort, langtext.btnretry, langtext.btnignore}
				Case MessageBoxButtons.RetryCancel
					rs = {DialogResult.Retry, DialogResult.Cancel} : tx = {langtext.btnretry, langtext.btncancel}
			End Select
			Dim bs As Button() = {Me.button1, Me.button2, Me.button3}
			Dim us As Boolean() = {BtnUs1, BtnUs2, BtnUs3}
			Dim ts As String() = {Buttontext1, Buttontext2, Buttontext3}
			Dim y As Integer = Math.Max(Me.label2.Bottom, Me.pictureBox1.Bottom) + 16
			For i As Integer = 0 To 2
				bs(i).Visible = i < rs.Length
				If i < rs.Length Then
					bs(i).DialogResult = rs(i)
					bs(i).Text = If(us(i), ts(i), res.gettext(tx(i)))
					bs(i).Location = New Point(Me.ClientSize.Width - 6 - (bs(i).Width + 6) * (rs.Length - i), y)
					If rs(i) = DialogResult.Cancel Then Me.CancelButton = bs(i)
				End If
			Next
			Dim d As Integer = Math.Min(CInt(DefaultButton) \ 256, rs.Length - 1)
			Me.AcceptButton = bs(d)
			Me.ActiveControl = bs(d)
			Me.ClientSize = New Size(Me.ClientSize.Width, y + Me.button1.Height + 12)
		End Sub
	End Class
End Namespace
