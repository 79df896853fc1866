Imports System.Management

Partial Public Class MainForm
	''' <summary>
	''' Computed once, when the class is first used, from the usereg form's VolumeSerialNumber, and
	''' shared by all instances.
	''' </summary>
	Public Shared vsno As String = usereg.VolumeSerialNumber()
	''' <summary>
	''' Appended to the activation prompt that TmTick shows when "-uninstall" is passed before
	''' activation is complete.
	''' </summary>
	Private ntt2 As String = "この機能を私有する場合は、登録と認証が必要です。それらが行われていない場合は、使用できません。"
	''' <summary>
	''' True once the text has changed since the last load or save; it drives the trailing "*" in
	''' the title and the save prompt in checkseve.
	''' </summary>
	Private nosave As Boolean
	''' <summary>
	''' True while the document has no file of its own, which makes SaveDocument show the Save As
	''' dialog even for an overwrite save.
	''' </summary>
	Private Untl As Boolean
	''' <summary>
	''' Password attempts left. irekoop and DecryptDocument decrement it before each prompt and give
	''' up once it drops below zero.
	''' </summary>
	Private nokori As Integer
	''' <summary>
	''' Password hash of the currently open encrypted document, reused by overwrite saves so the
	''' user is not asked again.
	''' </summary>
	Private pw As String
	''' <summary>
	''' Path of the current document; only fname assigns it, and SaveDocument writes to it.
	''' </summary>
	Private opfl As String
	''' <summary>
	''' True when the current document is saved encrypted.
	''' </summary>
	Private encop As Boolean
	''' <summary>
	''' Scratch file that receives decrypted plaintext and the plaintext to be encrypted; created in
	''' MainFormLoad.
	''' </summary>
	Private tempfilename As String
	Private startd As Boolean
	''' <summary>
	''' Set by tload once the toolbar layout has been placed; tsave writes the layout only while
	''' this is true, and the DO-mode exits clear it.
	''' </summary>
	Private tloadok As Boolean = False
	''' <summary>
	''' Number of LogOffTTick ticks after the master key is issued before it is cleared.
	''' </summary>
	Private lotime As Integer
	Public Shared reged As Boolean
	Public proid As String
	Public proc As String
	''' <summary>
	''' Effective edition level. Timer1Tick copies it from lank and forces it to 0 when unregistered
	''' or out of starts; the Base64 features need 2 or more.
	''' </summary>
	Public Shared editon As Integer
	''' <summary>
	''' Mirrors _registration.nined on every Timer1Tick and gates the uninstall dialog and the pedit
	''' item.
	''' </summary>
	Public Shared checkd As Boolean
	Public checkkey As String
	Public url As String = "https://license.example/cgi-bin/sy/"
	Public Shared lcode As String
	Public Shared mkey As String
	Public Shared _masterKeyIssued As Boolean
	Public coden As String
	Public _keyId As String
	''' <summary>
	''' Set when kaiset reports -1 for the "ninC" count; while set, Timer1Tick drops the edition to
	''' 0 and LoadSettings withholds the paid options.
	''' </summary>
	Dim kaisuue As Boolean = False
	Public UseDO As Boolean = False
	''' <summary>
	''' When true, the end of TmTick opens the activation dialog.
	''' </summary>
	Dim shownW As Boolean = False
	''' <summary>
	''' Default text, replaced in LoadSettings with the remaining-start count, and shown in the
	''' activation dialog.
	''' </summary>
	Dim ntt As String = "メッセージがありません。"
	''' <summary>
	''' Default text, replaced in LoadSettings, and shown in the welcome balloon of TmTick.
	''' </summary>
	Dim nnt As String = "内部エラー!"
	''' <summary>
	''' Edition level last stored under "OL"; Timer1Tick compares editon against it to spot an
	''' upgrade.
	''' </summary>
	Dim ol As Integer = 0

	Private ef As New Font("ＭＳ ゴシック", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
	''' <summary>
	''' Default editor font, replaced in LoadSettings with the registry FontName and FontSize.
	''' </summary>
	Public _editorFont As New Font("ＭＳ ゴシック", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))

	Private bakupproed As Boolean
	Dim animenu As ixnono.mb.MenuStripAnimation
	Dim textres As New ixnono.mb.textres

	''' <summary>
	''' Terminate results the unhandled-exception handler tolerates: the third one ends the process
	''' at once with End.
	''' </summary>
	Dim expc As Integer = 3
	''' <summary>
	''' Encrypted crash-backup file; created when the form is constructed and written by
	''' savebackupfile.
	''' </summary>
	Dim restfile As String = My.Computer.FileSystem.GetTempFileName()
	''' <summary>
	''' When true, FormClosing keeps restfile and its registry entries so the next start can restore
	''' from them, and checkseve skips the save prompt.
	''' </summary>
	Dim norestdel As Boolean = False
	''' <summary>
	''' Backup switch read from "abak"; savebackupfile does nothing while it is false.
	''' </summary>
	Private backupon As Boolean
	Dim oldtext As String = ""
	''' <summary>
	''' Set by an edit in BakEdit mode; after the next backup it disables abt, so one backup follows
	''' each burst of typing.
	''' </summary>
	Dim bakafoff As Boolean = False
	''' <summary>
	''' Blocks edit-triggered backups while a file is being loaded or the window is closing.
	''' </summary>
	Dim nobackup As Boolean = False
	''' <summary>
	''' Makes FormClosing prompt and save the layout only on its first run.
	''' </summary>
	Dim closeding As Boolean = False
	''' <summary>
	''' Remembers that settings enabled the periodic backup timer, so TmTick can turn it back on
	''' after startup.
	''' </summary>
	Dim bt As Boolean = False
	''' <summary>
	''' From "alon": when true, pressing Alt shows a hidden menu bar for a while.
	''' </summary>
	Dim aon As Boolean
	''' <summary>
	''' rk and zk are the counts of random and zero overwrite passes handed to alldelete; its loops
	''' run 0 To count, so each value gives count+1 passes.
	''' </summary>
	Dim rk As Integer
	Dim zk As Integer
	''' <summary>
	''' Backup-on-edit mode from "edB"; LoadSettings allows it only at lank 3 or above.
	''' </summary>
	Dim BakEdit As Boolean
	''' <summary>
	''' Copy of the "pack" flag; it decides whether activation dialogs may change the ID.
	''' </summary>
	Dim sim As Boolean
	Friend _registration As New ixnono.sy.regwid
	''' <summary>
	''' Password for the crash backup. It is generated once as 17 characters from list and stored
	''' under "repw" protected with ProtectedData.
	''' </summary>
	Dim restpw As String = ""

	''' <summary>
	''' Alphabet for generated passwords, used both for restpw and by the password generator tool.
	''' </summary>
	Friend list As String = "1234567890-^\qwertyuiop@[asdfghjkl;:]zxcvbnm,./\!""#$%&'()=~|QWERTYUIOP`{ASDFGHJKL+*}ZXCVBNM<>?_ "
	''' <summary>
	''' DO mode state: DOpass, DOfile and DOtf hold the password hash, the encrypted source and the
	''' temporary plaintext copy; DOp is the launched viewer process.
	''' </summary>
	Dim DOpass As String
	Dim DOfile As String
	Dim DOtf As String
	Dim DOp As System.Diagnostics.Process
	''' <summary>
	''' DOng records that DO mode was cancelled or failed, which makes TmTick exit instead of
	''' waiting; DOem marks a user-requested end.
	''' </summary>
	Dim DOng As Boolean
	Dim DOem As Boolean

	''' <summary>
	''' liccked, oldnonin and oldnoninx let Timer1Tick notice the first tick on which activation
	''' appears after startup without it.
	''' </summary>
	Dim liccked As Boolean = False
	Dim oldnonin As Boolean = False
	Dim oldnoninx As Boolean = False
	''' <summary>
	''' Read by SelectKeySet; LoadSettings sets it only around the call that fills pOb.
	''' </summary>
	Private ue32eb As Boolean = False
	''' <summary>
	''' True while a hidden menu bar is shown temporarily by Alt; leaving or deactivating the menu
	''' hides it again.
	''' </summary>
	Private mb As Boolean = False
	''' <summary>
	''' Short lock, cleared by T2Tick, so the Alt press that closed a temporary menu does not reopen
	''' it at once.
	''' </summary>
	Private ns As Boolean
	''' <summary>
	''' ltp marks a running logoff countdown and ltz holds the ticks it has left.
	''' </summary>
	Private ltp As Boolean = False
	Private ltz As Integer
	''' <summary>
	''' uan turns menu animation on, kan holds the AnimateWindow flags from opt.GetKV, and useN
	''' selects the asynchronous variant.
	''' </summary>
	Dim uan As Boolean
	Dim kan As Integer
	Dim useN As Boolean

	''' <summary>
	''' Delegate used to run AnimateWindow on the thread pool through BeginInvoke; ar keeps the
	''' pending call so it can be ended before the next one starts.
	''' </summary>
	Private AwDx As New AnimateWindowDelegate(AddressOf AnimateWindowCallback)
	Private ar As IAsyncResult
	Private hd As Integer
	Public Delegate Function AnimateWindowDelegate(ByVal hWnd As Integer, ByVal dwTime As Integer, ByVal dwFlags As Integer) As Integer

	''' <summary>
	''' Used once, in LoadSettings, to send a message to the rich text box right after its font is
	''' set.
	''' </summary>
	Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal MSG As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
	Public Declare Function AnimateWindow Lib "user32.dll" (ByVal hWnd As Integer, ByVal dwTime As Integer, ByVal dwFlags As Integer) As Integer

	''' <summary>
	''' The handler is attached after InitializeComponent, so unhandled errors from then on go
	''' through the registration component and the backup.
	''' </summary>
	Public Sub New()
		InitializeComponent()
		AddHandler My.Application.UnhandledException, AddressOf Application_UnhandledException
		menuStrip1.CanOverflow = True
	End Sub

	''' <summary>
	''' Writes the backup before acting on the choice returned by _registration.ue. Ignore keeps the
	''' program running; Terminate and Restart keep the backup for the next start.
	''' </summary>
	Sub Application_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs)
		Dim retv As ixnono.sy.exret = _registration.ue(e, True, True)
		savebackupfile()
		Select Case retv
			Case ixnono.sy.exret.Ignore
				e.ExitApplication = False
			Case ixnono.sy.exret.Terminate
				' Keeps restfile and its registry entries when FormClosing runs during shutdown.
				norestdel = True
				e.ExitApplication = True
				' expc starts at 3, so the third Terminate ends the process immediately with End.
				expc -= 1
				If expc = 0 Then
					End
				End If
			Case ixnono.sy.exret.Restart
				norestdel = True
				If backupon Then
					' The "krest" flag makes the next TmTick restore the backup without asking.
					ixnono.regtool.strregset("Software\ixnono\encform", "krest", True)
				End If
				Application.Restart()
				e.ExitApplication = False
		End Select
	End Sub

	''' <summary>
	''' Saves the editor in its default rich-text format to tempfilename, encrypts it with restpw
	''' into restfile and records the path under "rest"; the restore in TmTick loads it back with
	''' the same default format.
	''' </summary>
	Sub savebackupfile()
		If backupon Then
			tl.Text = "バックアップ中..."
			statusStrip1.Update()
			richTextBox1.SaveFile(tempfilename)
			ixnono.enc.EncryptFile(tempfilename, restfile, restpw, True)
			ixnono.regtool.strregset("Software\ixnono\encform", "rest", restfile)
			tl.Text &= "完了"
			' In backup-on-edit mode, stops the timer after this single backup until the next edit
			' re-arms it.
			If bakafoff Then
				abt.Enabled = False
			End If
		End If
	End Sub

	''' <summary>
	''' On the first change after a load or save, adds "*" to the title once. In BakEdit mode, each
	''' non-empty change restarts abt at 100 ms, so the backup fires shortly after the last
	''' keystroke.
	''' </summary>
	Sub RichTextBox1TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		If nosave = False Then
			Me.Text = Me.Text & "*"
			nosave = True
		End If
		If BakEdit And nobackup = False Then
			If richTextBox1.Text <> oldtext Then
				If richTextBox1.Text <> "" Then
					bakafoff = True
					' Disabling and then enabling the timer restarts its countdown from zero.
					abt.Enabled = False
					abt.Interval = 100
					abt.Enabled = True
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Opens a clicked link only after the user confirms it.
	''' </summary>
	Sub RichTextBox1LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs)
		If ixnono.mb.sharedclass.msgboxex("URLを開きます。", e.LinkText & "を開いてもよろしいですか?", "確認", MessageBoxIcon.Question, MessageBoxButtons.YesNo) = DialogResult.Yes Then
			System.Diagnostics.Process.Start(e.LinkText)
		End If
	End Sub

	Sub 元に戻すUToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		richTextBox1.Undo()
	End Sub

	Sub やり直しRToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		richTextBox1.Redo()
	End Sub

	Sub 切り取りTToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		richTextBox1.Cut()
	End Sub

	Sub コピーCToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		richTextBox1.Copy()
	End Sub

	Sub 貼り付けPToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		richTextBox1.Paste()
	End Sub

	Sub すべて選択AToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		richTextBox1.SelectAll()
	End Sub

	''' <summary>
	''' Gets a password for encryption. Unless nokiokuuse is set, it first offers the
	''' remembered-password dialog: Abort returns Nothing, any result other than Cancel returns its
	''' key, and Cancel falls through to typing one in. With retmd5 the typed text is returned as
	''' its MD5 hash; cancelling returns noti.
	''' </summary>
	Function PromptPassword(ByVal prn As String, ByVal retmd5 As Boolean, Optional ByVal nokiokuuse As Boolean = False, Optional ByVal noti As String = Nothing) As String
		If nokiokuuse = False Then
			kioku.label1.Text = prn
			kioku.md5k = retmd5
			Dim kiokuresult As DialogResult = kioku.ShowDialog()
			If kiokuresult = DialogResult.Abort Then
				Return Nothing
			ElseIf kiokuresult <> DialogResult.Cancel Then
				PromptPassword = kioku.keyx
				passreq.Dispose()
				Return PromptPassword
			End If
		End If
		passinput.label1.Text = prn
		Dim inputresult As DialogResult = passinput.ShowDialog()
		If inputresult = DialogResult.Cancel Then
			PromptPassword = Nothing
			passinput.Dispose()
			Return noti
		End If
		If retmd5 Then
			PromptPassword = ixnono.enc.GetMD5Hash(passinput.textBox1.Text)
			passinput.Dispose()
		Else
			PromptPassword = passinput.textBox1.Text
			passinput.Dispose()
		End If
	End Function

	''' <summary>
	''' Same flow as PromptPassword, but manual entry uses the passreq form; the open and decrypt
	''' paths call this one.
	''' </summary>
	Function PromptPasswordCheck(ByVal prn As String, ByVal retmd5 As Boolean, Optional ByVal nokiokuuse As Boolean = False, Optional ByVal noti As String = Nothing) As String
		If nokiokuuse = False Then
			kioku.label1.Text = prn
			kioku.md5k = retmd5
			Dim kiokuresult As DialogResult = kioku.ShowDialog()
			If kiokuresult = DialogResult.Abort Then
				Return Nothing
			ElseIf kiokuresult <> DialogResult.Cancel Then
				PromptPasswordCheck = kioku.keyx
				passreq.Dispose()
				Return PromptPasswordCheck
			End If
		End If
		passreq.mmsg.Text = prn
		Dim inputresult As DialogResult = passreq.ShowDialog()
		If inputresult = DialogResult.Cancel Then
			PromptPasswordCheck = Nothing
			passreq.Dispose()
			Return noti
		End If
		If retmd5 Then
			PromptPasswordCheck = ixnono.enc.GetMD5Hash(passreq.textBox1.Text)
			passreq.Dispose()
		Else
			PromptPasswordCheck = passreq.textBox1.Text
			passreq.Dispose()
		End If
	End Function

	Sub RichTextBox1TabStopChanged(ByVal sender As Object, ByVal e As System.EventArgs)

	End Sub

	''' <summary>
	''' On the first pass, a cancelled or failed save in checkseve cancels the close; otherwise edit
	''' backups are blocked and the toolbar layout is saved. tempfilename is wiped only once TmTick
	''' has reached the backup step, and restfile is wiped with its registry values cleared unless
	''' norestdel asks to keep it.
	''' </summary>
	Sub MainFormFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
		If closeding = False Then
			Dim sr As Boolean = Me.checkseve
			If sr = True Then
				e.Cancel = True
				Return
			End If
			nobackup = True
			closeding = True
			tsave()
		End If
		Me.tl.Text = "終了処理中..."
		Me.statusStrip1.Update()
		If My.Computer.FileSystem.FileExists(tempfilename) And bakupproed = True Then
			alldelete(tempfilename, rk, zk)
		End If
		If My.Computer.FileSystem.FileExists(restfile) And norestdel = False Then
			alldelete(restfile, rk, zk)
			ixnono.regtool.strregset("Software\ixnono\encform", "rest", "")
			ixnono.regtool.strregset("Software\ixnono\encform", "repw", "")
		End If
	End Sub

	''' <summary>
	''' Overwrites the file rndkai+1 times with random bytes, then zerokai+1 times with zeros,
	''' truncates it and deletes it; with rk=1 and zk=1 that is 2 random and 2 zero passes. With
	''' Checkdel, each pass is read back and compared, and a mismatch repeats that pass. nobacksb
	''' leaves the final status visible instead of restoring the previous text.
	''' </summary>
	Sub alldelete(ByVal file As String, ByVal rndkai As Integer, ByVal zerokai As Integer, Optional ByVal nobacksb As Boolean = False, Optional ByVal Checkdel As Boolean = False)
		Dim backupk As String = tl.Text
		tl.Text = "完全削除中..."
		statusStrip1.Update()
		Dim txtbj As Byte()
		Dim r As New Random
		Dim back As Byte()
		If My.Computer.FileSystem.FileExists(file) Then
			txtbj = My.Computer.FileSystem.ReadAllBytes(file)
			back = New Byte(txtbj.Length - 1) {}
			For i As Integer = 0 To rndkai
				tl.Text = "完全削除中(乱数書き込み" & rndkai & "回中" & i & "回完了)..."
				statusStrip1.Update()
				' NextBytes refills the same buffer, so every pass writes exactly the original
				' file length.
				r.NextBytes(txtbj)
				My.Computer.FileSystem.WriteAllBytes(file, txtbj, False)
				If Checkdel = True Then
					back = My.Computer.FileSystem.ReadAllBytes(file)
					If Convert.ToBase64String(txtbj) <> Convert.ToBase64String(back) Then
						' Decrementing the loop variable repeats the same pass; a pass that keeps
						' failing to verify is retried again and again.
						i -= 1
						tl.Text &= "確認に失敗しました。再試行します..."
						statusStrip1.Update()
					End If
				End If
			Next
			For i2 As Integer = 0 To zerokai
				tl.Text = "完全削除中(ゼロ書き込み" & zerokai & "回中" & i2 & "回完了)..."
				statusStrip1.Update()
				For o As Integer = 0 To txtbj.Length - 1
					txtbj(o) = 0
				Next
				My.Computer.FileSystem.WriteAllBytes(file, txtbj, False)
				If Checkdel = True Then
					back = My.Computer.FileSystem.ReadAllBytes(file)
					If Convert.ToBase64String(txtbj) <> Convert.ToBase64String(back) Then
						i2 -= 1
						tl.Text &= "確認に失敗しました。再試行します..."
						statusStrip1.Update()
					End If
				End If
			Next
			tl.Text = "完全削除中..."
			statusStrip1.Update()
			' Cuts the file to zero length before deleting it.
			My.Computer.FileSystem.WriteAllText(file, "", False)
			My.Computer.FileSystem.DeleteFile(file)
			tl.Text &= "完了"
		Else
			tl.Text &= "失敗(ファイルが見つかりません。)"
		End If
		If nobacksb = False Then
			tl.Text = backupk
			statusStrip1.Update()
		End If
	End Sub

	Sub 終了XToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		Try
			Application.Exit()
		Catch
			Application.Exit()
		End Try
	End Sub

	''' <summary>
	''' checkseve returns True when the user cancelled or the save did not complete, and the current
	''' text is then kept.
	''' </summary>
	Sub 新規作成NToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim cst As Boolean = checkseve()
		If cst Then Return
		richTextBox1.ResetText()
		nosave = False
		fname("Untitle")
		Untl = True
	End Sub

	''' <summary>
	''' Returns True when the caller must stop: the user chose Cancel, or chose Yes but the save
	''' left nosave set, as with a cancelled Save As. With no unsaved changes, with norestdel set,
	''' or with No, it returns False.
	''' </summary>
	Function checkseve() As Boolean
		If nosave And norestdel = False Then
			Dim checksave As New MessageDialog
			checksave.dialogtitle = "確認"
			checksave.messagetitle = "変更を保存しますか?"
			checksave.message = "変更が保存されていません。ここで保存しない場合は今回行った変更は失われます。"
			checksave.Buttons = MessageBoxButtons.YesNoCancel
			checksave.Icons = MessageBoxIcon.Question
			' Button captions come from the shared text resources.
			checksave.Buttontext1 = textres.gettext(ixnono.mb.langtext.btnyes)
			checksave.Buttontext2 = textres.gettext(ixnono.mb.langtext.btnno)
			checksave.BtnUs2 = False
			checksave.BtnUs3 = False
			checksave.BtnUs1 = False
			Dim rt As DialogResult = checksave.showdialog
			If rt = DialogResult.Yes Then
				Call SaveDocument(True)
				checkseve = nosave
			ElseIf rt = DialogResult.Cancel Then
				checkseve = True
			End If
		End If
	End Function

	''' <summary>
	''' Filter 1 loads plain text. Filter 2 decrypts with AES and filter 3 without it, both through
	''' tempfilename. nokori=2 allows three tries in all: this prompt, then irekoop at 1 and 0, and
	''' it stops at -1.
	''' </summary>
	Sub テキストファイルToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim cst As Boolean = checkseve()
		If cst Then Return
		If textopen.ShowDialog() = DialogResult.Cancel Then
			Return
		End If
		Dim aes As Boolean = True
		If textopen.FilterIndex = 3 Then
			aes = False
		End If
		tl.Text = "ファイルを開いています..."
		statusStrip1.Update()
		If textopen.FilterIndex = 2 Or textopen.FilterIndex = 3 Then
			nokori = 2
			Dim passwordx As String = PromptPasswordCheck("暗号化されています。パスワードを入力してください。", True)
			If passwordx = Nothing Then
				tl.Text = "中止"
				Return
			End If
			Try
				' A CryptographicException means a wrong password or a damaged file, and the retry
				' path takes over.
				ixnono.enc.DecryptFile(textopen.FileName, tempfilename, passwordx, aes)
			Catch ex As System.Security.Cryptography.CryptographicException
				ixnono.mb.sharedclass.msgboxex("パスワードが違います", "ファイルを開けませんでした。パスワードが間違っているか、ファイルが壊れています。", "エラー", MessageBoxIcon.Error)
				irekoop(aes)
				tl.Text = ""
				Return
			End Try
			Try
				nobackup = True
				' LoadFile raising ArgumentException on the decrypted output is also treated as a
				' wrong password.
				richTextBox1.LoadFile(tempfilename, RichTextBoxStreamType.PlainText)
				fname(textopen.FileName)
				Untl = False
				nosave = False
				encop = True
				pw = passwordx
				tl.Text &= "完了"
			Catch ex As System.ArgumentException
				nobackup = False
				ixnono.mb.sharedclass.msgboxex("パスワードが違います", "ファイルを開けませんでした。パスワードが間違っているか、ファイルが壊れています。", "エラー", MessageBoxIcon.Error)
				irekoop(aes)
			End Try
		Else
			Try
				nobackup = True
				richTextBox1.LoadFile(textopen.FileName, RichTextBoxStreamType.PlainText)
				fname(textopen.FileName)
				Untl = False
				nosave = False
				encop = False
				tl.Text &= "完了"
			Catch ex As System.ArgumentException
				nobackup = False
				nokori = 3
				irekoop(True)
			End Try
		End If
		' Edit backups resume only after loading has finished.
		nobackup = False
	End Sub

	''' <summary>
	''' Retries an encrypted open by calling itself after each failure, with nokori bounding the
	''' depth. On success it records the path, the password hash and the encrypted state just as the
	''' first attempt does.
	''' </summary>
	Sub irekoop(ByVal aes As Boolean)
		nokori -= 1
		If nokori < 0 Then
			tl.Text = "パスワードを規定回数間違えたため、処理を中止しました。"
			Return
		End If
		Dim passwordx As String = PromptPasswordCheck("暗号化されています。パスワードを入力してください。", True)
		If passwordx = Nothing Then
			tl.Text = "中止"
			Return
		End If
		Try
			ixnono.enc.DecryptFile(textopen.FileName, tempfilename, passwordx, aes)
		Catch ex As System.Security.Cryptography.CryptographicException
			ixnono.mb.sharedclass.msgboxex("パスワードが違います", "ファイルを開けませんでした。パスワードが間違っているか、ファイルが壊れています。", "エラー", MessageBoxIcon.Error)
			irekoop(aes)
			Return
		End Try
		Try
			nobackup = True
			richTextBox1.LoadFile(tempfilename, RichTextBoxStreamType.PlainText)
			Untl = False
			fname(textopen.FileName)
			nosave = False
			encop = True
			pw = passwordx
			tl.Text &= "完了"
		Catch ex As System.ArgumentException
			nobackup = False
			ixnono.mb.sharedclass.msgboxex("パスワードが違います", "ファイルを開けませんでした。パスワードが間違っているか、ファイルが壊れています。", "エラー", MessageBoxIcon.Error)
			irekoop(aes)
		End Try
		nobackup = False
	End Sub

	Sub 上書き保存SToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		SaveDocument(True)
	End Sub

	''' <summary>
	''' uwagaki=True means overwrite. Save As or an untitled document shows the dialog, where filter
	''' 2 chooses encryption and clears pw so a new password is asked for. An existing ".etx" path
	''' also goes through the dialog but keeps pw. Cancelling restores pw and encop, so the document
	''' state is unchanged.
	''' </summary>
	Sub SaveDocument(ByVal uwagaki As Boolean)
		Dim attr As Boolean = encop
		Dim issaveas As Boolean
		Dim pw2 As String = pw
		If uwagaki = False Or Untl = True Then
			If textsave.ShowDialog = DialogResult.Cancel Then
				pw = pw2
				Return
			End If
			issaveas = True
			If textsave.FilterIndex = 2 Then
				encop = True
				pw = ""
			Else
				encop = False
			End If
		ElseIf opfl.EndsWith(".etx") Then
			If textsave.ShowDialog = DialogResult.Cancel Then
				pw = pw2
				Return
			End If
			issaveas = True
			If textsave.FilterIndex = 2 Then
				encop = True
			Else
				encop = False
			End If
		End If
		tl.Text = "ファイルを保存しています..."
		statusStrip1.Update()
		If encop = True Then
			If pw = "" Or pw = Nothing Then
				' The key is the MD5 hash of the typed password, which matches the hashed form the
				' open paths pass to DecryptFile.
				pw = PromptPassword("暗号化するためのパスワードを入力してください。", True)
				If pw = Nothing Then
					encop = attr
					pw = pw2
					Return
				End If
			End If
			' fname must run before writing, because it sets opfl, the target path used below.
			If issaveas Then
				fname(textsave.FileName)
			Else
				fname(opfl)
			End If
			tl.Text = "ファイルを保存しています..."
			statusStrip1.Update()
			' Plaintext goes to tempfilename first, and EncryptFile then writes the encrypted
			' result to the document path.
			richTextBox1.SaveFile(tempfilename, RichTextBoxStreamType.PlainText)
			ixnono.enc.EncryptFile(tempfilename, opfl, pw, True)
			nosave = False
			Untl = False
		Else
			If issaveas Then
				fname(textsave.FileName)
			Else
				fname(opfl)
			End If
			richTextBox1.SaveFile(opfl, RichTextBoxStreamType.PlainText)
			nosave = False
			Untl = False
		End If
		tl.Text &= "完了"
	End Sub

	Sub 名前を付けて保存AToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		SaveDocument(False)
	End Sub

	''' <summary>
	''' The only place opfl is assigned; it keeps the title and the save target in step.
	''' </summary>
	Sub fname(ByVal opname As String)
		Me.Text = "暗号化、複合化および単純な文章作成 - " & opname
		opfl = opname
	End Sub

	''' <summary>
	''' Startup stage one. The backup timer is switched off after the settings load and remembered
	''' in bt, so no backup runs before TmTick has handled any old backup.
	''' </summary>
	Sub MainFormLoad(ByVal sender As Object, ByVal e As System.EventArgs)
		tl.Text = "ソフトを起動しています..."
		animenu = New ixnono.mb.MenuStripAnimation(Me)
		ixnono.mb.sharedclass.Buttonssetonlyleftacc = True
		nosave = False
		fname("Untitle")
		Untl = True
		tempfilename = My.Computer.FileSystem.GetTempFileName()
		Call LoadSettings()
		If abt.Enabled = True Then
			bt = True
			abt.Enabled = False
		End If
		tload()
	End Sub

	''' <summary>
	''' Filter 2 decrypts with AES and filter 3 without; other filters encrypt. When decrypting, a
	''' name ending in the expected four-character extension loses it ("a.txt.aen" becomes "a.txt");
	''' any other name gets ".bde" appended.
	''' </summary>
	Sub 暗号化するファイルToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		If dencopen.ShowDialog() = DialogResult.Cancel Then
			Return
		End If
		If dencopen.FilterIndex = 2 Then
			' With nokori=3, DecryptDocument prompts at 2, 1 and 0 and stops at -1, which gives
			' three attempts.
			nokori = 3
			dencsave.AddExtension = False
			dencsave.FilterIndex = 2
			dencsave.Title = dencopen.FileName & "の復号化"
			If dencopen.FileName.ToLower.EndsWith(".aen") Then
				dencsave.FileName = dencopen.FileName.Substring(0, dencopen.FileName.Length - 4)
			Else
				dencsave.FileName = dencopen.FileName & ".bde"
			End If
			If dencsave.ShowDialog() = DialogResult.Cancel Then
				Return
			End If
			DecryptDocument(True)
		ElseIf dencopen.FilterIndex = 3 Then
			nokori = 3
			dencsave.AddExtension = False
			dencsave.FilterIndex = 2
			dencsave.Title = dencopen.FileName & "の復号化"
			If dencopen.FileName.ToLower.EndsWith(".bne") Then
				dencsave.FileName = dencopen.FileName.Substring(0, dencopen.FileName.Length - 4)
			Else
				dencsave.FileName = dencopen.FileName & ".bde"
			End If
			If dencsave.ShowDialog() = DialogResult.Cancel Then
				Return
			End If
			DecryptDocument(False)
		Else
			dencsave.AddExtension = True
			dencsave.DefaultExt = "aen"
			dencsave.FilterIndex = 1
			dencsave.FileName = dencopen.FileName & ".aen"
			dencsave.Title = dencopen.FileName & "の暗号化"
			If dencsave.ShowDialog() = DialogResult.Cancel Then
				Return
			End If
			' The password is hashed before use, as on every encryption path here.
			Dim pass As String = PromptPassword(dencopen.FileName & "を暗号化するためのパスワードを入力してください。", True)
			If pass = Nothing Then
				Return
			End If
			tl.Text = "ファイルを暗号化しています..."
			statusStrip1.Update()
			ixnono.enc.EncryptFile(dencopen.FileName, dencsave.FileName, pass, True)
			tl.Text &= "完了"
			ixnono.mb.sharedclass.msgboxex("暗号化が完了しました", dencopen.FileName & "を暗号化し、" & dencsave.FileName & "に保存しました。", dencopen.FileName & "の暗号化 - 完了", MessageBoxIcon.Asterisk)
		End If
	End Sub

	''' <summary>
	''' Writes the decrypted output straight to the chosen file, calling itself again after a
	''' CryptographicException until nokori runs out or the user cancels.
	''' </summary>
	Sub DecryptDocument(ByVal aes As Boolean)
		tl.Text = "ファイルを複合化しています..."
		statusStrip1.Update()
		nokori -= 1
		If nokori < 0 Then
			tl.Text = "パスワードを規定回数間違えたため処理を中止しました。"
			Return
		End If
		Dim pwd As String = PromptPasswordCheck(dencopen.FileName & "を復号化するためのパスワードを入力してください。", True)
		If pwd = Nothing Then
			tl.Text &= "中止"
			Return
		End If
		Try
			ixnono.enc.DecryptFile(dencopen.FileName, dencsave.FileName, pwd, aes)
			tl.Text &= "完了"
			ixnono.mb.sharedclass.msgboxex("複合化が完了しました", dencopen.FileName & "を復号化し、" & dencsave.FileName & "に保存しました。", dencopen.FileName & "の復号化 - 完了", MessageBoxIcon.Asterisk)
		Catch ex As System.Security.Cryptography.CryptographicException
			ixnono.mb.sharedclass.msgboxex("パスワードが違います", "ファイルを複合化できませんでした。パスワードが間違っているか、ファイルが壊れています。", dencopen.FileName & "の複合化 - エラー", MessageBoxIcon.Error)
			DecryptDocument(aes)
			Return
		End Try
	End Sub

	''' <summary>
	''' Returns whether the remembered slot "no" holds a key, reading the values no+"key" and
	''' no+"enc"; with notmd5, a slot that stores an MD5 hash counts as empty.
	''' </summary>
	Function pwkiokuch(ByVal no As String, Optional ByVal notmd5 As Boolean = False) As Boolean
		Dim reg2 As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\ixnono\enctools\memory", False)
		If reg2 Is Nothing Then
			Return False
		End If
		Dim rgsitem As String = reg2.GetValue(no & "key")
		Dim ismd5 As Boolean = reg2.GetValue(no & "enc")
		reg2.Close()
		If rgsitem = Nothing Then
			Return False
		Else
			If notmd5 = True Then
				If ismd5 = True Then
					Return False
				End If
			End If
			Return True
		End If
	End Function

	''' <summary>
	''' Returns the remembered key for slot "no" in the requested form. If ProtectedData cannot
	''' unprotect it, the value is decrypted with DecryptString instead. A stored hash is returned
	''' only when a hash is requested, and a stored plain key is hashed when a hash is requested.
	''' </summary>
	Function pwkiokure(ByVal no As String, Optional ByVal retmd5 As Boolean = False) As String
		Dim reg2 As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\ixnono\enctools\memory", False)
		If reg2 Is Nothing Then
			Return Nothing
		End If
		Dim rgsitem As String = reg2.GetValue(no & "key")
		Dim ismd5 As Boolean = reg2.GetValue(no & "enc")
		reg2.Close()
		If rgsitem = Nothing Then
			Return Nothing
		Else
			Dim enckey As String
			Try
				enckey = unprotectkey(rgsitem)
			Catch ex As System.Security.Cryptography.CryptographicException
				enckey = ixnono.enc.DecryptString(rgsitem, "Microsoft.Win32.RegistryKey", False)
			End Try
			If ismd5 = True And retmd5 = False Then
				Return Nothing
			ElseIf ismd5 = True And retmd5 = True Or ismd5 = False And retmd5 = False Then
				Return enckey
			ElseIf ismd5 = False And retmd5 = True Then
				Return ixnono.enc.GetMD5Hash(enckey)
			End If
		End If
		Return Nothing
	End Function

	''' <summary>
	''' Stores the key protected with ProtectedData for the current user, together with a flag
	''' telling whether it is an MD5 hash.
	''' </summary>
	Sub PasswordMemoryWrite(ByVal no As String, ByVal key As String, Optional ByVal MD5Key As Boolean = False)
		Dim reg2 As Microsoft.Win32.RegistryKey
		reg2 = My.Computer.Registry.CurrentUser.CreateSubKey("Software\ixnono\enctools\memory")
		Dim enckey As String = protectkey(key)
		reg2.SetValue(no & "key", enckey)
		reg2.SetValue(no & "enc", MD5Key)
		reg2.Close()
	End Sub

	''' <summary>
	''' Protects the UTF-8 bytes with Windows data protection in CurrentUser scope and returns
	''' Base64, so only the same Windows account can read the value back.
	''' </summary>
	Function protectkey(ByVal key As String) As String
		Return Convert.ToBase64String(System.Security.Cryptography.ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(key), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
	End Function

	''' <summary>
	''' Reverses protectkey; data from another account or malformed data raises
	''' CryptographicException, which pwkiokure catches.
	''' </summary>
	Function unprotectkey(ByVal data As String) As String
		Return System.Text.Encoding.UTF8.GetString(System.Security.Cryptography.ProtectedData.Unprotect(Convert.FromBase64String(data), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
	End Function

	''' <summary>
	''' Passing False to DeleteValue means a slot that is already missing raises no error.
	''' </summary>
	Sub pwkiokudel(ByVal no As String)
		Dim reg2 As Microsoft.Win32.RegistryKey
		reg2 = My.Computer.Registry.CurrentUser.CreateSubKey("Software\ixnono\enctools\memory")
		reg2.DeleteValue(no & "key", False)
		reg2.DeleteValue(no & "enc", False)
		reg2.Close()
	End Sub

	Sub オプションOToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		opt.ShowDialog()
	End Sub

	Sub ProToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
	End Sub

	Sub SysToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
	End Sub

	''' <summary>
	''' After the about box closes, shows the registration item unless the "pack" flag is set, or
	''' whenever the editor text is exactly "chid".
	''' </summary>
	Sub バージョン情報AToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		about.ShowDialog()
		If Not sim Or richTextBox1.Text = "chid" Then
			ユーザー登録RToolStripMenuItem.Visible = True
		End If
	End Sub

	''' <summary>
	''' Shows a not-implemented notice; when the text is "esegg", choosing Cancel opens the esegg
	''' form.
	''' </summary>
	Sub 削除DToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		If richTextBox1.Text = "esegg" Then
			Dim mn As DialogResult = ixnono.mb.sharedclass.msgboxex("実装されていません。", "すみません", MessageBoxIcon.Warning, MessageBoxButtons.OKCancel)
			If mn = DialogResult.Cancel Then
				esegg.ShowDialog()
			End If
			If mn = DialogResult.OK Then
				ixnono.mb.sharedclass.msgboxex("はずれでーーす。", "すみません", MessageBoxIcon.Warning)
			End If
		Else
			ixnono.mb.sharedclass.msgboxex("実装されていません。", "すみません", MessageBoxIcon.Warning)
		End If
	End Sub

	''' <summary>
	''' Reads settings, where each value comes from one registry read whose default is another read
	''' through _registration.rl. The "Th" theme value picks the toolstrip renderer and visual
	''' styles; other values leave them as they are. The block guarded by startd runs only on the
	''' first call and sets up licensing. The closing checks withhold DO mode and animation below
	''' lank 2 and backup-on-edit below lank 3.
	''' </summary>
	Sub LoadSettings(Optional ByVal msg As Boolean = True)
		tl.Text = "設定を読み込んでいます..."
		statusStrip1.Update()
		Dim reg As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\commons\common", False)
		Dim packgl As Boolean = ixnono.regtool.strregreadm("Software\ixnono\encform", "pack", "False")
		aon = ixnono.regtool.strregread("Software\ixnono\encform", "alon", "False")
		' Creates the missing key and reopens it read-only, so the GetValue below always has a key
		' to read from.
		If reg Is Nothing Then
			reg = My.Computer.Registry.CurrentUser.CreateSubKey("Software\commons\common")
			reg.Close()
			reg = My.Computer.Registry.CurrentUser.OpenSubKey("Software\commons\common", False)
		End If
		Dim vsb As Integer = reg.GetValue("Th", 0)
		reg.Close()
		Select Case vsb
			Case 0
				System.Windows.Forms.ToolStripManager.RenderMode = ToolStripManagerRenderMode.Professional
				Call SetVisualStyles(True)
			Case 1
				System.Windows.Forms.ToolStripManager.RenderMode = ToolStripManagerRenderMode.Professional
				Call SetVisualStyles(False)
			Case 2
				System.Windows.Forms.ToolStripManager.RenderMode = ToolStripManagerRenderMode.System
				Call SetVisualStyles(True)
			Case 3
				System.Windows.Forms.ToolStripManager.RenderMode = ToolStripManagerRenderMode.System
				Call SetVisualStyles(False)
		End Select
		backupon = ixnono.regtool.strregread("Software\ixnono\encform", "abak", _registration.rl("Software\ixnono\encform", "abak", "True", False, False))
		Dim bkan As Integer = ixnono.regtool.strregread("Software\ixnono\encform", "bkan", _registration.rl("Software\ixnono\encform", "bkan", "0", False, False))
		rk = ixnono.regtool.strregread("Software\ixnono\encform", "rndw", _registration.rl("Software\ixnono\encform", "rndw", "1", False, False))
		zk = ixnono.regtool.strregread("Software\ixnono\encform", "zerw", _registration.rl("Software\ixnono\encform", "zerw", "1", False, False))

		lotime = ixnono.regtool.strregread("Software\ixnono\encform", "lotime", _registration.rl("Software\ixnono\encform", "lotime", "60", False, False))
		' A "bkan" of 0 turns periodic backup off; any other value is the timer interval in
		' milliseconds.
		If bkan = 0 Then
			abt.Enabled = False
		Else
			abt.Enabled = True
			abt.Interval = bkan
		End If
		UseDO = ixnono.regtool.strregread("Software\ixnono\encform", "useDO", _registration.rl("Software\ixnono\encform", "useDO", "True", False, False))
		Dim fontName As String = ixnono.regtool.strregread("Software\ixnono\encform", "FontName", _registration.rl("Software\ixnono\encform", "FontName", _editorFont.Name, False, False))
		Dim fsz As Single = ixnono.regtool.strregread("Software\ixnono\encform", "FontSize", _registration.rl("Software\ixnono\encform", "FontSize", _editorFont.Size, False, False))
		_editorFont = New Font(fontName, fsz)
		richTextBox1.Font = _editorFont
		SendMessage(richTextBox1.Handle, &H478, 0, 0)
		' startd ensures registration setup runs once even if LoadSettings is called again.
		If startd = False Then
			If abt.Enabled = True Then
				bt = True
				abt.Enabled = False
			End If

			startd = True
			_registration.neWiD = True
			Dim lcp1 As String() = {"KEY01", "KEY02", "KEY03", "KEY04", "KEY05"}
			Dim vp1 As String() = {"K01", "K02", "K03", "K04", "K05"}
			Dim pOb As String() = {"KEY01", "KEY02", "KEY03", "KEY04", "KEY05"}

			' The starting literals are replaced here. Traced through the chain, setss(False)
			' returns the {"KEY21".."KEY25"} array and setss(True) the {"K21".."K25"} array;
			' ue32eb=True does not change the setss(False) result, because that path never reaches
			' the ue32eb test.
			lcp1 = setss(False)
			vp1 = setss(True)
			ue32eb = True
			pOb = setss(False)
			ue32eb = False
			Dim lcp10() As String = {"Trial Editon", "Free Editon", "Basic Editon", "Basic Plus", "Premium Editon", "Ultimate"}
			_registration.EditonName1 = lcp10
			Dim lcp11() As Boolean = {True, True, True, True, True}
			_registration.Allowbuy1 = lcp11
			_registration.Dsoftname1 = "Encform"
			_registration.Dmaker1 = "ixnono"
			_registration.VAKey1 = pOb
			_registration.Newd = True
			_registration.SetupMsgFlg = True

			' A "proid" value from an earlier installation triggers a one-time notice, which stays
			' on every start until "AllowOld" is written below.
			Dim proidx As String = ixnono.regtool.strregread("Software\Classes\VirtualStore\MACHINE\SOFTWARE\ixnono\encform", "proid", ixnono.regtool.strregreadm("Software\ixnono\encform", "proid", ""))
			If proidx <> "" Then
				Dim Allowold As String = ixnono.regtool.strregreadm("Software\ixnono\encform_reg", "AllowOld", "")
				If Allowold = "" Then
					Dim hw As New HintDialog
					hw.TopMost = True
					hw.tfb.Text = "重要:旧バージョン使用者のこのソフトの使用について" & vbNewLine & _
									"このソフトのこのバージョンからは、ライセンスデータの保存場所が変更となりました。" & vbNewLine & _
									"旧バージョンのライセンス情報は自動的には移行されないため、本ソフトは一時的に未登録状態で起動されます。" & vbNewLine & _
									"つきましては、旧バージョンの利用者は、大変お手数をおかけしますが、いったん旧バージョンで認証を解除したのち、このバージョンで再度認証を行ってください。" & vbNewLine & _
									"なお、認証用のIDは以前と同じものが使用できます。" & vbNewLine & _
									"また、旧バージョンの登録データが変更されることはありません。" & vbNewLine & _
									"大変ご迷惑をおかけしますが、以前のバージョンのバグの都合もあり、このような仕様とさせていただきました。" & vbNewLine & _
									"ご理解とご協力をお願いします。" & vbNewLine & _
									"なお、この表示は初期設定を完了させると表示されなくなります。"
					hw.button1.Text = "&OK"
					hw.ShowDialog()
				End If
			End If
			_registration.setup("ixnono", "encform_Reg", _
					lcp1, vp1, True, "92737", _
					regwid.libs(), regwid.pobs(), "32354", False, _
					ixnono.mb.CodeVariableOption.maru, "", "", Nothing, Nothing, "", "00000", 0, "", True, True, False, Nothing, Nothing, False, "system.blk", "")
			_registration.Dsoftname1 = "Encform"
			' A packaged installation that is not registered must enter an ID; cancelling shows an
			' error and exits.
			If _registration.regok = False Then
				If packgl = True Then
					Dim re As DialogResult = _registration.showIDInputUI("", False, True)
					If re = DialogResult.Cancel Then
						ixnono.mb.sharedclass.msgboxex("インストール方法が間違っています。" & vbLf & "お手数ですが、再度CDからインストールしてください。", "ERROR", MessageBoxIcon.Error, True)
						Application.Exit()
					End If
				End If
			End If
			' Access denied while writing the "aaa" count ends the application.
			Try
				_registration.ks("aaa", 10000, False, False)
			Catch ex As System.UnauthorizedAccessException
				Application.Exit()
			End Try
			If proidx <> "" Then
				_registration.rs("Software\ixnono\encform_reg", "AllowOld", "OK", False)
			End If
			If packgl Then
				licnin.Visible = True
				linsp.Visible = True
			End If
			_registration.nochangeid = packgl
			sim = packgl
			_registration.url = url
			lcode = _registration.lcodex
			ol = _registration.rl(_registration.regpathx, "OL", "0", False, False)
			Dim rsel As Integer = 99999
			' Registered but not activated: kaiset on "ninC" gives the count shown as remaining
			' starts, and -1 switches to the limited state and its messages.
			If _registration.nined = False And _registration.regok = True Then
				rsel = _registration.kaiset("ninC", 200, True, False)
				ntt = "[キャンセル]を押すと認証を行わなくてもあと" & rsel & "回登録状態でアプリケーションを利用できますが、一部機能が制限されます。"
				nnt = "このソフトはあと" & rsel & "回まで登録状態で起動できます。この制限を解除する場合は認証を行ってください。"
				If rsel = -1 Then
					kaisuue = True
					ntt = "[キャンセル]を押すと認証を行わなくてもアプリケーションを利用できますが、未登録状態になります。認証を行えばもとに戻ります。"
					nnt = "このソフトは未登録状態(=基本機能のみ使用可能)で起動しています。制限を解除する場合は認証を行ってください。"
				End If
				shownW = True
			End If
		End If
		uan = ixnono.regtool.strregread("Software\ixnono\encform", "useAn", _registration.rl("Software\ixnono\encform", "useAn", "True", False, False))
		Dim vso As Integer = ixnono.regtool.strregread("Software\ixnono\encform", "AKouka", _registration.rl("software\ixnono\encform", "AKouka", "0", False, False))
		kan = opt.GetKV(vso)
		useN = ixnono.regtool.strregread("Software\ixnono\encform", "useN", _registration.rl("Software\ixnono\encform", "useN", "False", False, False))
		BakEdit = ixnono.regtool.strregread("Software\ixnono\encform", "edB", _registration.rl("Software\ixnono\encform", "edB", "False", False, False))
		' Both conditions are tested: a high enough lank, and kaisuue still clear.
		If Not (_registration.lank >= 2 And kaisuue = False) Or _registration.regok = False Then
			UseDO = False
			uan = False
		End If
		If Not (_registration.lank >= 3 And kaisuue = False) Or _registration.regok = False Then
			BakEdit = False
		End If
		' Backup-on-edit replaces the periodic timer, so the timer is switched off.
		If BakEdit = True Then
			abt.Enabled = False
		End If
		' Passes the animation choices to the menu animation helper created in MainFormLoad.
		animenu.Uan = uan
		animenu.UseN = useN
		animenu.Mde = vso
		tl.Text &= "完了"
	End Sub

	''' <summary>
	''' Returns False for every input.
	''' </summary>
	Function idchk(ByVal id As String, ByVal code As String, ByVal edito As Integer) As Boolean
		Return False
	End Function

	Sub SetVisualStyles(ByVal vson As Boolean)
		System.Windows.Forms.ToolStripManager.VisualStylesEnabled = vson
	End Sub

	Sub 検索SToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
	End Sub

	Sub ファイルFToolStripMenuItemDropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs)
		Call Me.MenuIOpening(sender, e)
	End Sub

	Sub 開くOToolStripButtonDropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs)
		Call Me.MenuSBOpening(sender, e)
	End Sub

	''' <summary>
	''' Opens genid while the registration item is visible, and usereg otherwise.
	''' </summary>
	Sub ToolStripSeparator1Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If ユーザー登録RToolStripMenuItem.Visible = True Then
			Call genid.ShowDialog()
		Else
			Call usereg.ShowDialog()
		End If
	End Sub

	Sub ファイルFToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)

	End Sub

	Sub ツールTToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		ユーザー登録RToolStripMenuItem.Visible = False
	End Sub

	''' <summary>
	''' Stops timer1 while the activation UI is open, so Timer1Tick does not run in the middle of
	''' it, then hides the item again.
	''' </summary>
	Sub ユーザー登録RToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		timer1.Enabled = False
		_registration.nochangeid = False
		_registration.ShowActUI(True, True, _registration.VAHaveNotAct, True, "", "(VL)", "")
		timer1.Enabled = True
		ユーザー登録RToolStripMenuItem.Visible = False
	End Sub

	''' <summary>
	''' For a packaged installation the ID cannot be changed, and realid is False.
	''' </summary>
	Sub ToolStripSeparator5Click(ByVal sender As Object, ByVal e As System.EventArgs)
		_registration.nochangeid = sim
		Dim realid As Boolean = Not sim
		_registration.ShowActUI(True, realid, _registration.VAHaveNotAct, True, "", "(VL)", "")
	End Sub

	Sub ツールTToolStripMenuItemMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		ユーザー登録RToolStripMenuItem.Visible = False
	End Sub

	Sub ToolStrip1ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)
	End Sub

	''' <summary>
	''' Startup stage two, run once because tm disables itself. Declining the agreement exits.
	''' "-uninstall" offers removal only once activation is done. Command-line files come next; DO
	''' mode returns early with the window hidden; after that the crash backup is restored or a
	''' backup password is made, and the activation prompt may follow.
	''' </summary>
	Sub TmTick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Call Me.Focus()
		tl.Text = "契約書に同意しているか確認しています..."
		statusStrip1.Update()
		tm.Enabled = False
		If _registration.lidou() = False Then
			Application.Exit()
			Return
		End If
		tl.Text &= "完了"
		statusStrip1.Update()
		Na.Visible = True
		If _registration.regok = False Then
			Na.ShowBalloonTip(10000, "Encformへようこそ", "Encformは、シェアウェアです。基本的な機能はIDなしで利用できますが拡張機能はIDの購入が必要です。ぜひ、IDをご購入ください。" & vbCrLf & "このメッセージはIDを登録してライセンス認証を行うと表示されなくなります。", ToolTipIcon.Info)
		ElseIf _registration.nined = False Then
			Na.ShowBalloonTip(10000, "Encformへようこそ", "Encformの性能を最大限に発揮する場合は、認証が必要です。この認証を行わない場合、基本機能しか利用できなくなってしまうこともあります。" & vbCrLf & nnt & vbCrLf & "このメッセージは認証を完了させると表示されなくなります。", ToolTipIcon.Info)
		Else
			Na.Visible = False
		End If
		tl.Text = "コマンドライン引数を調査してします..."
		statusStrip1.Update()
		' The window is hidden and the app exits once the uninstall path ends, whatever the
		' outcome.
		If My.Application.CommandLineArgs.IndexOf("-uninstall") <> -1 Then
			Me.Hide()
			If checkd Then
				uninstall.ShowDialog()
			Else
				_registration.nwindotext = "このソフトのライセンス認証がまだ完了していません。" & vbCrLf & "今すぐライセンス認証を完了させてください。" & vbCrLf & ntt2
				timer1.Enabled = False
				_registration.ShowDialog()
				If _registration.nined = True Then
					uninstall.ShowDialog()
				Else
					ixnono.mb.sharedclass.msgboxex("認証が必要", "このソフトは認証を完了するまで起動できません。", "ERROR", MessageBoxIcon.Error)
				End If
			End If
			Application.Exit()
			Return
		End If
		tl.Text &= "完了"
		statusStrip1.Update()
		tload()
		Dim notfile As Boolean = False
		Dim decfilee As Boolean = False
		Call Me.Focus()
		' Among existing files, the first ".aet", ".etx" or ".txt" file opens in the editor and
		' ends the loop; ".aen", ".bne" and any other file are decrypted or encrypted and the loop
		' continues. EndsWith is case-sensitive here, so "X.TXT" counts as another file and is
		' encrypted.
		If My.Application.CommandLineArgs.Count >= 1 Then
			tl.Text = "ファイルを開いています..."
			statusStrip1.Update()
			Dim modDO As Boolean = False
			' DO mode is chosen only when exactly one argument is given and UseDO is on.
			If My.Application.CommandLineArgs.Count = 1 And UseDO = True Then
				modDO = True
			End If
			For Each f As String In My.Application.CommandLineArgs
				If My.Computer.FileSystem.FileExists(f) Then
					If f.EndsWith(".aet") Then
						Call Me.Focus()
						opentfile(True, f, True)
						notfile = False
						Exit For
					ElseIf f.EndsWith(".etx") Then
						Call Me.Focus()
						opentfile(True, f, False)
						notfile = False
						Exit For
					ElseIf f.EndsWith(".txt") Then
						Call Me.Focus()
						opentfile(False, f, True)
						notfile = False
						Exit For
					ElseIf f.EndsWith(".aen") Then
						Call Me.Hide()
						Call Me.Focus()
						decfile(True, f, modDO)
						notfile = Not (modDO)
						decfilee = modDO
						' A cancelled or failed DO start falls back to exiting like a one-shot
						' decrypt.
						If DOng = True Then
							decfilee = False
							notfile = True
						End If
					ElseIf f.EndsWith(".bne") Then
						Call Me.Hide()
						Call Me.Focus()
						decfile(False, f, False)
						notfile = True
					Else
						Call Me.Hide()
						Call Me.Focus()
						encfile(f)
						notfile = True
					End If
				End If
			Next
			' And binds tighter than Or, so this reads notfile Or (decfilee And DOng).
			If notfile = True Or decfilee = True And DOng = True Then
				tloadok = False
				Application.Exit()
				Return
			End If
		End If
		If decfilee = False Then
			Me.Show()
			Me.Focus()
		Else
			' In DO mode the window is shown and immediately hidden again, and the program keeps
			' running for DOend; returning here leaves bakupproed false, so closing does not wipe
			' tempfilename.
			nI1.Visible = True
			Me.Visible = False
			Me.Show()
			Me.Visible = False
			nI1.ShowBalloonTip(10000, "DOシステムの開始", "Encform DOシステムを開始しました。" & vbCrLf & "このシステムは、ファイルを開くために起動したアプリケーションの終了を監視するものです。" & vbCrLf & "ファイルの保存は必ず上書き保存を行ってください。それ以外では書き戻しできません。" _
			, ToolTipIcon.Info)
			Return
		End If
		tl.Text = "バックアップファイルを確認しています..."
		statusStrip1.Update()
		' From here on, FormClosing wipes tempfilename.
		bakupproed = True
		Dim restpath As String = ixnono.regtool.strregread("Software\ixnono\encform", "rest", _registration.rl("Software\ixnono\encform", "rest", "", False, False))
		' A recorded "rest" path means the previous run did not close normally. "krest" restores
		' without asking; either way the old backup is wiped and its path cleared, and the
		' restored text keeps restpw for later backups.
		If restpath <> "" Then
			restpw = unprotectkey(ixnono.regtool.strregread("Software\ixnono\encform", "repw", _registration.rl("Software\ixnono\encform", "repw", "", False, False)))
			Dim restonly As Boolean = ixnono.regtool.strregread("Software\ixnono\encform", "krest", _registration.rl("Software\ixnono\encform", "krest", False, False, False))
			tl.Text &= "完了"
			statusStrip1.Update()
			If restonly OrElse ixnono.mb.sharedclass.msgboxex("バックアップから復元しますか", "このソフトがクラッシュしたか、エラーが発生したため、正常に終了できませんでした。" & vbCrLf & "現在、クラッシュしたときにできるだけ近いバックアップが残っております。" & vbCrLf & "復元しますか?" & vbCrLf & "(ここでいいえを選択した場合はバックアップはほとんどの場合削除されます。)", _
			"バックアップの復元", MessageBoxIcon.Question, MessageBoxButtons.YesNo) = DialogResult.Yes Then
				tl.Text = "バックアップファイルを開いています..."
				statusStrip1.Update()
				ixnono.enc.DecryptFile(restpath, tempfilename, restpw, True)
				richTextBox1.LoadFile(tempfilename)
				ixnono.regtool.strregset("Software\ixnono\encform", "krest", False)
			End If
			alldelete(restpath, rk, zk)
			ixnono.regtool.strregset("Software\ixnono\encform", "rest", "")
		Else
			tl.Text = "バックアップファイルを保護するための秘密鍵を作成しています..."
			statusStrip1.Update()
			Dim rd As New System.Security.Cryptography.RNGCryptoServiceProvider
			' Each of the 17 rounds (0 To 16) takes 4 random bytes as a UInt32 and reduces it
			' modulo list.Length-1, so the index runs from 0 to list.Length-2.
			Dim rb(3) As Byte
			For i As Integer = 0 To 16
				rd.GetBytes(rb)
				restpw &= list.Substring(CInt(BitConverter.ToUInt32(rb, 0) Mod CUInt(list.Length - 1)), 1)
			Next
			' Only the protected form is stored; TmTick unprotects it on the next start.
			ixnono.regtool.strregset("Software\ixnono\encform", "repw", protectkey(restpw))
		End If
		' Periodic backup starts only now, after any old backup has been handled.
		abt.Enabled = bt
		tl.Text &= "完了"
		If shownW = True And decfilee = False Then
			tl.Text = "ライセンス認証を行ってください。"
			statusStrip1.Update()
			' Runs Timer1Tick once so the license flags are fresh, and keeps timer1 stopped while
			' the dialog is open.
			Timer1Tick(sender, e)
			timer1.Enabled = False
			_registration.nochangeid = True
			_registration.nwindotext = "このソフトのライセンス認証がまだ完了していません。" & vbCrLf & "今すぐライセンス認証を完了させてください。" & vbCrLf & ntt
			_registration.ShowDialog()
			_registration.nochangeid = False
			_registration.nwindotext = ""
			timer1.Enabled = True
		End If
		tl.Text = "Encform 起動完了"
	End Sub

	''' <summary>
	''' DO mode needs both the caller's request and the UseDO setting; otherwise the file goes
	''' through the same save dialog and decrypt flow as the menu, with three password attempts.
	''' </summary>
	Sub decfile(ByVal aes As Boolean, ByVal file As String, Optional ByVal modDO As Boolean = False)
		dencopen.FileName = file
		If modDO = False Or UseDO = False Then
			If aes = True Then
				nokori = 3
				dencsave.AddExtension = False
				dencsave.FilterIndex = 2
				dencsave.Title = dencopen.FileName & "の復号化"
				If dencopen.FileName.ToLower.EndsWith(".aen") Then
					dencsave.FileName = dencopen.FileName.Substring(0, dencopen.FileName.Length - 4)
				Else
					dencsave.FileName = dencopen.FileName & ".bde"
				End If
				If dencsave.ShowDialog() = DialogResult.Cancel Then
					Return
				End If
				DecryptDocument(True)
			Else
				nokori = 3
				dencsave.AddExtension = False
				dencsave.FilterIndex = 2
				dencsave.Title = dencopen.FileName & "の復号化"
				If dencopen.FileName.ToLower.EndsWith(".bne") Then
					dencsave.FileName = dencopen.FileName.Substring(0, dencopen.FileName.Length - 4)
				Else
					dencsave.FileName = dencopen.FileName & ".bde"
				End If
				If dencsave.ShowDialog() = DialogResult.Cancel Then
					Return
				End If
				DecryptDocument(False)
			End If
		Else
			DOpen(file)
		End If
	End Sub

	'##########DOシステム
	Sub DOpen(ByVal file As String)
		' Opens an encrypted file by decrypting it to a temporary copy with the original extension
		' and launching it, so the associated application opens it. For "report.docx.aen", orgname
		' is "report.docx" and ext is ".docx". Three wrong passwords or a cancel set DOng.
		nI1.Visible = True
		Dim orgname As String = file.Substring(0, dencopen.FileName.Length - 4)
		Dim extpos As Integer = orgname.LastIndexOf(".")
		Dim ext As String = ""
		If extpos <> -1 Then
			ext = orgname.Substring(extpos)
		End If
		DOfile = file
		' GetTempFileName creates a file, which is deleted so that the name plus the extension can
		' be used as the real target.
		DOtf = My.Computer.FileSystem.GetTempFileName()
		My.Computer.FileSystem.DeleteFile(DOtf)
		DOtf &= ext
		For i As Integer = 1 To 3
			DOpass = PromptPasswordCheck(file & "を開くためのパスワードを入力してください。", True)
			If DOpass = Nothing Then
				DOng = True
				Return
			End If
			Try
				ixnono.enc.DecryptFile(file, DOtf, DOpass, True)
				DOp = System.Diagnostics.Process.Start(DOtf)
				DOp.EnableRaisingEvents = True
				' SynchronizingObject makes Exited run on the form's thread, so DOend can touch
				' the tray icon and exit safely.
				DOp.SynchronizingObject = Me
				AddHandler DOp.Exited, AddressOf DOend
			Catch ex As System.Security.Cryptography.CryptographicException
				ixnono.mb.sharedclass.msgboxex("パスワードが違います", "ファイルを複合化できませんでした。パスワードが間違っているか、ファイルが壊れています。", file & "の複合化 - エラー", MessageBoxIcon.Error)
				Continue For
			End Try
			Return
		Next
		nI1.ShowBalloonTip(10000, "パスワード", "パスワードを規定回数間違えたためファイルを開けませんでした。", ToolTipIcon.Warning)
		DOng = True
	End Sub

	''' <summary>
	''' Runs when the viewer exits or the user ends DO mode: it encrypts the temporary copy back
	''' over the original with the same password hash, wipes the copy and exits without saving the
	''' toolbar layout.
	''' </summary>
	Sub DOend(ByVal sender As Object, ByVal e As System.EventArgs)
		If DOem = False Then
			nI1.ShowBalloonTip(10000, "DOシステムの終了", "DOシステムは暗号化ドキュメントを開いているアプリケーションの終了を検地しました。" & vbCrLf & "開いていたファイルを暗号化して保存します。", ToolTipIcon.Info)
		End If
		ixnono.enc.EncryptFile(DOtf, DOfile, DOpass, True)
		alldelete(DOtf, rk, zk)
		tloadok = False
		Application.Exit()
	End Sub

	''' <summary>
	''' Command-line counterpart of the encrypt branch of the file-encryption menu: it proposes the
	''' name plus ".aen" and uses a hashed password.
	''' </summary>
	Sub encfile(ByVal file As String)
		dencopen.FileName = file
		dencsave.AddExtension = True
		dencsave.DefaultExt = "aen"
		dencsave.FilterIndex = 1
		dencsave.FileName = dencopen.FileName & ".aen"
		dencsave.Title = dencopen.FileName & "の暗号化"
		If dencsave.ShowDialog() = DialogResult.Cancel Then
			Return
		End If
		Dim pass As String = PromptPassword(dencopen.FileName & "を暗号化するためのパスワードを入力してください。", True)
		If pass = Nothing Then
			Return
		End If
		ixnono.enc.EncryptFile(dencopen.FileName, dencsave.FileName, pass, True)
		ixnono.mb.sharedclass.msgboxex("暗号化が完了しました", dencopen.FileName & "を暗号化し、" & dencsave.FileName & "に保存しました。", dencopen.FileName & "の暗号化 - 完了", MessageBoxIcon.Asterisk)
	End Sub

	''' <summary>
	''' Command-line counterpart of the text-open menu. enc picks the decrypt path and aes the
	''' cipher; with nokori=2, the first prompt plus irekoop give three attempts.
	''' </summary>
	Sub opentfile(ByVal enc As Boolean, ByVal file As String, ByVal aes As Boolean)
		textopen.FileName = file
		tl.Text = "ファイルを開いています..."
		If enc Then
			nokori = 2
			Dim passwordx As String = PromptPasswordCheck("暗号化されています。パスワードを入力してください。", True)
			If passwordx = Nothing Then
				tl.Text &= "中止"
				Return
			End If
			Try
				ixnono.enc.DecryptFile(textopen.FileName, tempfilename, passwordx, aes)
			Catch ex As System.Security.Cryptography.CryptographicException
				ixnono.mb.sharedclass.msgboxex("パスワードが違います", "ファイルを開けませんでした。パスワードが間違っているか、ファイルが壊れています。", "エラー", MessageBoxIcon.Error)
				irekoop(aes)
				Return
			End Try
			Try
				richTextBox1.LoadFile(tempfilename, RichTextBoxStreamType.PlainText)
				fname(textopen.FileName)
				Untl = False
				nosave = False
				encop = True
				pw = passwordx
				tl.Text &= "完了"
			Catch ex As System.ArgumentException
				ixnono.mb.sharedclass.msgboxex("パスワードが違います", "ファイルを開けませんでした。パスワードが間違っているか、ファイルが壊れています。", "エラー", MessageBoxIcon.Error)
				irekoop(aes)
			End Try
		Else
			Try
				richTextBox1.LoadFile(textopen.FileName, RichTextBoxStreamType.PlainText)
				fname(textopen.FileName)
				Untl = False
				nosave = False
				tl.Text &= "完了"
			Catch ex As System.ArgumentException
				nokori = 3
				irekoop(True)
			End Try
		End If
	End Sub

	Sub MenuStrip1ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

	End Sub

	Sub PeditClick(ByVal sender As Object, ByVal e As System.EventArgs)
		uninstall.ShowDialog()
	End Sub

	''' <summary>
	''' pedit follows activation, and pcstart also needs lank 3 or above.
	''' </summary>
	Sub ツールTToolStripMenuItemDropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs)
		pedit.Visible = checkd
		If _registration.nined = True And _registration.lank >= 3 Then
			pcstart.Visible = True
		Else
			pcstart.Visible = False
		End If
		Call Me.MenuIOpening(sender, e)
	End Sub

	''' <summary>
	''' Refreshes the license flags. When editon was above the stored "OL", the new lank is saved as
	''' OL, and unless kaiset on "RUgendo" returns -1, the "ninC" count is reset and kaisuue
	''' cleared. On the first tick that sees activation after the earlier ticks did not, it offers a
	''' restart that carries the current text through the backup.
	''' </summary>
	Sub Timer1Tick(ByVal sender As Object, ByVal e As System.EventArgs)
		checkd = _registration.nined
		reged = _registration.regok
		' editon still holds the previous tick's value here; it is updated further down.
		If editon > ol And _registration.regok = True Then
			ol = _registration.lank
			_registration.rs(_registration.regpathx, "OL", ol, False)
			Dim okchk As Integer = _registration.kaiset("RUgendo", 20, True, False)
			If okchk <> -1 Then
				_registration.ks("ninC", 200, False, False)
				kaisuue = False
			End If
		End If
		Dim okiff As Boolean = False
		' okiff needs the first tick (oldnonin) and the previous tick (oldnoninx) to have seen no
		' activation, and this tick to see it; oldnoninx is then updated, so the offer appears
		' once.
		If liccked = True AndAlso _registration.nined = True And oldnonin = True And oldnoninx = True Then
			okiff = True
		End If
		If liccked = False Then
			oldnonin = _registration.nined = False
		End If
		oldnoninx = _registration.nined = False
		editon = _registration.lank
		If reged And kaisuue And Not _registration.nined Then
			reged = False
			editon = 0
		ElseIf okiff Then
			If ixnono.mb.sharedclass.msgboxex("本ソフトの再起動が必要です。", _
			"ライセンス認証を行っていただき、ありがとうございます。" & vbCrLf & _
			"本ソフトの無効化されていた機能の一部を有効にする場合は、再起動が必要となります。" & _
			vbCrLf & "今すぐ再起動をして、すべての機能を使えるようにしますか。" & _
			"(作業内容は設定にかかわらず再起動時に復元されます。)", "確認", MessageBoxIcon.Question, MessageBoxButtons.YesNo) = DialogResult.Yes Then
				norestdel = True
				' Forces a backup even when backup is turned off, so the restart with "krest" can
				' restore the text.
				backupon = True
				savebackupfile()
				If backupon Then
					ixnono.regtool.strregset("Software\ixnono\encform", "krest", True)
				End If
				Application.Restart()
			End If
		End If
		' Unregistered means edition 0, whatever lank reports.
		If reged = False Then
			editon = 0
		End If
		proc = _registration.codex
		_keyId = _registration.kidx
		liccked = True
	End Sub

	''' <summary>
	''' Stops timer1 while the activation UI is open.
	''' </summary>
	Sub LicninClick(ByVal sender As Object, ByVal e As System.EventArgs)
		timer1.Enabled = False
		_registration.ShowActUI(True, False, _registration.VAHaveNotAct, True, "", "(VL)", "")
		timer1.Enabled = True
	End Sub

	Sub ヘルプHToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)

	End Sub

	''' <summary>
	''' Needs lank 2, registration and an effective edition of 2. Yes encrypts the chosen file with
	''' AES into tempfilename and puts its Base64 into the editor; the key is the password hash, or
	''' GetMD5Hash("") when no password is set, and decoding tries that same default first. No
	''' encodes the raw bytes.
	''' </summary>
	Sub Base64ToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		If _registration.lank < 2 Or _registration.regok = False Then
			ixnono.mb.sharedclass.msgboxex("無料版で使用できない機能", "この機能は無料版では使用できません。" & vbCrLf & "この機能を使用したいという場合は、有料版の購入を検討してください。", "Sorry.", MessageBoxIcon.Warning)
			Return
		End If
		If editon < 2 Then
			ixnono.mb.sharedclass.msgboxex("この状態で使用できない機能", "この機能は未登録状態では使用できません。" & vbCrLf & "この機能を使用したいという場合は、ライセンス認証を行ってください。", "Sorry.", MessageBoxIcon.Warning)
			Return
		End If
		If Base64SelectionForm._openEncodeDialog.ShowDialog() = DialogResult.Cancel Then
			Return
		End If
		Dim resultq As DialogResult = Base64SelectionForm.ShowDialog()
		Dim md5h As String = ixnono.enc.GetMD5Hash("")
		tl.Text = "Base64にエンコード中..."
		statusStrip1.Update()
		If resultq = DialogResult.Yes Then
			If ixnono.mb.sharedclass.msgboxex("パスワードを設定しますか?", "パスワードを設定することにより、パスワードを知っている特定の人にだけデコードができるようになります。", "Password", MessageBoxIcon.Question, MessageBoxButtons.YesNo) = DialogResult.Yes Then
				md5h = PromptPassword("設定するパスワードを入力してください。", True)
				If md5h = Nothing Then
					Return
				End If
			End If
			ixnono.enc.EncryptFile(Base64SelectionForm._openEncodeDialog.FileName, tempfilename, md5h, True)
			richTextBox1.Text = Convert.ToBase64String(My.Computer.FileSystem.ReadAllBytes(tempfilename))
		ElseIf resultq = DialogResult.No Then
			richTextBox1.Text = Convert.ToBase64String(My.Computer.FileSystem.ReadAllBytes(Base64SelectionForm._openEncodeDialog.FileName))
		End If
		tl.Text &= "完了"
	End Sub

	Sub Base64ToolStripMenuItem1Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Base64ToolStripMenuItemClick(sender, e)
	End Sub

	''' <summary>
	''' Decodes the editor text to a chosen file. For encrypted Base64, the default key is tried
	''' with AES and then without, and only then is the user asked, up to three times. Once a trial
	''' succeeds, converted skips the remaining prompts. The final output is always decrypted with
	''' AES, and trialfile is only scratch output, wiped at the end.
	''' </summary>
	Sub Base64デコードToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim converted As Boolean
		If Base64SelectionForm._saveDecodeDialog.ShowDialog() = DialogResult.Cancel Then
			Return
		End If
		Dim resultq As DialogResult = Base64SelectionForm.ShowDialog()
		Dim md5h As String = ixnono.enc.GetMD5Hash("")
		Dim trialfile As String = My.Computer.FileSystem.GetTempFileName()
		tl.Text = "Base64デコード中..."
		statusStrip1.Update()
		If resultq = DialogResult.Yes Then
			Try
				My.Computer.FileSystem.WriteAllBytes(tempfilename, Convert.FromBase64String(richTextBox1.Text), False)
			Catch ex As System.FormatException
				ixnono.mb.sharedclass.msgboxex("Base64でないデータ", "入力されたデータはBase64ではありません。" & vbCrLf & "入力したデータをお確かめの上、もう1度やり直してください。", "ERROR", MessageBoxIcon.Error)
				alldelete(trialfile, rk, zk)
				tl.Text &= "失敗"
				Return
			End Try
			Try
				Try
					ixnono.enc.DecryptFile(tempfilename, trialfile, md5h, True)
				Catch ex As System.Security.Cryptography.CryptographicException
					ixnono.enc.DecryptFile(tempfilename, trialfile, md5h, False)
				End Try
			Catch ex As System.Security.Cryptography.CryptographicException
				For i As Integer = 1 To 3
					' After a success, later rounds neither prompt nor decrypt again.
					If converted = False Then
						md5h = PromptPasswordCheck("パスワードが設定されています。入力してください。", True)
					End If
					If md5h = Nothing Then
						My.Computer.FileSystem.DeleteFile(trialfile)
						Return
					End If
					Try
						If converted = False Then
							My.Computer.FileSystem.WriteAllBytes(tempfilename, Convert.FromBase64String(richTextBox1.Text), False)
							Try
								ixnono.enc.DecryptFile(tempfilename, trialfile, md5h, True)
							Catch ex3 As System.Security.Cryptography.CryptographicException
								ixnono.enc.DecryptFile(tempfilename, trialfile, md5h, False)
							End Try
							converted = True
						End If
					Catch ex2 As System.Security.Cryptography.CryptographicException
						ixnono.mb.sharedclass.msgboxex("パスワードが違います。", "パスワードが間違っているため、複合化できません。" & vbCrLf & "暗号化Base64ではないのかもしれません。", "エラー", MessageBoxIcon.Error)
						converted = False
					End Try
				Next
				If converted = False Then
					alldelete(trialfile, rk, zk)
					tl.Text = "パスワードを規定回数間違えたため処理を中止しました。"
					Return
				End If
			End Try
			' Rebuilds the encrypted bytes from the text and decrypts them straight into the
			' chosen file.
			My.Computer.FileSystem.WriteAllBytes(tempfilename, Convert.FromBase64String(richTextBox1.Text), False)
			ixnono.enc.DecryptFile(tempfilename, Base64SelectionForm._saveDecodeDialog.FileName, md5h, True)
		ElseIf resultq = DialogResult.No Then
			Try
				My.Computer.FileSystem.WriteAllBytes(Base64SelectionForm._saveDecodeDialog.FileName, Convert.FromBase64String(richTextBox1.Text), False)
			Catch ex As System.FormatException
				ixnono.mb.sharedclass.msgboxex("Base64でないデータが入力されました。", "入力されたデータはBase64ではありません。" & vbCrLf & "入力したデータをお確かめの上、もう1度やり直してください。", "ERROR", MessageBoxIcon.Error)
				tl.Text &= "失敗"
				alldelete(trialfile, rk, zk)
				Return
			End Try
		End If
		tl.Text &= "完了"
		alldelete(trialfile, rk, zk)
	End Sub

	''' <summary>
	''' Same flow as Base64デコードToolStripMenuItemClick, but the Base64 is read from the clipboard
	''' text; this gate checks lank and editon only.
	''' </summary>
	Sub クリックボードにあるテキストをデコードCToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim converted As Boolean
		If _registration.lank < 2 Then
			ixnono.mb.sharedclass.msgboxex("無料版で使用できない機能", "この機能は無料版では使用できません。" & vbCrLf & "この機能を使用したいという場合は、有料版の購入を検討してください。", "Sorry.", MessageBoxIcon.Warning)
			Return
		End If
		If editon < 2 Then
			ixnono.mb.sharedclass.msgboxex("この状態で使用できない機能", "この機能は未登録状態では使用できません。" & vbCrLf & "この機能を使用したいという場合は、ライセンス認証を行ってください。", "Sorry.", MessageBoxIcon.Warning)
			Return
		End If
		If Base64SelectionForm._saveDecodeDialog.ShowDialog() = DialogResult.Cancel Then
			Return
		End If
		Dim resultq As DialogResult = Base64SelectionForm.ShowDialog()
		Dim md5h As String = ixnono.enc.GetMD5Hash("")
		Dim trialfile As String = My.Computer.FileSystem.GetTempFileName()
		tl.Text = "Base64デコード中..."
		statusStrip1.Update()
		If resultq = DialogResult.Yes Then
			Try
				My.Computer.FileSystem.WriteAllBytes(tempfilename, Convert.FromBase64String(My.Computer.Clipboard.GetText()), False)
			Catch ex As System.FormatException
				ixnono.mb.sharedclass.msgboxex("Base64でないデータ", "入力されたデータはBase64ではありません。" & vbCrLf & "入力したデータをお確かめの上、もう1度やり直してください。", "ERROR", MessageBoxIcon.Error)
				alldelete(trialfile, rk, zk)
				tl.Text &= "失敗"
				Return
			End Try
			Try
				Try
					ixnono.enc.DecryptFile(tempfilename, trialfile, md5h, True)
				Catch ex As System.Security.Cryptography.CryptographicException
					ixnono.enc.DecryptFile(tempfilename, trialfile, md5h, False)
				End Try
			Catch ex As System.Security.Cryptography.CryptographicException
				For i As Integer = 1 To 3
					If converted = False Then
						md5h = PromptPasswordCheck("パスワードが設定されています。入力してください。", True)
					End If
					If md5h = Nothing Then
						My.Computer.FileSystem.DeleteFile(trialfile)
						Return
					End If
					Try
						If converted = False Then
							My.Computer.FileSystem.WriteAllBytes(tempfilename, Convert.FromBase64String(My.Computer.Clipboard.GetText()), False)
							Try
								ixnono.enc.DecryptFile(tempfilename, trialfile, md5h, True)
							Catch ex3 As System.Security.Cryptography.CryptographicException
								ixnono.enc.DecryptFile(tempfilename, trialfile, md5h, False)
							End Try
							converted = True
						End If
					Catch ex2 As System.Security.Cryptography.CryptographicException
						ixnono.mb.sharedclass.msgboxex("パスワードが違います。", "パスワードが間違っているため、複合化できません。" & vbCrLf & "暗号化Base64ではないのかもしれません。", "エラー", MessageBoxIcon.Error)
						converted = False
					End Try
				Next
				If converted = False Then
					alldelete(trialfile, rk, zk)
					tl.Text = "パスワードを規定回数間違えたため処理を中止しました。"
					Return
				End If
			End Try
			My.Computer.FileSystem.WriteAllBytes(tempfilename, Convert.FromBase64String(My.Computer.Clipboard.GetText()), False)
			ixnono.enc.DecryptFile(tempfilename, Base64SelectionForm._saveDecodeDialog.FileName, md5h, True)
		ElseIf resultq = DialogResult.No Then
			Try
				My.Computer.FileSystem.WriteAllBytes(Base64SelectionForm._saveDecodeDialog.FileName, Convert.FromBase64String(My.Computer.Clipboard.GetText()), False)
			Catch ex As System.FormatException
				ixnono.mb.sharedclass.msgboxex("Base64でないデータが入力されました。", "入力されたデータはBase64ではありません。" & vbCrLf & "入力したデータをお確かめの上、もう1度やり直してください。", "ERROR", MessageBoxIcon.Error)
				alldelete(trialfile, rk, zk)
				tl.Text &= "失敗"
				Return
			End Try
		End If
		alldelete(trialfile, rk, zk)
		tl.Text &= "完了"
	End Sub

	Sub ドキュメントボックスToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		Base64デコードToolStripMenuItemClick(sender, e)
	End Sub

	''' <summary>
	''' Builds a key array. ComputeFlagChain inverts the flag, and SelectAndPassKeys picks the array
	''' for it.
	''' </summary>
	Function setss(ByVal sss As Boolean) As String()
		Return GetEncodedKeys(sss)
	End Function

	Function GetEncodedKeys(ByVal sss As Boolean) As String()
		Dim sbmsjt As Boolean = ComputeFlagChain(sss)
		Return SelectAndPassKeys(sbmsjt)
	End Function

	''' <summary>
	''' Five inversions and two pass-throughs give a net inversion: False becomes True, and True
	''' becomes False.
	''' </summary>
	Function ComputeFlagChain(ByVal nm As Boolean) As Boolean
		Dim jjg, re3 As Boolean
		jjg = InvertFlagA(nm)
		re3 = InvertFlagB(jjg)
		re3 = PassFlagA(re3)
		re3 = PassFlagB(re3)
		re3 = InvertFlagC(re3)
		re3 = InvertFlagD(re3)
		re3 = InvertFlagE(re3)
		Return re3
	End Function

	Function InvertFlagA(ByVal vs As Boolean) As Boolean
		Dim d As Boolean
		d = Not vs
		Return d
	End Function
	Function InvertFlagB(ByVal vs As Boolean) As Boolean
		Dim htwuj As Boolean
		htwuj = Not vs
		Return htwuj
	End Function
	Function PassFlagB(ByVal vs As Boolean) As Boolean
		Dim re4 As Boolean
		re4 = vs
		Return re4
	End Function
	Function InvertFlagC(ByVal vs As Boolean) As Boolean
		Dim fg3 As Boolean
		fg3 = Not vs
		Return fg3
	End Function
	Function InvertFlagD(ByVal vs As Boolean) As Boolean
		Dim b4 As Boolean
		b4 = Not vs

		Return b4
	End Function
	Function InvertFlagE(ByVal vs As Boolean) As Boolean
		Return Not vs
	End Function
	Function PassFlagA(ByVal vs As Boolean) As Boolean
		Return vs
	End Function
	Function SelectAndPassKeys(ByVal vs As Boolean) As String()
		Dim l As String() = SelectKeySet(vs)
		Return PassKeysC(l)
	End Function
	''' <summary>
	''' True picks the primary array. False picks the alternate array when ue32eb is set, otherwise
	''' the fallback array.
	''' </summary>
	Function SelectKeySet(ByVal db As Boolean) As String()
		Dim hsf As String()
		If db Then
			hsf = GetKeySetPrimary()
		ElseIf ue32eb = True Then
			hsf = GetKeySetAlternate()
		Else
			hsf = GetKeySetFallback()
		End If
		Return PassKeysA(hsf)
	End Function

	''' <summary>
	''' Yields {"KEY21".."KEY25"}: ApplyKeyTransformA returns its own literal through
	''' FinalizeKeyTransformA, and RunKeyPipeline leaves the array as it is.
	''' </summary>
	Function GetKeySetPrimary() As String()
		Dim ks12 As String() = {"KEY11", "KEY12", "KEY13", "KEY14", "KEY15"}

		Return ProcessKeySetA(ks12)
	End Function

	''' <summary>
	''' Yields {"KEY31".."KEY35"} by the same route, through ApplyKeyTransformC.
	''' </summary>
	Function GetKeySetAlternate() As String()
		Dim cnb12 As String() = {"KEY11", "KEY12", "KEY13", "KEY14", "KEY15"}
		Return ProcessKeySetB(cnb12)
	End Function

	''' <summary>
	''' Yields {"K21".."K25"} by the same route, through ApplyKeyTransformB.
	''' </summary>
	Function GetKeySetFallback() As String()
		Dim ue01 As String() = {"K11", "K12", "K13", "K14", "K15"}
		Return ProcessKeySetC(ue01)
	End Function

	Function ProcessKeySetA(ByVal see As String()) As String()
		Dim sg As String() = see
		sg = ApplyKeyTransformA(sg)
		sg = RunKeyPipeline(sg)

		Return sg
	End Function

	Function ProcessKeySetB(ByVal see As String()) As String()
		Dim sg As String() = see
		sg = ApplyKeyTransformC(sg)
		sg = RunKeyPipeline(sg)

		Return sg
	End Function

	Function ProcessKeySetC(ByVal see As String()) As String()
		Dim sg As String() = see
		sg = ApplyKeyTransformB(sg)
		sg = RunKeyPipeline(sg)

		Return sg
	End Function

	Function ApplyKeyTransformA(ByVal see As String()) As String()
		Dim seek As String() = see
		Dim cnb11 As String() = {"KEY21", "KEY22", "KEY23", "KEY24", "KEY25"}
		Dim seek2 As String() = cnb11
		seek2 = FinalizeKeyTransformA(seek2)
		Return seek2
	End Function

	Function ApplyKeyTransformB(ByVal see As String()) As String()
		Dim seek As String() = see
		Dim cnb11 As String() = {"K21", "K22", "K23", "K24", "K25"}
		Dim seek2 As String() = cnb11
		seek2 = FinalizeKeyTransformA(seek2)
		Return seek2
	End Function

	Function ApplyKeyTransformC(ByVal see As String()) As String()
		Dim seek As String() = see
		Dim drw10 As String() = {"KEY31", "KEY32", "KEY33", "KEY34", "KEY35"}
		Dim seek2 As String() = drw10
		seek2 = FinalizeKeyTransformA(seek2)

		Return seek2
	End Function

	''' <summary>
	''' Returns the array it was given; the local array and IdentityKeysA do not change the result.
	''' </summary>
	Function FinalizeKeyTransformA(ByVal see As String()) As String()
		Dim seek As String() = see
		Dim bea06 As String() = {"KEY41", "KEY42", "KEY43", "KEY44", "KEY45"}
		Dim seek2 As String() = bea06
		seek2 = IdentityKeysA(seek2)

		Return seek
	End Function

	Function FinalizeKeyTransformB(ByVal see As String()) As String()
		Dim seek As String() = see
		Dim bea06 As String() = {"K41", "K42", "K43", "K44", "K45"}
		Dim seek2 As String() = bea06

		seek2 = IdentityKeysB(seek2)
		Return seek
	End Function

	Function IdentityKeysA(ByVal see As String()) As String()
		Dim seek As String() = see

		Return seek
	End Function

	Function IdentityKeysB(ByVal see As String()) As String()
		Dim seek As String() = see

		Return seek
	End Function

	''' <summary>
	''' Every stage returns the reference it received, so the same array object comes back
	''' unchanged.
	''' </summary>
	Function RunKeyPipeline(ByVal tai As String()) As String()
		Dim rtai As String() = tai
		rtai = RunKeyPipelineE(rtai)
		rtai = RunKeyPipelineB(rtai)
		rtai = RunKeyPipelineD(rtai)
		rtai = RunKeyPipelineC(rtai)
		Return rtai
	End Function
	Function RunKeyPipelineB(ByVal tai As String()) As String()
		Dim rtai As String() = tai
		rtai = RunKeyStagesA(rtai)
		rtai = RunKeyStagesB(rtai)
		rtai = RunKeyStagesC(rtai)
		rtai = RunKeyStagesD(rtai)
		Return rtai
	End Function
	Function RunKeyPipelineC(ByVal tai As String()) As String()
		Dim rtai As String() = tai
		rtai = RunKeyStagesA(rtai)
		rtai = RunKeyStagesB(rtai)
		rtai = RunKeyStagesC(rtai)
		rtai = RunKeyStagesD(rtai)
		Return rtai
	End Function
	Function RunKeyPipelineD(ByVal tai As String()) As String()
		Dim rtai As String() = tai
		rtai = RunKeyStagesA(rtai)
		rtai = RunKeyStagesB(rtai)
		rtai = RunKeyStagesC(rtai)
		rtai = RunKeyStagesD(rtai)
		Return rtai
	End Function
	Function RunKeyPipelineE(ByVal tai As String()) As String()
		Dim rtai As String() = tai
		rtai = RunKeyStagesA(rtai)
		rtai = RunKeyStagesB(rtai)
		rtai = RunKeyStagesC(rtai)
		rtai = RunKeyStagesD(rtai)
		Return rtai
	End Function
	Function RunKeyStagesA(ByVal tai As String()) As String()
		Dim rtai As String() = tai
		rtai = PassKeysA(rtai)
		rtai = PassKeysB(rtai)
		rtai = PassKeysC(rtai)
		rtai = PassKeysD(rtai)
		Return rtai
	End Function

	Function RunKeyStagesB(ByVal tai As String()) As String()
		Dim rtai As String() = tai
		rtai = PassKeysA(rtai)
		rtai = PassKeysB(rtai)
		rtai = PassKeysC(rtai)
		rtai = PassKeysD(rtai)
		Return rtai
	End Function
	Function RunKeyStagesC(ByVal tai As String()) As String()
		Dim rtai As String() = tai
		rtai = PassKeysA(rtai)
		rtai = PassKeysB(rtai)
		rtai = PassKeysC(rtai)
		rtai = PassKeysD(rtai)
		Return rtai
	End Function
	Function RunKeyStagesD(ByVal tai As String()) As String()
		Dim rtai As String() = tai
		rtai = PassKeysA(rtai)
		rtai = PassKeysB(rtai)
		rtai = PassKeysC(rtai)
		rtai = PassKeysD(rtai)
		Return rtai
	End Function
	''' <summary>
	''' The PassKeys functions return the reference they receive, with no copy.
	''' </summary>
	Function PassKeysA(ByVal tai As String()) As String()
		Dim rtai As String() = tai
		Return rtai
	End Function
	Function PassKeysB(ByVal tai As String()) As String()
		Dim rtai As String() = tai
		Return rtai
	End Function

	Function PassKeysC(ByVal tai As String()) As String()
		Dim rtai As String() = tai
		Return rtai
	End Function

	Function PassKeysD(ByVal tai As String()) As String()
		Dim rtai As String() = tai
		Return rtai
	End Function

	Sub PcstartClick(ByVal sender As Object, ByVal e As System.EventArgs)
		pcstr.ShowDialog()
	End Sub

	Sub ToolStripContainer1DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

	End Sub

	Sub ToolStripContainer1DragLeave(ByVal sender As Object, ByVal e As System.EventArgs)

	End Sub

	Sub ToolStripContainer1DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

	End Sub

	Sub ToolStripContainer1GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs)

	End Sub

	Sub ToolStripContainer1QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs)

	End Sub

	Sub ToolStripContainer1DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

	End Sub

	''' <summary>
	''' Hiding the bar asks for confirmation first, and the message points to Ctrl+M for showing it
	''' again. When the bar is hidden, or only shown by Alt, choosing the item shows it for good.
	''' </summary>
	Sub メニューバーMToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		If menuStrip1.Visible = True And mb = False Then
			Dim sl As DialogResult = ixnono.mb.sharedclass.msgboxex("メニューバーの非表示", "メニューバーを非表示にします。" & vbCrLf & _
					"再表示する場合はCtrl+Mを押してください。" & vbCrLf & _
					"実行してもよろしいですか?", "確認", _
					MessageBoxIcon.Question, MessageBoxButtons.YesNo)
			If sl = DialogResult.Yes Then
				menuStrip1.Visible = False
				mbm.Checked = menuStrip1.Visible
			End If
		Else
			menuStrip1.Visible = True
			mb = False
			mbm.Checked = menuStrip1.Visible
		End If
	End Sub

	Sub ツールバーToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		toolStrip1.Visible = Not toolStrip1.Visible
		tbm.Checked = toolStrip1.Visible
	End Sub

	Sub StmClick(ByVal sender As Object, ByVal e As System.EventArgs)
		statusStrip1.Visible = Not statusStrip1.Visible
		stm.Checked = statusStrip1.Visible
	End Sub

	Sub 表示VToolStripMenuItemDropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs)
		' The first "=" assigns and the others compare, so the check mark is set only when the bar
		' is permanently visible.
		mbm.Checked = menuStrip1.Visible = True And mb = False
		tbm.Checked = toolStrip1.Visible = True
		stm.Checked = statusStrip1.Visible
		Call Me.MenuIOpening(sender, e)
	End Sub

	Sub ツールバー情報保存SToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		Call tsave()
	End Sub

	''' <summary>
	''' Saves the layout only after tload has placed the strips. A bar shown only through Alt is
	''' hidden before saving, so the saved layout keeps the user's choice to hide it.
	''' </summary>
	Sub tsave()
		tl.Text = "ツールバー情報保存中..."
		statusStrip1.Update()
		If tloadok = True Then
			If mb Then
				menuStrip1.Visible = False
				mb = False
			End If
			ToolStripManager.SaveSettings(Me, "ixnono.encform.mainform")
		End If
		tl.Text &= "完了"
	End Sub

	Sub ツールバー情報読み込みLToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		Call gototsp1()
		Call tload()
	End Sub

	''' <summary>
	''' Moves both strips into the holding panel tsp1 before the layout is reloaded.
	''' </summary>
	Sub gototsp1()
		tsp1.Visible = True
		tsp1.Join(menuStrip1)
		tsp1.Join(toolStrip1)
	End Sub

	''' <summary>
	''' Parks both strips in tsp1 and applies the saved layout, ignoring any load error. A strip
	''' still in tsp1 or with no container goes back to the top panel, the menu in row 0 and the
	''' toolbar in row 1, and is made visible. tsp1 is then hidden and tloadok is set.
	''' </summary>
	Sub tload()
		tl.Text = "ツールバー情報読み込み中..."
		statusStrip1.Update()
		tsp1.Visible = True
		tsp1.Join(menuStrip1)
		tsp1.Join(toolStrip1)
		Try
			ToolStripManager.LoadSettings(Me, "ixnono.encform.mainform")
		Catch
		End Try
		If tsp1.Contains(menuStrip1) Or menuStrip1.GetContainerControl Is Nothing Then
			toolStripContainer1.TopToolStripPanel.Join(menuStrip1, 0)
			menuStrip1.Visible = True
		End If
		If tsp1.Contains(toolStrip1) Or toolStrip1.GetContainerControl Is Nothing Then
			toolStripContainer1.TopToolStripPanel.Join(toolStrip1, 1)
			toolStrip1.Visible = True
		End If
		tsp1.Visible = False
		tloadok = True
		tl.Text &= "完了"
	End Sub

	Sub MenuStrip1MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

	End Sub

	''' <summary>
	''' A bar shown only through Alt disappears when focus leaves it.
	''' </summary>
	Sub MenuStrip1Leave(ByVal sender As Object, ByVal e As System.EventArgs)
		If mb Then
			menuStrip1.Visible = False
		End If
	End Sub

	''' <summary>
	''' With "alon" on and the bar hidden, Alt shows it temporarily unless ns is set after a recent
	''' close; Alt+Space hides it again.
	''' </summary>
	Sub MainFormKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

		If aon Then
			If menuStrip1.Visible = False Then
				If ns = False Then
					If e.Alt Then
						mb = True
						menuStrip1.Visible = True
					End If
				End If
			End If
		End If
		If mb Then
			If e.KeyCode = Keys.Space Then
				If e.Alt Then
					mb = False
					menuStrip1.Visible = False
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Hides the bar shown by Alt and starts t2; until T2Tick clears ns, the next Alt is ignored.
	''' </summary>
	Sub MenuStrip1MenuDeactivate(ByVal sender As Object, ByVal e As System.EventArgs)
		If mb Then
			menuStrip1.Visible = False
			mb = False
			t2.Enabled = True
			ns = True
		End If
	End Sub

	Sub 表示VToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)

	End Sub

	Sub T2Tick(ByVal sender As Object, ByVal e As System.EventArgs)
		t2.Enabled = False
		ns = False
	End Sub

	Sub MainFormKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

	End Sub

	Sub LinspClick(ByVal sender As Object, ByVal e As System.EventArgs)
		If _registration.nined = True Then
			lockwindows.ShowDialog()
		End If
	End Sub

	''' <summary>
	''' Periodic backup, or the single backup after an edit in BakEdit mode.
	''' </summary>
	Sub AbtTick(ByVal sender As Object, ByVal e As System.EventArgs)
		savebackupfile()
	End Sub

	Sub 完全削除ツールDToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		Call SecureDeleteDialogShow()
	End Sub

	''' <summary>
	''' Pass counts start from the configured rk and zk. The confirmation defaults to No, and
	''' nobacksb=True leaves the outcome in the status bar.
	''' </summary>
	Sub SecureDeleteDialogShow()
		Dim deldialog As New SecureDeleteDialog
		deldialog.rka.Value = rk
		deldialog.zka.Value = zk
		If deldialog.ShowDialog = DialogResult.OK Then
			Dim confirm As DialogResult = ixnono.mb.sharedclass.msgboxex("ファイルの完全削除", "警告:" & deldialog.textBox1.Text & "を完全削除しようとしています。" & vbCrLf & _
												   "この操作は元に戻せません。" & vbCrLf & _
												   "本当に実行してもよろしいですか?", "確認", _
												   MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2)
			If confirm = DialogResult.Yes Then
				alldelete(deldialog.textBox1.Text, deldialog.rka.Value, deldialog.zka.Value, True, deldialog.checkBox2.Checked)
			End If
		End If
	End Sub

	Sub パスワード生産ツールPToolStripMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim ag As New autogen
		ag.pwgen(list)
	End Sub

	''' <summary>
	''' Once a master key is issued, a countdown of lotime ticks starts; when it reaches zero the
	''' key is cleared and must be issued again.
	''' </summary>
	Sub LogOffTTick(ByVal sender As Object, ByVal e As System.EventArgs)
		If ltp = True Then
			ltz -= 1
			If ltz <= 0 Then
				mkey = ""
				_masterKeyIssued = False
				ltp = False
				tl.Text = "タイマーによってログアウトしました。(現在の処理は実行できます。)"
			End If
		ElseIf _masterKeyIssued = True Then
			ltp = True
			ltz = lotime
		End If
	End Sub

	''' <summary>
	''' DOem suppresses the automatic balloon in DOend, because this message replaces it.
	''' </summary>
	Sub EncformDOシステムを終了ToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		DOem = True
		nI1.ShowBalloonTip(10000, "DOシステムの終了", "Encform DOシステムはユーザーによって終了されました。" & _
		 vbCrLf & "変更内容を暗号化して保存します。", ToolTipIcon.Info)
		DOend(sender, e)
	End Sub

	''' <summary>
	''' The tray icon is shown only while its balloon is up.
	''' </summary>
	Sub NaBalloonTipClosed(ByVal sender As Object, ByVal e As System.EventArgs)
		Na.Visible = False
	End Sub

	Sub NaBalloonTipShown(ByVal sender As Object, ByVal e As System.EventArgs)
		Na.Visible = True
	End Sub

	Sub NaBalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs)
		Na.Visible = False
	End Sub

	Function AnimateWindowCallback(ByVal hWnd As Integer, ByVal dwTime As Integer, ByVal dwFlags As Integer) As Integer
		Return AnimateWindow(hWnd, dwTime, dwFlags)
	End Function

	''' <summary>
	''' Runs the opening animation on the thread pool through the delegate. A previous call is ended
	''' first, so no two animations overlap, and each runs 200 ms with the kan flags.
	''' </summary>
	Sub OpenMenu2(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
		If uan = False Then
			Return
		End If
		If ar IsNot Nothing Then
			AwDx.EndInvoke(ar)
		End If
		Me.Update()
		Me.Focus()
		hd = CType(sender, ToolStripDropDown).Handle
		ar = AwDx.BeginInvoke(hd, 200, kan, Nothing, Nothing)
	End Sub

	''' <summary>
	''' Waits for the pending opening animation and then hides the dropdown with a 1 ms animation.
	''' </summary>
	Sub CloseMenu(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs)
		AwDx.EndInvoke(ar)
		AnimateWindow(CType(sender, ToolStripDropDown).Handle, 1, &H90010)
	End Sub

	''' <summary>
	''' useN chooses the asynchronous animation and otherwise the synchronous one.
	''' </summary>
	Sub OpenMenus(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
		If useN Then
			OpenMenu2(sender, e)
		Else
			OpenMenu(sender, e)
		End If
	End Sub

	Sub OpenMenu(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
		If uan Then
			Me.Update()
			AnimateWindow(CType(sender, ToolStripDropDown).Handle, 200, kan)
			Me.Focus()
		End If
	End Sub

	''' <summary>
	''' Creates the dropdown if needed, so its handle exists for the animation. Both handlers are
	''' removed before one is added, so repeated openings never stack handlers and a changed useN
	''' takes effect.
	''' </summary>
	Sub MenuIOpening(ByVal sender As Object, ByVal e As System.EventArgs)
		If CType(sender, ToolStripDropDownItem).DropDown.Created = False Then
			CType(sender, ToolStripDropDownItem).DropDown.CreateControl()
		End If
		RemoveHandler CType(sender, ToolStripDropDownItem).DropDown.Opening, AddressOf OpenMenu2
		RemoveHandler CType(sender, ToolStripDropDownItem).DropDown.Opening, AddressOf OpenMenu
		If useN Then
			AddHandler CType(sender, ToolStripDropDownItem).DropDown.Opening, AddressOf OpenMenu2
		Else
			AddHandler CType(sender, ToolStripDropDownItem).DropDown.Opening, AddressOf OpenMenu
		End If
	End Sub

	Sub MenuSBOpening(ByVal sender As Object, ByVal e As System.EventArgs)
		Call Me.MenuIOpening(sender, e)
	End Sub

	''' <summary>
	''' Startup stage two begins only after the window is first shown.
	''' </summary>
	Sub MainFormShown(ByVal sender As Object, ByVal e As System.EventArgs)
		tm.Enabled = True
	End Sub

	''' <summary>
	''' Loads readme.txt from the application folder as plain text, after the usual unsaved-changes
	''' check; failure leaves the current text in place.
	''' </summary>
	Sub ToolStripMenuItem10Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If checkseve() Then
			Return
		End If
		tl.Text = "Readmeファイルを開いています..."
		Try
			nobackup = True
			richTextBox1.LoadFile(My.Application.Info.DirectoryPath & "\readme.txt", RichTextBoxStreamType.PlainText)
			fname(My.Application.Info.DirectoryPath & "\readme.txt")
			Untl = False
			nosave = False
			tl.Text &= "完了"
		Catch
			ixnono.mb.sharedclass.msgboxex("Readmeを表示できません。", "何らかの問題が発生したため、Readmeファイルを表示できません。このアプリケーションを修復することで改善される可能性があります。", "", MessageBoxIcon.Error)
			tl.Text &= "失敗"
		End Try
		nobackup = False
	End Sub
End Class
