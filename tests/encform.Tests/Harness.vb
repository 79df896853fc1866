' Runs encform as its Main does (My.Application.Run) on a UI thread of its own, and answers its modal dialogs
' by finding the open form and pressing its buttons or filling its boxes.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Harness
	Implements IDisposable

	Private m As encform.MainForm
	Public Shared ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "encform-" & Guid.NewGuid().ToString("N"))).FullName
	Private ReadOnly thread As Threading.Thread
	Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

	' Starts the program with args, as its Main does, on fresh user settings.
	Public Sub New(ParamArray args As String())
		Me.New(False, args)
	End Sub

	' keep: start on the user settings as they are (a test wrote some, or a former start left them).
	Public Sub New(keep As Boolean, ParamArray args As String())
		If Not keep Then Reset()
		encform.MainForm._masterKeyIssued = False
		thread = New Threading.Thread(Sub()
										  Dim my As Type = GetType(encform.MainForm).Assembly.GetType("encform.My.MyProject")
										  Dim app As Object = my.GetProperty("Application", Flags).GetValue(Nothing)
										  app.Run(args)
									  End Sub)
		thread.SetApartmentState(Threading.ApartmentState.STA)
		thread.IsBackground = True
		thread.Start()
	End Sub

	' Drops the user settings, as on a new account.
	Public Shared Sub Reset()
		Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\ixnono", False)
	End Sub

	' The program's main form, shown or hidden.
	Public ReadOnly Property Main As encform.MainForm
		Get
			Wait(Function()
					 m = Application.OpenForms.OfType(Of encform.MainForm)().FirstOrDefault()
					 Return m IsNot Nothing AndAlso m.IsHandleCreated
				 End Function, "the main form")
			Return m
		End Get
	End Property

	' Waits until the start is complete.
	Public Function Started() As Harness
		Wait(Function()
				 Find(Of ixnono.mb.MessageDialog)()
				 Return Status() = "Encform 起動完了"
			 End Function, "Encform 起動完了")
		Return Me
	End Function

	Public ReadOnly Property Ended As Boolean
		Get
			Return thread.Join(15000)
		End Get
	End Property

	Public Function Status() As String
		Return CStr(UI(Function() CType(Field("tl"), ToolStripStatusLabel).Text))
	End Function

	Public Function Text() As String
		Return CStr(UI(Function() CType(Field("richTextBox1"), RichTextBox).Text))
	End Function

	Public Sub SetText(value As String)
		UI(Function()
			   CType(Field("richTextBox1"), RichTextBox).Text = value
			   Return Nothing
		   End Function)
	End Sub

	' A field of MainForm, Private ones too; read it on the UI thread (inside UI) for controls.
	Public Function Field(name As String) As Object
		Return GetType(encform.MainForm).GetField(name, Flags).GetValue(Main)
	End Function

	Public Sub SetField(name As String, value As Object)
		UI(Function()
			   GetType(encform.MainForm).GetField(name, Flags).SetValue(Main, value)
			   Return Nothing
		   End Function)
	End Sub

	' Runs f on the program's thread and waits for it. (Mono's Invoke may run it on the calling thread while the
	' window is being created; BeginInvoke always posts to the window's own thread.)
	Public Function UI(f As Func(Of Object)) As Object
		Return Main.EndInvoke(Main.BeginInvoke(f))
	End Function

	' Calls a method of MainForm on the UI thread and waits for it.
	Public Function Do_(name As String, ParamArray args As Object()) As Object
		Return UI(Function() GetType(encform.MainForm).GetMethod(name, Flags).Invoke(Main, args))
	End Function

	' Starts a method of MainForm on the UI thread without waiting: for what opens modal dialogs.
	Public Function Begin(name As String, ParamArray args As Object()) As IAsyncResult
		Return Main.BeginInvoke(New Func(Of Object)(Function() GetType(encform.MainForm).GetMethod(name, Flags).Invoke(Main, args)))
	End Function

	' Clicks a menu item or button of MainForm (by field name) without waiting.
	Public Function Click(item As String) As IAsyncResult
		Return Main.BeginInvoke(New Action(Sub() CType(Field(item), ToolStripItem).PerformClick()))
	End Function

	Public Sub Finish(ar As IAsyncResult)
		Assert.True(ar.AsyncWaitHandle.WaitOne(30000), "the action did not end")
		Main.EndInvoke(ar)
	End Sub

	' Set to False to see the licence agreement; else it is agreed to (as a user would) whenever it shows.
	Public Agreeing As Boolean = True
	' Forms answered while they are still visible: not answered twice.
	Private Shared ReadOnly answered As New HashSet(Of Form)

	Public Function Find(Of T As Form)(Optional title As String = Nothing) As T
		Try
			answered.RemoveWhere(Function(f) f.IsDisposed OrElse Not f.Visible)
			If answered.Count > 0 Then Return Nothing
			If Agreeing Then
				Dim d As ixnono.mb.MessageDialog = Application.OpenForms.OfType(Of ixnono.mb.MessageDialog)().FirstOrDefault(Function(x) x.Visible AndAlso x.IsHandleCreated AndAlso x.messagetitle = "使用許諾契約" AndAlso Not answered.Contains(x))
				If d IsNot Nothing Then
					answered.Add(d)
					d.BeginInvoke(New Action(Sub() Press(d, "はい")))
				End If
			End If
			Return Application.OpenForms.OfType(Of T)().LastOrDefault(Function(f) f.Visible AndAlso f.IsHandleCreated AndAlso Not answered.Contains(f) AndAlso (title Is Nothing OrElse f.Text = title))
		Catch ex As InvalidOperationException
			Return Nothing
		End Try
	End Function

	' Waits for a visible form of type T (with that title, if given) and runs act on it on its thread;
	' wait is False where act opens another modal dialog.
	Public Function Answer(Of T As Form)(act As Action(Of T), Optional title As String = Nothing, Optional wait As Boolean = True) As T
		Dim f As T = Nothing
		Harness.Wait(Function()
						 f = Find(Of T)(title)
						 Return f IsNot Nothing
					 End Function, GetType(T).Name & " " & title)
		If wait Then
			' A dialog may be visible a moment before its Load has laid out its buttons: try again then.
			Dim sw As Stopwatch = Stopwatch.StartNew()
			Do
				Try
					f.EndInvoke(f.BeginInvoke(New Action(Sub() act(f))))
					Exit Do
				Catch ex As Exception When sw.ElapsedMilliseconds < 5000 AndAlso f.Visible AndAlso f.IsHandleCreated
					Threading.Thread.Sleep(100)
				End Try
			Loop
			answered.Add(f)
		Else
			f.BeginInvoke(New Action(Sub() act(f)))
		End If
		Return f
	End Function

	' Answers a MessageDialog by pressing the button whose caption starts with button; returns its heading and message.
	Public Function Reply(button As String) As String
		Dim d As ixnono.mb.MessageDialog = Answer(Of ixnono.mb.MessageDialog)(Sub(x) Press(x, button))
		Return (d.messagetitle & " " & d.message).Trim()
	End Function

	' Answers the password memory with 手入力, then the password box (passreq or passinput) with password.
	Public Sub Password(Of T As Form)(secret As String)
		Answer(Of encform.kioku)(Sub(k) Press(k, "手入力"))
		Answer(Of T)(Sub(p)
						 Fill(p, "textBox1", secret)
						 Press(p, "OK")
					 End Sub)
	End Sub

	' Answers Mono's file dialog titled title with path (and the filter, 1-based, where given).
	Public Sub ChooseFile(title As String, path As String, Optional filter As Integer = 0)
		Answer(Of Form)(Sub(f)
							Dim boxes As List(Of Control) = All(f).Where(Function(c) c.GetType() Is GetType(ComboBox)).ToList()
							If filter > 0 Then CType(boxes(0), ComboBox).SelectedIndex = filter - 1
							boxes(1).Text = path
							Press(f, If(All(f).OfType(Of Button)().Any(Function(b) b.Text = "Open"), "Open", "Save"))
						End Sub, title)
	End Sub

	Public Shared Function All(c As Control) As IEnumerable(Of Control)
		Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(All(x)))
	End Function

	Public Shared Sub Press(f As Form, caption As String)
		All(f).OfType(Of Button)().First(Function(b) b.Visible AndAlso b.Text.Replace("&", "").StartsWith(caption)).PerformClick()
	End Sub

	Public Shared Sub Fill(f As Form, name As String, value As Object)
		Dim c As Control = f.Controls.Find(name, True)(0)
		If TypeOf c Is NumericUpDown Then CType(c, NumericUpDown).Value = value Else c.Text = CStr(value)
	End Sub

	Public Shared Sub Wait(done As Func(Of Boolean), what As String)
		Dim sw As Stopwatch = Stopwatch.StartNew()
		Do Until done()
			If sw.ElapsedMilliseconds > 20000 Then Throw New TimeoutException("waited for " & what & "; open: " & String.Join(", ", Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Visible).Select(Function(f) f.Text & " " & TryCast(f, ixnono.mb.MessageDialog)?.message)))
			Threading.Thread.Sleep(50)
		Loop
	End Sub

	Public Shared Function File(name As String, Optional content As String = Nothing) As String
		Dim p As String = Path.Combine(Dir, name)
		If content IsNot Nothing Then IO.File.WriteAllText(p, content)
		Return p
	End Function

	' Ends the program: unsaved changes are dropped and the main form closes; what a failed test left open is closed too.
	Public Sub Dispose() Implements IDisposable.Dispose
		Dim sw As Stopwatch = Stopwatch.StartNew()
		If m IsNot Nothing AndAlso Not m.IsDisposed AndAlso thread.IsAlive Then SetField("nosave", False)
		Do While thread.IsAlive AndAlso sw.ElapsedMilliseconds < 20000
			Dim f As Form = Application.OpenForms.OfType(Of Form)().LastOrDefault(Function(x) x.Visible)
			Try
				If f IsNot Nothing Then f.BeginInvoke(New Action(AddressOf f.Close))
			Catch ex As Exception When TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is InvalidOperationException
			End Try
			thread.Join(500)
		Loop
	End Sub
End Class
