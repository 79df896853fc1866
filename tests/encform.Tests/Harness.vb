' Runs encform as its Main does (My.Application.Run) on a UI thread of its own, and answers its modal dialogs
' by finding the open form and pressing its buttons or filling its boxes.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Harness
	Implements IDisposable

	Public Main As encform.MainForm
	Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "encform-" & Guid.NewGuid().ToString("N"))
	Private ReadOnly thread As Threading.Thread
	Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

	' Starts the program with args and waits for its main form; agree answers the licence agreement if it is asked.
	Public Sub New(ParamArray args As String())
		Directory.CreateDirectory(Dir)
		thread = New Threading.Thread(Sub()
										  Dim my As Type = GetType(encform.MainForm).Assembly.GetType("encform.My.MyProject")
										  Dim app As Object = my.GetProperty("Application", Flags).GetValue(Nothing)
										  app.Run(args)
									  End Sub)
		thread.SetApartmentState(Threading.ApartmentState.STA)
		thread.IsBackground = True
		thread.Start()
		Wait(Function() Find(Of encform.MainForm)() IsNot Nothing, "the main form")
		Main = Find(Of encform.MainForm)()
	End Sub

	' Waits until the start is complete, agreeing to the licence agreement when it is asked.
	Public Function Started() As Harness
		Wait(Function()
				 Dim d As ixnono.mb.MessageDialog = Find(Of ixnono.mb.MessageDialog)()
				 If d IsNot Nothing AndAlso d.messagetitle = "使用許諾契約" Then Press(d, "はい")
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
		UI(Function() CType(Field("richTextBox1"), RichTextBox).Text = value)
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

	Public Function UI(f As Func(Of Object)) As Object
		Return Main.Invoke(f)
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

	Public Shared Function Find(Of T As Form)(Optional title As String = Nothing) As T
		Try
			Return Application.OpenForms.OfType(Of T)().LastOrDefault(Function(f) f.Visible AndAlso (title Is Nothing OrElse f.Text = title))
		Catch ex As InvalidOperationException
			Return Nothing
		End Try
	End Function

	' Waits for a visible form of type T (with that title, if given) and runs answer on it on its thread.
	Public Function Answer(Of T As Form)(act As Action(Of T), Optional title As String = Nothing) As T
		Dim f As T = Nothing
		Wait(Function()
				 f = Find(Of T)(title)
				 Return f IsNot Nothing
			 End Function, GetType(T).Name & " " & title)
		f.Invoke(New Action(Sub() act(f)))
		Return f
	End Function

	' Answers a MessageDialog by pressing the button whose caption starts with button; returns its messagetitle.
	Public Function Reply(button As String) As String
		Return Answer(Of ixnono.mb.MessageDialog)(Sub(d) Press(d, button)).messagetitle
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
							Dim boxes As List(Of ComboBox) = All(f).OfType(Of ComboBox)().ToList()
							If filter > 0 Then boxes.Last(Function(c) c.Items.Count > 1).SelectedIndex = filter - 1
							boxes.First(Function(c) c.Name = "fileNameComboBox").Text = path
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
			If sw.ElapsedMilliseconds > 30000 Then Throw New TimeoutException("waited for " & what)
			Threading.Thread.Sleep(50)
		Loop
	End Sub

	Public Function File(name As String, Optional content As String = Nothing) As String
		Dim p As String = Path.Combine(Dir, name)
		If content IsNot Nothing Then IO.File.WriteAllText(p, content)
		Return p
	End Function

	' Ends the program: unsaved changes are dropped, the main form closes and its thread ends.
	Public Sub Dispose() Implements IDisposable.Dispose
		If thread.IsAlive AndAlso Not Main.IsDisposed Then
			Try
				SetField("nosave", False)
				Main.BeginInvoke(New Action(AddressOf Main.Close))
			Catch ex As ObjectDisposedException
			End Try
		End If
		thread.Join(15000)
	End Sub
End Class
