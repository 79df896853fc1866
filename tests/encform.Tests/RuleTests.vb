' The rules the jobs rest on: password retries, old formats, the password memory, the licence on the command line.
Public Class RuleTests
	''' <summary>
	''' ChooseFile finds the open dialog by this exact title.
	''' </summary>
	Const OpenTitle As String = "テキストファイルを開く(O)..."

	''' <summary>
	''' Answers three password prompts with a wrong password, each followed by the refusal message;
	''' if the program asked a fourth time, the prompt would stay open and the caller's Finish would
	''' fail.
	''' </summary>
	Private Shared Sub RefusedThrice(h As Harness)
		For i As Integer = 1 To 3
			h.Password(Of encform.passreq)("bad")
			Assert.StartsWith("パスワードが違います", h.Reply("OK"))
		Next
	End Sub

	''' <summary>
	''' The same locked file goes through three jobs: opening as text, decrypting as a file and
	''' decoding Base64 from the box; each must stop after three refusals.
	''' </summary>
	<Fact>
	Public Sub WrongPasswordsAreRetriedOnlyAsOftenAsTheCodeAllows()
		Using h As New Harness()
			h.Started()
			Dim aet As String = FeatureTests.Encrypt("locked.aet", "locked", "pw")
			' Click returns at once, because the menu opens modal dialogs that ChooseFile and the
			' rest answer from this thread; Finish then waits for the handler to end.
			Dim ar As IAsyncResult = h.Click("テキストファイルToolStripMenuItem")
			' ChooseFile takes the filter 1-based, so 2 selects the second entry of the dialog's
			' type list.
			h.ChooseFile(OpenTitle, aet, 2)
			RefusedThrice(h)
			h.Finish(ar)
			Assert.Equal("", h.Text())

			Dim dst As String = Harness.File("locked.out")
			ar = h.Click("暗号化するファイルToolStripMenuItem")
			h.ChooseFile("開く", aet, 2)
			h.ChooseFile(aet & "の復号化", dst, 2)
			RefusedThrice(h)
			h.Finish(ar)
			Assert.Equal("パスワードを規定回数間違えたため処理を中止しました。", h.Status())

			' The box holds the encrypted file's bytes as Base64, so the decode job meets the same
			' password check.
			h.SetText(Convert.ToBase64String(File.ReadAllBytes(aet)))
			ar = h.Click("ドキュメントボックスToolStripMenuItem")
			h.ChooseFile("デコードしたデータの保存先", dst)
			h.Answer(Of encform.Base64SelectionForm)(Sub(f) Harness.Press(f, "暗号化Base64"))
			RefusedThrice(h)
			h.Finish(ar)
			Assert.Equal("パスワードを規定回数間違えたため処理を中止しました。", h.Status())
			' After the refusals, nothing is written to the destination.
			Assert.False(File.Exists(dst))
		End Using
	End Sub

	<Fact>
	Public Sub OldFormatFilesOpenDecryptAndAreSavedThroughSaveAs()
		Using h As New Harness()
			h.Started()
			' The old-format file opens with filter 3; the overwrite save then asks for a path
			' through the 保存 dialog, and the new .aet must decrypt with the same password.
			Dim etx As String = FeatureTests.Encrypt("old.etx", "old text", "pw", False)
			Dim ar As IAsyncResult = h.Click("テキストファイルToolStripMenuItem")
			h.ChooseFile(OpenTitle, etx, 3)
			h.Password(Of encform.passreq)("pw")
			h.Finish(ar)
			Assert.Equal("old text", h.Text())
			Dim aet As String = Harness.File("new.aet")
			ar = h.Click("上書き保存SToolStripMenuItem")
			h.ChooseFile("保存", aet, 2)
			h.Finish(ar)
			Assert.Equal("old text", FeatureTests.Decrypt(aet, "pw"))

			Dim bne As String = FeatureTests.Encrypt("old.bne", "old bytes", "pw", False)
			Dim dst As String = Harness.File("old.out")
			ar = h.Click("暗号化するファイルToolStripMenuItem")
			h.ChooseFile("開く", bne, 3)
			h.ChooseFile(bne & "の復号化", dst, 2)
			h.Password(Of encform.passreq)("pw")
			Assert.StartsWith("複合化が完了しました", h.Reply("OK"))
			h.Finish(ar)
			Assert.Equal("old bytes", File.ReadAllText(dst))
		End Using
	End Sub

	''' <summary>
	''' Opening a plain .txt after an encrypted file must let the overwrite save write plain text
	''' that ReadAllText reads back unchanged.
	''' </summary>
	<Fact>
	Public Sub PlainTextOpenedAfterAnEncryptedOneIsSavedPlain()
		Using h As New Harness()
			h.Started()
			Dim ar As IAsyncResult = h.Click("テキストファイルToolStripMenuItem")
			h.ChooseFile(OpenTitle, FeatureTests.Encrypt("first.aet", "first", "pw"), 2)
			h.Password(Of encform.passreq)("pw")
			h.Finish(ar)
			Dim txt As String = Harness.File("second.txt", "second")
			ar = h.Click("テキストファイルToolStripMenuItem")
			h.ChooseFile(OpenTitle, txt, 1)
			h.Finish(ar)
			h.SetText("changed")
			' No dialog is answered here, so a save dialog or password prompt would keep the
			' handler blocked and Finish would fail.
			h.Finish(h.Click("上書き保存SToolStripMenuItem"))
			Assert.Equal("changed", File.ReadAllText(txt))
		End Using
	End Sub

	<Fact>
	Public Sub PasswordMemoryLogsOutAfterLotimeAndRefusesAWrongMasterKey()
		Using h As New Harness()
			h.Started()
			' A small lotime makes the memory log out soon; the Wait below polls the shared
			' _masterKeyIssued flag until it drops.
			h.SetField("lotime", 1)
			Dim aet As String = FeatureTests.Encrypt("master.aet", "x", "pw")
			Dim ar As IAsyncResult = h.Click("テキストファイルToolStripMenuItem")
			h.ChooseFile(OpenTitle, aet, 2)
			' wait is False because pressing 記憶 opens passinput modally, and EndInvoke would not
			' return until that dialog closed.
			h.Answer(Of encform.kioku)(Sub(k) Harness.Press(k, "記憶"), wait:=False)
			For Each key As String In {"master", "pw"}
				h.Answer(Of encform.passinput)(Sub(p)
												   Harness.Fill(p, "textBox1", key)
												   Harness.Press(p, "OK")
											   End Sub)
			Next
			Harness.Wait(Function() Not encform.MainForm._masterKeyIssued, "the logout")
			Assert.StartsWith("タイマーによってログアウトしました。", h.Status())
			' After the logout, using the memory asks for the master key again; a wrong key is
			' refused, the memory dialog returns, and 中止 abandons the open.
			h.Answer(Of encform.kioku)(Sub(k) Harness.Press(k, "使用"), wait:=False)
			h.Answer(Of encform.passinput)(Sub(p)
											   Harness.Fill(p, "textBox1", "wrong")
											   Harness.Press(p, "OK")
										   End Sub)
			Assert.StartsWith("マスターキーが違います", h.Reply("OK"))
			h.Answer(Of encform.kioku)(Sub(k) Harness.Press(k, "中止"))
			h.Finish(ar)
			Assert.Equal("", h.Text())
		End Using
	End Sub

	<Fact>
	Public Sub CommandLineEncryptsAnyOtherFileThenTheProgramEndsWithNoCrashBackup()
		Dim src As String = Harness.File("cmd.dat", "command line")
		Using h As New Harness(src)
			' A plain file passed on the command line brings up the save dialog for its encrypted
			' copy straight away, so Started is not awaited.
			h.ChooseFile(src & "の暗号化", src & ".aen", 1)
			h.Password(Of encform.passinput)("pw")
			Assert.StartsWith("暗号化が完了しました", h.Reply("OK"))
			Assert.True(h.Ended)
			Assert.Equal("command line", FeatureTests.Decrypt(src & ".aen", "pw"))
			' An empty rest value under the settings key means no crash backup was left behind.
			Assert.Equal("", ixnono.regtool.strregread("Software\ixnono\encform", "rest", ""))
		End Using
	End Sub

	<Fact>
	Public Sub UninstallFromTheCommandLineAsksForTheLicenceAndEnds()
		' Closing the regwid form without agreeing must lead to the authentication message, and
		' then the program thread must end.
		Using h As New Harness("-uninstall")
			h.Answer(Of ixnono.sy.regwid)(Sub(f) Harness.Press(f, "閉じる"))
			Assert.StartsWith("認証が必要", h.Reply("OK"))
			Assert.True(h.Ended)
		End Using
	End Sub
End Class
