' One test for each thing a user does with encform, through MainForm as the program starts it.
Public Class FeatureTests
	''' <summary>
	''' Writes the content to a plain file, then encrypts it keyed by the MD5 hex of pw, the key
	''' form the program's own files decrypt with; AES unless aes is False.
	''' </summary>
	Public Shared Function Encrypt(name As String, content As String, pw As String, Optional aes As Boolean = True) As String
		Dim p As String = Harness.File(name)
		ixnono.enc.EncryptFile(Harness.File(name & ".plain", content), p, ixnono.enc.GetMD5Hash(pw), aes)
		Return p
	End Function

	''' <summary>
	''' Decrypts as AES only, keyed like Encrypt, into a .check file, and returns its text.
	''' </summary>
	Public Shared Function Decrypt(file As String, pw As String) As String
		Dim p As String = Harness.File(Path.GetFileName(file) & ".check")
		ixnono.enc.DecryptFile(file, p, ixnono.enc.GetMD5Hash(pw), True)
		Return IO.File.ReadAllText(p)
	End Function

	<Fact>
	Public Sub StartAsksTheAgreementOnceAndReachesEncformStarted()
		' lidou under this machine key records the accepted agreement; deleting it makes the next
		' start ask again.
		Dim machine As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\ixnono\encform_Reg")
		machine.DeleteValue("lidou", False)
		Using h As New Harness()
			h.Agreeing = False
			' The first start shows the agreement; answering はい lets the start finish with the
			' untitled caption.
			Assert.StartsWith("使用許諾契約", h.Reply("はい"))
			h.Started()
			Assert.Equal("暗号化、複合化および単純な文章作成 - Untitle", h.UI(Function() h.Main.Text))
		End Using
		' A second start finds lidou set and reaches Started with no agreement shown.
		Using h As New Harness()
			h.Agreeing = False
			h.Started()
		End Using
	End Sub

	<Fact>
	Public Sub NewAsksAboutUnsavedChanges()
		Using h As New Harness()
			h.Started()
			h.SetText("draft")
			' Click runs asynchronously, so dialogs can be answered before Finish waits for it.
			Dim ar As IAsyncResult = h.Click("新規作成NToolStripMenuItem")
			' Cancel keeps the draft and does not clear the document.
			Assert.StartsWith("変更を保存しますか?", h.Reply("キャンセル"))
			h.Finish(ar)
			Assert.Equal("draft", h.Text())
			ar = h.Click("新規作成NToolStripMenuItem")
			h.Reply("はい")
			' Choosing to save but cancelling the save dialog also keeps the draft.
			h.Answer(Of Form)(Sub(f) Harness.Press(f, "Cancel"), "保存")
			h.Finish(ar)
			Assert.Equal("draft", h.Text())
			ar = h.Click("新規作成NToolStripButton")
			' No discards the draft: the box empties and the caption returns to Untitle.
			h.Reply("いいえ")
			h.Finish(ar)
			Assert.Equal("", h.Text())
			Assert.Equal("暗号化、複合化および単純な文章作成 - Untitle", h.UI(Function() h.Main.Text))
		End Using
	End Sub

	<Fact>
	Public Sub OpensPlainText()
		Using h As New Harness()
			h.Started()
			Dim p As String = Harness.File("note.txt", "こんにちは")
			Dim ar As IAsyncResult = h.Click("テキストファイルToolStripMenuItem")
			' The third argument is 1 for plain files and 2 for encrypted ones throughout these
			' tests.
			h.ChooseFile("テキストファイルを開く(O)...", p, 1)
			h.Finish(ar)
			Assert.Equal("こんにちは", h.Text())
			' The caption shows the opened file's full path.
			Assert.Equal("暗号化、複合化および単純な文章作成 - " & p, h.UI(Function() h.Main.Text))
		End Using
	End Sub

	<Fact>
	Public Sub OpensEncryptedTextWithItsPassword()
		Using h As New Harness()
			h.Started()
			Dim p As String = Encrypt("secret.aet", "秘密の文章", "pw")
			Dim ar As IAsyncResult = h.Click("テキストファイルToolStripMenuItem")
			h.ChooseFile("テキストファイルを開く(O)...", p, 2)
			' Opening asks with passreq; saving and encrypting ask with passinput.
			h.Password(Of encform.passreq)("pw")
			h.Finish(ar)
			Assert.Equal("秘密の文章", h.Text())
		End Using
	End Sub

	<Fact>
	Public Sub SavesPlainThenEncrypted()
		Using h As New Harness()
			h.Started()
			h.SetText("saved text")
			Dim txt As String = Harness.File("saved.txt")
			Dim ar As IAsyncResult = h.Click("上書き保存SToolStripMenuItem")
			' The first save of an untitled document asks for a name.
			h.ChooseFile("保存", txt, 1)
			h.Finish(ar)
			Assert.Equal("saved text", File.ReadAllText(txt))
			Dim aet As String = Harness.File("saved.aet")
			ar = h.Click("名前を付けて保存AToolStripMenuItem")
			h.ChooseFile("保存", aet, 2)
			h.Password(Of encform.passinput)("pw")
			h.Finish(ar)
			' The program's .aet output decrypts with the MD5-keyed AES helper.
			Assert.Equal("saved text", Decrypt(aet, "pw"))
			Assert.EndsWith("saved.aet", CStr(h.UI(Function() h.Main.Text)))
		End Using
	End Sub

	<Fact>
	Public Sub EncryptsAnyFile()
		Using h As New Harness()
			h.Started()
			Dim src As String = Harness.File("data.bin", "payload")
			Dim ar As IAsyncResult = h.Click("暗号化するファイルToolStripMenuItem")
			h.ChooseFile("開く", src, 1)
			' The second dialog is titled after the source path, followed by の暗号化.
			h.ChooseFile(src & "の暗号化", src & ".aen", 1)
			h.Password(Of encform.passinput)("pw")
			Assert.StartsWith("暗号化が完了しました", h.Reply("OK"))
			h.Finish(ar)
			Assert.Equal("payload", Decrypt(src & ".aen", "pw"))
		End Using
	End Sub

	<Fact>
	Public Sub DecryptsAnAenFile()
		Using h As New Harness()
			h.Started()
			' The encrypt menu also decrypts: choosing an .aen file leads to a の復号化 save dialog.
			Dim aen As String = Encrypt("data.aen", "payload", "pw")
			Dim dst As String = Harness.File("restored.bin")
			Dim ar As IAsyncResult = h.Click("暗号化するファイルToolStripMenuItem")
			h.ChooseFile("開く", aen, 2)
			h.ChooseFile(aen & "の復号化", dst, 2)
			h.Password(Of encform.passreq)("pw")
			Assert.StartsWith("複合化が完了しました", h.Reply("OK"))
			h.Finish(ar)
			Assert.Equal("payload", File.ReadAllText(dst))
		End Using
	End Sub

	<Theory>
	<InlineData("base64ToolStripMenuItem")>
	<InlineData("クリックボードにあるテキストをデコードCToolStripMenuItem")>
	Public Sub LicensedBase64StopsAtTheLicence(item As String)
		Using h As New Harness()
			h.Started()
			Dim ar As IAsyncResult = h.Click(item)
			' With the stub licence never registered, both items stop at the free-version notice.
			Assert.StartsWith("無料版で使用できない機能", h.Reply("OK"))
			h.Finish(ar)
		End Using
	End Sub

	<Fact>
	Public Sub DecodesEncryptedAndPlainBase64FromTheDocument()
		Using h As New Harness()
			h.Started()
			' The document holds the Base64 of a whole encrypted file, header included.
			h.SetText(Convert.ToBase64String(File.ReadAllBytes(Encrypt("orig.aen", "original bytes", "pw"))))
			Dim out As String = Harness.File("decoded.bin")
			Dim ar As IAsyncResult = h.Click("ドキュメントボックスToolStripMenuItem")
			h.ChooseFile("デコードしたデータの保存先", out)
			h.Answer(Of encform.Base64SelectionForm)(Sub(f) Harness.Press(f, "暗号化Base64"))
			' A wrong password shows an error, then the password is asked again.
			h.Password(Of encform.passreq)("wrong")
			Assert.StartsWith("パスワードが違います", h.Reply("OK"))
			h.Password(Of encform.passreq)("pw")
			h.Finish(ar)
			Assert.Equal("original bytes", File.ReadAllText(out))
			h.SetText(Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("plain bytes")))
			out = Harness.File("plain.bin")
			' Another menu item, plain Base64 this time: the decoded bytes are written unchanged.
			ar = h.Click("base64デコードToolStripMenuItem")
			h.ChooseFile("デコードしたデータの保存先", out)
			h.Answer(Of encform.Base64SelectionForm)(Sub(f) Harness.Press(f, "通常のBase64"))
			h.Finish(ar)
			Assert.Equal("plain bytes", File.ReadAllText(out))
		End Using
	End Sub

	<Fact>
	Public Sub EditsThroughMenuToolbarAndContextMenu()
		Using h As New Harness()
			h.Started()
			h.SetText("abc")
			' Evaluated through h.UI, it reports the editor's selected text.
			Dim box As Func(Of Object) = Function() CType(h.Field("richTextBox1"), RichTextBox).SelectedText
			h.Finish(h.Click("すべて選択AToolStripMenuItem"))
			Assert.Equal("abc", h.UI(box))
			h.Finish(h.Click("toolStripMenuItem4"))
			h.Finish(h.Click("切り取りUToolStripButton"))
			Assert.Equal("", h.Text())
			' Undo restores the cut text.
			h.Finish(h.Click("元に戻すUToolStripMenuItem"))
			Assert.Equal("abc", h.Text())
			h.Finish(h.Click("toolStripMenuItem2"))
			Assert.Equal("", h.Text())
			h.Finish(h.Click("貼り付けPToolStripMenuItem"))
			' TrimEnd lets trailing whitespace after the paste pass.
			Assert.Equal("abc", h.Text().TrimEnd())
		End Using
	End Sub

	<Fact>
	Public Sub DeleteIsNotImplementedButOffersTheEgg()
		Using h As New Harness()
			h.Started()
			h.SetText("x")
			Dim ar As IAsyncResult = h.Click("削除DToolStripMenuItem")
			' Ordinary text gets the not-implemented notice.
			Assert.StartsWith("実装されていません。", h.Reply("OK"))
			h.Finish(ar)
			h.SetText("esegg")
			ar = h.Click("削除DToolStripMenuItem")
			' With the text esegg, cancelling the notice opens the esegg form.
			h.Reply("キャンセル")
			h.Answer(Of encform.esegg)(Sub(f) Harness.Press(f, "OK"))
			h.Finish(ar)
		End Using
	End Sub

	<Fact>
	Public Sub ShowsAndHidesBars()
		Harness.Reset()
		' Reset comes first, then alon is stored as True before this start.
		ixnono.regtool.strregset("Software\ixnono\encform", "alon", True)
		Using h As New Harness(True)
			h.Started()
			Dim visible As Func(Of String, Boolean) = Function(n) CBool(h.UI(Function() CType(h.Field(n), Control).Visible))
			Dim ar As IAsyncResult = h.Click("mbm")
			' The first click on mbm asks before hiding the menu bar.
			Assert.StartsWith("メニューバーの非表示", h.Reply("はい"))
			h.Finish(ar)
			Assert.False(visible("menuStrip1"))
			' Alt shows the hidden menu bar; deactivating the menu hides it again.
			h.Do_("MainFormKeyDown", h.Main, New KeyEventArgs(Keys.Menu Or Keys.Alt))
			Assert.True(visible("menuStrip1"))
			h.Do_("MenuStrip1MenuDeactivate", h.Main, EventArgs.Empty)
			Assert.False(visible("menuStrip1"))
			' A second mbm click shows it again without asking.
			h.Finish(h.Click("mbm"))
			Assert.True(visible("menuStrip1"))
			h.Finish(h.Click("tbm"))
			h.Finish(h.Click("stm"))
			Assert.False(visible("toolStrip1"))
			Assert.False(visible("statusStrip1"))
		End Using
	End Sub

	<Fact>
	Public Sub SavesAndLoadsTheToolbarLayout()
		Using h As New Harness()
			h.Started()
			h.Finish(h.Click("ツールバー情報保存SToolStripMenuItem"))
			Assert.Equal("ツールバー情報保存中...完了", h.Status())
			h.Finish(h.Click("ツールバー情報読み込みLToolStripMenuItem"))
			Assert.Equal("ツールバー情報読み込み中...完了", h.Status())
			Dim top As Object = h.UI(Function() CType(h.Field("toolStripContainer1"), ToolStripContainer).TopToolStripPanel)
			' After loading, the tool strip and the menu strip both sit in the container's top
			' panel.
			Assert.Same(top, h.UI(Function() CType(h.Field("toolStrip1"), ToolStrip).Parent))
			Assert.Same(top, h.UI(Function() CType(h.Field("menuStrip1"), MenuStrip).Parent))
		End Using
	End Sub

	<Fact>
	Public Sub GeneratesAPassword()
		Using h As New Harness()
			h.Started()
			Dim pw As String = Nothing
			Dim ar As IAsyncResult = h.Click("パスワード生産ツールPToolStripMenuItem")
			h.Answer(Of encform.autogen)(Sub(f)
											 Harness.Press(f, "生成")
											 pw = f.Controls.Find("textBox1", True)(0).Text
											 Harness.Press(f, "閉じる")
										 End Sub)
			h.Finish(ar)
			' The default length is 16, and every character is taken from MainForm's list field.
			Assert.Equal(16, pw.Length)
			Assert.True(pw.All(Function(c) CStr(h.Field("list")).Contains(c)))
		End Using
	End Sub

	<Fact>
	Public Sub SecureDeleteLeavesNoFile()
		Using h As New Harness()
			h.Started()
			Dim victim As String = Harness.File("victim.txt", "confidential")
			Dim ar As IAsyncResult = h.Click("完全削除ツールDToolStripMenuItem")
			h.Answer(Of encform.SecureDeleteDialog)(Sub(f)
														Harness.Fill(f, "textBox1", victim)
														Harness.Fill(f, "rka", 2)
														Harness.Fill(f, "zka", 1)
														' checkBox2 is checked before OK; a confirmation
														' follows, answered with はい.
														CType(f.Controls.Find("checkBox2", True)(0), CheckBox).Checked = True
														Harness.Press(f, "OK")
													End Sub)
			Assert.StartsWith("ファイルの完全削除", h.Reply("はい"))
			h.Finish(ar)
			Assert.False(File.Exists(victim))
		End Using
	End Sub

	<Fact>
	Public Sub SettingsAreAppliedAtOnce()
		Using h As New Harness()
			h.Started()
			Dim ar As IAsyncResult = h.Click("オプションOToolStripMenuItem")
			h.Answer(Of encform.opt)(Sub(f)
										 Harness.Fill(f, "FontSize", 14)
										 Harness.Fill(f, "lotime", 30)
										 Harness.Press(f, "OK")
									 End Sub)
			h.Finish(ar)
			' OK applies the font size straight to the editor and lotime to MainForm.
			Assert.Equal(14.0!, h.UI(Function() CType(h.Field("richTextBox1"), RichTextBox).Font.Size))
			Assert.Equal(30, h.Field("lotime"))
			' Each opening of a menu leaves one menu-animation handler on it, not one more each time.
			Dim menu As ToolStripMenuItem = CType(h.Field("ファイルFToolStripMenuItem"), ToolStripMenuItem)
			' Opens and closes the File menu twice before counting its Opening handlers.
			For i As Integer = 1 To 2
				h.UI(Function()
						 menu.ShowDropDown()
						 menu.HideDropDown()
						 Return Nothing
					 End Function)
			Next
			' Events is Component's protected handler list, read by reflection.
			Dim handlers As ComponentModel.EventHandlerList = GetType(ComponentModel.Component).GetProperty("Events", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(menu.DropDown)
			' OpeningEvent is the private static key of ToolStripDropDown.Opening; exactly one
			' handler must remain.
			Assert.Single(handlers(GetType(ToolStripDropDown).GetField("OpeningEvent", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)).GetInvocationList())
		End Using
		Using h As New Harness(True)
			h.Started()
			' A new start reads back the stored font size 14.
			Assert.Equal(14.0!, h.UI(Function() CType(h.Field("richTextBox1"), RichTextBox).Font.Size))
		End Using
	End Sub

	<Fact>
	Public Sub RegistrationIsRefused()
		Using h As New Harness()
			h.Started()
			Dim ar As IAsyncResult = h.Click("バージョン情報AToolStripMenuItem")
			h.Answer(Of encform.about)(Sub(f) Harness.Press(f, "OK"))
			h.Finish(ar)
			ar = h.Click("ユーザー登録RToolStripMenuItem")
			Assert.StartsWith("ライセンス認証はできません", h.Reply("OK"))
			h.Finish(ar)
			' Clicking toolStripSeparator1 opens usereg.
			ar = h.Click("toolStripSeparator1")
			h.Answer(Of encform.usereg)(Sub(f) Harness.Press(f, "閉じる"))
			h.Finish(ar)
			' reged is shared and stays False.
			Assert.False(encform.MainForm.reged)
		End Using
	End Sub

	<Fact>
	Public Sub LicensedToolsStayHidden()
		Using h As New Harness()
			h.Started()
			' Runs the Tools menu's DropDownOpening handler directly, so item availability is set
			' without opening the menu.
			h.Do_("ツールTToolStripMenuItemDropDownOpening", h.UI(Function() h.Field("ツールTToolStripMenuItem")), EventArgs.Empty)
			Assert.False(CBool(h.UI(Function() CType(h.Field("pcstart"), ToolStripItem).Available)))
			Assert.False(CBool(h.UI(Function() CType(h.Field("pedit"), ToolStripItem).Available)))
			h.Finish(h.Click("linsp"))
			' Clicking linsp leaves no lockwindows form open.
			Assert.Null(h.Find(Of encform.lockwindows)())
		End Using
	End Sub

	<Fact>
	Public Sub ShowsReadmeAndAboutOfTheRunningProgram()
		' The program reads both beside itself: here the test host runs it, so its readme goes there for the test.
		Dim entry As Assembly = Assembly.GetEntryAssembly()
		Dim readme As String = Path.Combine(Path.GetDirectoryName(entry.Location), "readme.txt")
		File.Copy(Path.Combine(Path.GetDirectoryName(GetType(encform.MainForm).Assembly.Location), "readme.txt"), readme, True)
		Try
			Using h As New Harness()
				h.Started()
				' After clicking toolStripMenuItem10, the document must contain Encform.
				h.Finish(h.Click("toolStripMenuItem10"))
				Assert.Contains("Encform", h.Text())
				Dim shown As String = Nothing
				Dim ar As IAsyncResult = h.Click("バージョン情報AToolStripMenuItem")
				h.Answer(Of encform.about)(Sub(f)
											   ' Joins the texts of every control on the about form
											   ' for the version check.
											   shown = String.Join(" ", Harness.All(f).Select(Function(c) c.Text))
											   Harness.Press(f, "OK")
										   End Sub)
				h.Finish(ar)
				' Compared with the entry assembly's version.
				Assert.Contains("バージョン " & entry.GetName().Version.ToString(), shown)
			End Using
		Finally
			' The copied readme is removed even when an assertion fails.
			File.Delete(readme)
		End Try
	End Sub

	<Fact>
	Public Sub RemembersAPasswordBehindTheMasterKey()
		Using h As New Harness()
			h.Started()
			Dim aet As String = Encrypt("memo.aet", "覚えた", "pw")
			Dim ar As IAsyncResult = h.Click("テキストファイルToolStripMenuItem")
			h.ChooseFile("テキストファイルを開く(O)...", aet, 2)
			' wait:=False, since pressing 記憶 opens prompts that the loop below must answer before
			' the kioku form returns.
			h.Answer(Of encform.kioku)(Sub(k) Harness.Press(k, "記憶"), wait:=False)
			' The first prompt sets the master key; the second is the password stored in slot 1.
			For Each key As String In {"master", "pw"}
				h.Answer(Of encform.passinput)(Sub(p)
												   Harness.Fill(p, "textBox1", key)
												   Harness.Press(p, "OK")
											   End Sub)
			Next
			' Using slot 1 hands its password to the open, which then decrypts.
			h.Answer(Of encform.kioku)(Sub(k) Harness.Press(k, "使用"))
			h.Finish(ar)
			Assert.Equal("覚えた", h.Text())
			' Slot 1 and the master are stored under enctools\memory as 1key and masterkey;
			' neither decrypts as TripleDES with this fixed key string.
			For Each no As String In {"1", "master"}
				Dim stored As String = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\ixnono\enctools\memory").GetValue(no & "key")
				Assert.Throws(Of Security.Cryptography.CryptographicException)(Sub() ixnono.enc.DecryptString(stored, "Microsoft.Win32.RegistryKey", False))
			Next
		End Using
	End Sub

	<Fact>
	Public Sub CrashBackupIsRestoredAtTheNextStart()
		Using h As New Harness()
			h.Started()
			h.SetText("unsaved work")
			' Calls the unhandled-exception handler directly with an exception whose message is
			' boom.
			Dim ar As IAsyncResult = h.Begin("Application_UnhandledException", h.Main, New ApplicationServices.UnhandledExceptionEventArgs(True, New Exception("boom")))
			' The reply text is the dialog's heading and message joined by a space; 終了 is the
			' relabelled Abort button.
			Assert.Equal("エラーが発生しました boom", h.Reply("終了"))
			h.Finish(ar)
		End Using
		' The backup path and its key are left in the encform settings; the backup must not
		' decrypt as AES with that stored key.
		Dim rest As String = ixnono.regtool.strregread("Software\ixnono\encform", "rest", "")
		Assert.Throws(Of Security.Cryptography.CryptographicException)(Sub() ixnono.enc.DecryptFile(rest, Harness.File("rest.check"), ixnono.regtool.strregread("Software\ixnono\encform", "repw", ""), True))
		Using h As New Harness(True)
			' The next start offers the backup before Started, and はい restores the text.
			Assert.StartsWith("バックアップから復元しますか", h.Reply("はい"))
			h.Started()
			Assert.Equal("unsaved work", h.Text())
		End Using
	End Sub

	<Fact>
	Public Sub CommandLineOpensAnEncryptedText()
		Dim aet As String = Encrypt("cmd.aet", "command line", "pw")
		' The file path goes to the program as its command line; the password is asked before the
		' start completes.
		Using h As New Harness(aet)
			h.Password(Of encform.passreq)("pw")
			h.Started()
			Assert.Equal("command line", h.Text())
		End Using
	End Sub

	<Fact>
	Public Sub DoSystemStopsAtTheLicence()
		Dim aen As String = Encrypt("do.aen", "do", "pw")
		Harness.Reset()
		' useDO is stored as True before a start with an .aen argument.
		ixnono.regtool.strregset("Software\ixnono\encform", "useDO", True)
		Using h As New Harness(True, aen)
			' The decrypt save dialog appears; after cancelling it, UseDO is off and the program
			' has ended.
			h.Answer(Of Form)(Sub(f) Harness.Press(f, "Cancel"), aen & "の復号化")
			Assert.False(CBool(h.Field("UseDO")))
			Assert.True(h.Ended)
		End Using
	End Sub

	<Fact>
	Public Sub CloseAsksToSaveAndWipesTemporaryFiles()
		Using h As New Harness()
			h.Started()
			h.SetText("unsaved")
			Dim temp As String = CStr(h.Field("tempfilename"))
			Dim rest As String = CStr(h.Field("restfile"))
			' Close is queued on the UI thread so the test can answer the save prompt.
			h.Main.BeginInvoke(New Action(AddressOf h.Main.Close))
			Assert.StartsWith("変更を保存しますか?", h.Reply("いいえ"))
			Assert.True(h.Ended)
			' Answering いいえ ends the program and removes both temporary files.
			Assert.False(File.Exists(temp))
			Assert.False(File.Exists(rest))
		End Using
	End Sub

	<Fact>
	Public Sub LinkAsksBeforeOpening()
		Using h As New Harness()
			h.Started()
			' Calls the link handler directly; いいえ declines opening the URL.
			Dim ar As IAsyncResult = h.Begin("RichTextBox1LinkClicked", h.Main, New LinkClickedEventArgs("http://localhost/"))
			Assert.StartsWith("URLを開きます。", h.Reply("いいえ"))
			h.Finish(ar)
		End Using
	End Sub

	<Fact>
	Public Sub OldVersionNoticeShowsUntilTheSetupIsDone()
		' An old proid machine value and no AllowOld make the start show HintDialog.
		Dim machine As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\ixnono\encform")
		machine.SetValue("proid", "old")
		Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\ixnono\encform_Reg").DeleteValue("AllowOld", False)
		Try
			Using h As New Harness()
				h.Answer(Of encform.HintDialog)(Sub(f) Harness.Press(f, "OK"))
				h.Started()
			End Using
			' Pressing OK records AllowOld as OK under encform_Reg.
			Assert.Equal("OK", Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\ixnono\encform_Reg").GetValue("AllowOld"))
		Finally
			' proid is removed afterwards; AllowOld is left as written.
			machine.DeleteValue("proid", False)
		End Try
	End Sub
End Class
