Partial Class MainForm
	Inherits System.Windows.Forms.Form
	Private components As System.ComponentModel.IContainer
	Private toolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
	Private toolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
	Private toolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
	Private Na As System.Windows.Forms.NotifyIcon
	Private encformDOシステムを終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private contextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
	Private nI1 As System.Windows.Forms.NotifyIcon
	Private LogOffT As System.Windows.Forms.Timer
	Private 完全削除ツールDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private パスワード生産ツールPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private abt As System.Windows.Forms.Timer
	Private t2 As System.Windows.Forms.Timer
	Private tsp1 As System.Windows.Forms.ToolStripPanel
	Private ツールバー情報読み込みLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private ツールバー情報保存SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
	Private stm As System.Windows.Forms.ToolStripMenuItem
	Private tbm As System.Windows.Forms.ToolStripMenuItem
	Private mbm As System.Windows.Forms.ToolStripMenuItem
	Private 表示VToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private tl As System.Windows.Forms.ToolStripStatusLabel
	Private pcstart As System.Windows.Forms.ToolStripMenuItem
	Private ドキュメントボックスToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private base64デコードToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Private クリックボードにあるテキストをデコードCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
	Private base64デコードToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
	Private base64ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Private base64ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private linsp As System.Windows.Forms.ToolStripSeparator
	Private licnin As System.Windows.Forms.ToolStripMenuItem
	Private timer1 As System.Windows.Forms.Timer
	Private toolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
	Private pedit As System.Windows.Forms.ToolStripMenuItem
	Private tm As System.Windows.Forms.Timer
	Private ユーザー登録RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private 削除DToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private sysToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private proToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private printDialog1 As System.Windows.Forms.PrintDialog
	Private toolStripContainer1 As System.Windows.Forms.ToolStripContainer
	Private toolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
	Private toolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
	Private toolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
	Private toolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
	Private toolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
	Private toolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
	Private toolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
	Private toolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Private contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
	Private richTextBox1 As System.Windows.Forms.RichTextBox
	Private dencsave As System.Windows.Forms.SaveFileDialog
	Private textsave As System.Windows.Forms.SaveFileDialog
	Private dencopen As System.Windows.Forms.OpenFileDialog
	Private 複合化するファイルDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private 暗号化するファイルEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private テキストファイルTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private 複合化するファイルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private 暗号化するファイルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private テキストファイルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private textopen As System.Windows.Forms.OpenFileDialog
	Private ヘルプLToolStripButton As System.Windows.Forms.ToolStripButton
	Private toolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
	Private 貼り付けPToolStripButton As System.Windows.Forms.ToolStripButton
	Private コピーCToolStripButton As System.Windows.Forms.ToolStripButton
	Private 切り取りUToolStripButton As System.Windows.Forms.ToolStripButton
	Private toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
	Private 印刷PToolStripButton As System.Windows.Forms.ToolStripButton
	Private 上書き保存SToolStripButton As System.Windows.Forms.ToolStripButton
	Private 開くOToolStripButton As System.Windows.Forms.ToolStripSplitButton
	Private 新規作成NToolStripButton As System.Windows.Forms.ToolStripButton
	Private toolStrip1 As System.Windows.Forms.ToolStrip
	Private statusStrip1 As System.Windows.Forms.StatusStrip
	Private バージョン情報AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
	Private 検索SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private インデックスIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private 内容CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private オプションOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private カスタマイズCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private ツールTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private すべて選択AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
	Private 貼り付けPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private コピーCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private 切り取りTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
	Private やり直しRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private 元に戻すUToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private 編集EToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private 終了XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Private 印刷プレビューVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private 印刷PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Private 名前を付けて保存AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private 上書き保存SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripSeparator As System.Windows.Forms.ToolStripSeparator
	Private 開くOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private 新規作成NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private menuStrip1 As System.Windows.Forms.MenuStrip

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
		Me.textopen = New System.Windows.Forms.OpenFileDialog()
		Me.textsave = New System.Windows.Forms.SaveFileDialog()
		Me.menuStrip1 = New System.Windows.Forms.MenuStrip()
		Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.新規作成NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.開くOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.テキストファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.暗号化するファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.複合化するファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.base64ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
		Me.上書き保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.名前を付けて保存AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
		Me.base64デコードToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ドキュメントボックスToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.クリックボードにあるテキストをデコードCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.印刷PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.印刷プレビューVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.終了XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.編集EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.元に戻すUToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.やり直しRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
		Me.切り取りTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.コピーCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.貼り付けPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
		Me.すべて選択AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.表示VToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mbm = New System.Windows.Forms.ToolStripMenuItem()
		Me.tbm = New System.Windows.Forms.ToolStripMenuItem()
		Me.stm = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
		Me.ツールバー情報保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ツールバー情報読み込みLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ツールTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.pcstart = New System.Windows.Forms.ToolStripMenuItem()
		Me.pedit = New System.Windows.Forms.ToolStripMenuItem()
		Me.パスワード生産ツールPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.完全削除ツールDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
		Me.カスタマイズCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.proToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.sysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.オプションOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ユーザー登録RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.内容CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.インデックスIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.検索SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
		Me.toolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
		Me.licnin = New System.Windows.Forms.ToolStripMenuItem()
		Me.linsp = New System.Windows.Forms.ToolStripSeparator()
		Me.バージョン情報AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
		Me.statusStrip1 = New System.Windows.Forms.StatusStrip()
		Me.tl = New System.Windows.Forms.ToolStripStatusLabel()
		Me.toolStrip1 = New System.Windows.Forms.ToolStrip()
		Me.新規作成NToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.開くOToolStripButton = New System.Windows.Forms.ToolStripSplitButton()
		Me.テキストファイルTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.暗号化するファイルEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.複合化するファイルDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.base64ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.上書き保存SToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.印刷PToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
		Me.切り取りUToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.コピーCToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.貼り付けPToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
		Me.ヘルプLToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.dencopen = New System.Windows.Forms.OpenFileDialog()
		Me.dencsave = New System.Windows.Forms.SaveFileDialog()
		Me.richTextBox1 = New System.Windows.Forms.RichTextBox()
		Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.toolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
		Me.toolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
		Me.削除DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
		Me.toolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
		Me.base64デコードToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
		Me.tsp1 = New System.Windows.Forms.ToolStripPanel()
		Me.printDialog1 = New System.Windows.Forms.PrintDialog()
		Me.tm = New System.Windows.Forms.Timer(Me.components)
		Me.timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.t2 = New System.Windows.Forms.Timer(Me.components)
		Me.abt = New System.Windows.Forms.Timer(Me.components)
		Me.LogOffT = New System.Windows.Forms.Timer(Me.components)
		Me.nI1 = New System.Windows.Forms.NotifyIcon(Me.components)
		Me.contextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.encformDOシステムを終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.Na = New System.Windows.Forms.NotifyIcon(Me.components)
		Me.menuStrip1.SuspendLayout()
		Me.statusStrip1.SuspendLayout()
		Me.toolStrip1.SuspendLayout()
		Me.contextMenuStrip1.SuspendLayout()
		Me.toolStripContainer1.BottomToolStripPanel.SuspendLayout()
		Me.toolStripContainer1.ContentPanel.SuspendLayout()
		Me.toolStripContainer1.TopToolStripPanel.SuspendLayout()
		Me.toolStripContainer1.SuspendLayout()
		Me.contextMenuStrip2.SuspendLayout()
		Me.SuspendLayout()
		'
		'textopen
		'
		Me.textopen.AddExtension = False
		Me.textopen.DefaultExt = "txt"
		Me.textopen.Filter = "テキストファイル|*.txt|暗号化テキストファイル|*.aet|旧暗号化テキストファイル|*.etx|すべてのファイル|*.*"
		Me.textopen.FilterIndex = 2
		Me.textopen.Title = "テキストファイルを開く(O)..."
		'
		'textsave
		'
		Me.textsave.Filter = "暗号化しないテキストファイル|*.txt|暗号化するテキストファイル|*.aet|すべてのファイル|*.*"
		Me.textsave.FilterIndex = 2
		Me.textsave.Title = "保存"
		'
		'menuStrip1
		'
		Me.menuStrip1.Dock = System.Windows.Forms.DockStyle.None
		Me.menuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
		Me.menuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.編集EToolStripMenuItem, Me.表示VToolStripMenuItem, Me.ツールTToolStripMenuItem, Me.ヘルプHToolStripMenuItem, Me.toolStripMenuItem9})
		Me.menuStrip1.Location = New System.Drawing.Point(3, 0)
		Me.menuStrip1.Name = "menuStrip1"
		Me.menuStrip1.Size = New System.Drawing.Size(475, 26)
		Me.menuStrip1.Stretch = False
		Me.menuStrip1.TabIndex = 0
		Me.menuStrip1.Text = "menuStrip1"
		AddHandler Me.menuStrip1.MenuDeactivate, AddressOf Me.MenuStrip1MenuDeactivate
		AddHandler Me.menuStrip1.MouseClick, AddressOf Me.MenuStrip1MouseClick
		AddHandler Me.menuStrip1.Leave, AddressOf Me.MenuStrip1Leave
		AddHandler Me.menuStrip1.ItemClicked, AddressOf Me.MenuStrip1ItemClicked
		'
		'ファイルFToolStripMenuItem
		'
		Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規作成NToolStripMenuItem, Me.開くOToolStripMenuItem, Me.toolStripSeparator, Me.上書き保存SToolStripMenuItem, Me.名前を付けて保存AToolStripMenuItem, Me.toolStripMenuItem8, Me.base64デコードToolStripMenuItem1, Me.toolStripSeparator1, Me.印刷PToolStripMenuItem, Me.印刷プレビューVToolStripMenuItem, Me.toolStripSeparator2, Me.終了XToolStripMenuItem})
		Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
		Me.ファイルFToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
		Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(85, 22)
		Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
		AddHandler Me.ファイルFToolStripMenuItem.DropDownOpening, AddressOf Me.MenuIOpening
		AddHandler Me.ファイルFToolStripMenuItem.DropDownOpened, AddressOf Me.ファイルFToolStripMenuItemDropDownOpened
		AddHandler Me.ファイルFToolStripMenuItem.Click, AddressOf Me.ファイルFToolStripMenuItemClick
		'
		'新規作成NToolStripMenuItem
		'
		Me.新規作成NToolStripMenuItem.Image = CType(resources.GetObject("新規作成NToolStripMenuItem.Image"), System.Drawing.Image)
		Me.新規作成NToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.新規作成NToolStripMenuItem.Name = "新規作成NToolStripMenuItem"
		Me.新規作成NToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N
		Me.新規作成NToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
		Me.新規作成NToolStripMenuItem.Text = "新規作成(&N)"
		AddHandler Me.新規作成NToolStripMenuItem.Click, AddressOf Me.新規作成NToolStripMenuItemClick
		'
		'開くOToolStripMenuItem
		'
		Me.開くOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.テキストファイルToolStripMenuItem, Me.暗号化するファイルToolStripMenuItem, Me.複合化するファイルToolStripMenuItem, Me.base64ToolStripMenuItem})
		Me.開くOToolStripMenuItem.Image = CType(resources.GetObject("開くOToolStripMenuItem.Image"), System.Drawing.Image)
		Me.開くOToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.開くOToolStripMenuItem.Name = "開くOToolStripMenuItem"
		Me.開くOToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
		Me.開くOToolStripMenuItem.Text = "開く(&O)"
		AddHandler Me.開くOToolStripMenuItem.DropDownOpening, AddressOf Me.MenuIOpening
		'
		'テキストファイルToolStripMenuItem
		'
		Me.テキストファイルToolStripMenuItem.Name = "テキストファイルToolStripMenuItem"
		Me.テキストファイルToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O
		Me.テキストファイルToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
		Me.テキストファイルToolStripMenuItem.Text = "テキストファイル(&T)"
		AddHandler Me.テキストファイルToolStripMenuItem.Click, AddressOf Me.テキストファイルToolStripMenuItemClick
		'
		'暗号化するファイルToolStripMenuItem
		'
		Me.暗号化するファイルToolStripMenuItem.Name = "暗号化するファイルToolStripMenuItem"
		Me.暗号化するファイルToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
		Me.暗号化するファイルToolStripMenuItem.Text = "暗号化/複合化するファイル(&E)"
		AddHandler Me.暗号化するファイルToolStripMenuItem.Click, AddressOf Me.暗号化するファイルToolStripMenuItemClick
		'
		'複合化するファイルToolStripMenuItem
		'
		Me.複合化するファイルToolStripMenuItem.Name = "複合化するファイルToolStripMenuItem"
		Me.複合化するファイルToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
		Me.複合化するファイルToolStripMenuItem.Text = "複合化するファイル(&D)"
		Me.複合化するファイルToolStripMenuItem.Visible = False
		'
		'base64ToolStripMenuItem
		'
		Me.base64ToolStripMenuItem.Name = "base64ToolStripMenuItem"
		Me.base64ToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
		Me.base64ToolStripMenuItem.Text = "&Base64"
		AddHandler Me.base64ToolStripMenuItem.Click, AddressOf Me.Base64ToolStripMenuItemClick
		'
		'toolStripSeparator
		'
		Me.toolStripSeparator.Name = "toolStripSeparator"
		Me.toolStripSeparator.Size = New System.Drawing.Size(198, 6)
		'
		'上書き保存SToolStripMenuItem
		'
		Me.上書き保存SToolStripMenuItem.Image = CType(resources.GetObject("上書き保存SToolStripMenuItem.Image"), System.Drawing.Image)
		Me.上書き保存SToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.上書き保存SToolStripMenuItem.Name = "上書き保存SToolStripMenuItem"
		Me.上書き保存SToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S
		Me.上書き保存SToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
		Me.上書き保存SToolStripMenuItem.Text = "上書き保存(&S)"
		AddHandler Me.上書き保存SToolStripMenuItem.Click, AddressOf Me.上書き保存SToolStripMenuItemClick
		'
		'名前を付けて保存AToolStripMenuItem
		'
		Me.名前を付けて保存AToolStripMenuItem.Name = "名前を付けて保存AToolStripMenuItem"
		Me.名前を付けて保存AToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
		Me.名前を付けて保存AToolStripMenuItem.Text = "名前を付けて保存(&A)"
		AddHandler Me.名前を付けて保存AToolStripMenuItem.Click, AddressOf Me.名前を付けて保存AToolStripMenuItemClick
		'
		'toolStripMenuItem8
		'
		Me.toolStripMenuItem8.Name = "toolStripMenuItem8"
		Me.toolStripMenuItem8.Size = New System.Drawing.Size(198, 6)
		'
		'base64デコードToolStripMenuItem1
		'
		Me.base64デコードToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ドキュメントボックスToolStripMenuItem, Me.クリックボードにあるテキストをデコードCToolStripMenuItem})
		Me.base64デコードToolStripMenuItem1.Name = "base64デコードToolStripMenuItem1"
		Me.base64デコードToolStripMenuItem1.Size = New System.Drawing.Size(201, 22)
		Me.base64デコードToolStripMenuItem1.Text = "&Base64デコード"
		AddHandler Me.base64デコードToolStripMenuItem1.DropDownOpening, AddressOf Me.MenuIOpening
		'
		'ドキュメントボックスToolStripMenuItem
		'
		Me.ドキュメントボックスToolStripMenuItem.Name = "ドキュメントボックスToolStripMenuItem"
		Me.ドキュメントボックスToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
		Me.ドキュメントボックスToolStripMenuItem.Text = "ドキュメントボックス(&D)"
		AddHandler Me.ドキュメントボックスToolStripMenuItem.Click, AddressOf Me.ドキュメントボックスToolStripMenuItemClick
		'
		'クリックボードにあるテキストをデコードCToolStripMenuItem
		'
		Me.クリックボードにあるテキストをデコードCToolStripMenuItem.Name = "クリックボードにあるテキストをデコードCToolStripMenuItem"
		Me.クリックボードにあるテキストをデコードCToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
		Me.クリックボードにあるテキストをデコードCToolStripMenuItem.Text = "クリックボード(&C)"
		AddHandler Me.クリックボードにあるテキストをデコードCToolStripMenuItem.Click, AddressOf Me.クリックボードにあるテキストをデコードCToolStripMenuItemClick
		'
		'toolStripSeparator1
		'
		Me.toolStripSeparator1.Name = "toolStripSeparator1"
		Me.toolStripSeparator1.Size = New System.Drawing.Size(198, 6)
		AddHandler Me.toolStripSeparator1.Click, AddressOf Me.ToolStripSeparator1Click
		'
		'印刷PToolStripMenuItem
		'
		Me.印刷PToolStripMenuItem.Image = CType(resources.GetObject("印刷PToolStripMenuItem.Image"), System.Drawing.Image)
		Me.印刷PToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.印刷PToolStripMenuItem.Name = "印刷PToolStripMenuItem"
		Me.印刷PToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
		Me.印刷PToolStripMenuItem.Text = "印刷(&P)"
		'
		'印刷プレビューVToolStripMenuItem
		'
		Me.印刷プレビューVToolStripMenuItem.Image = CType(resources.GetObject("印刷プレビューVToolStripMenuItem.Image"), System.Drawing.Image)
		Me.印刷プレビューVToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.印刷プレビューVToolStripMenuItem.Name = "印刷プレビューVToolStripMenuItem"
		Me.印刷プレビューVToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
		Me.印刷プレビューVToolStripMenuItem.Text = "印刷プレビュー(&V)"
		'
		'toolStripSeparator2
		'
		Me.toolStripSeparator2.Name = "toolStripSeparator2"
		Me.toolStripSeparator2.Size = New System.Drawing.Size(198, 6)
		'
		'終了XToolStripMenuItem
		'
		Me.終了XToolStripMenuItem.Name = "終了XToolStripMenuItem"
		Me.終了XToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
		Me.終了XToolStripMenuItem.Text = "終了(&X)"
		AddHandler Me.終了XToolStripMenuItem.Click, AddressOf Me.終了XToolStripMenuItemClick
		'
		'編集EToolStripMenuItem
		'
		Me.編集EToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.元に戻すUToolStripMenuItem, Me.やり直しRToolStripMenuItem, Me.toolStripSeparator3, Me.切り取りTToolStripMenuItem, Me.コピーCToolStripMenuItem, Me.貼り付けPToolStripMenuItem, Me.toolStripSeparator4, Me.すべて選択AToolStripMenuItem})
		Me.編集EToolStripMenuItem.Name = "編集EToolStripMenuItem"
		Me.編集EToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
		Me.編集EToolStripMenuItem.Size = New System.Drawing.Size(61, 22)
		Me.編集EToolStripMenuItem.Text = "編集(&E)"
		AddHandler Me.編集EToolStripMenuItem.DropDownOpening, AddressOf Me.MenuIOpening
		'
		'元に戻すUToolStripMenuItem
		'
		Me.元に戻すUToolStripMenuItem.Name = "元に戻すUToolStripMenuItem"
		Me.元に戻すUToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
		Me.元に戻すUToolStripMenuItem.Text = "元に戻す(&U)"
		AddHandler Me.元に戻すUToolStripMenuItem.Click, AddressOf Me.元に戻すUToolStripMenuItemClick
		'
		'やり直しRToolStripMenuItem
		'
		Me.やり直しRToolStripMenuItem.Name = "やり直しRToolStripMenuItem"
		Me.やり直しRToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
		Me.やり直しRToolStripMenuItem.Text = "やり直し(&R)"
		AddHandler Me.やり直しRToolStripMenuItem.Click, AddressOf Me.やり直しRToolStripMenuItemClick
		'
		'toolStripSeparator3
		'
		Me.toolStripSeparator3.Name = "toolStripSeparator3"
		Me.toolStripSeparator3.Size = New System.Drawing.Size(151, 6)
		'
		'切り取りTToolStripMenuItem
		'
		Me.切り取りTToolStripMenuItem.Image = CType(resources.GetObject("切り取りTToolStripMenuItem.Image"), System.Drawing.Image)
		Me.切り取りTToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.切り取りTToolStripMenuItem.Name = "切り取りTToolStripMenuItem"
		Me.切り取りTToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
		Me.切り取りTToolStripMenuItem.Text = "切り取り(&T)"
		AddHandler Me.切り取りTToolStripMenuItem.Click, AddressOf Me.切り取りTToolStripMenuItemClick
		'
		'コピーCToolStripMenuItem
		'
		Me.コピーCToolStripMenuItem.Image = CType(resources.GetObject("コピーCToolStripMenuItem.Image"), System.Drawing.Image)
		Me.コピーCToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.コピーCToolStripMenuItem.Name = "コピーCToolStripMenuItem"
		Me.コピーCToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
		Me.コピーCToolStripMenuItem.Text = "コピー(&C)"
		AddHandler Me.コピーCToolStripMenuItem.Click, AddressOf Me.コピーCToolStripMenuItemClick
		'
		'貼り付けPToolStripMenuItem
		'
		Me.貼り付けPToolStripMenuItem.Image = CType(resources.GetObject("貼り付けPToolStripMenuItem.Image"), System.Drawing.Image)
		Me.貼り付けPToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.貼り付けPToolStripMenuItem.Name = "貼り付けPToolStripMenuItem"
		Me.貼り付けPToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
		Me.貼り付けPToolStripMenuItem.Text = "貼り付け(&P)"
		AddHandler Me.貼り付けPToolStripMenuItem.Click, AddressOf Me.貼り付けPToolStripMenuItemClick
		'
		'toolStripSeparator4
		'
		Me.toolStripSeparator4.Name = "toolStripSeparator4"
		Me.toolStripSeparator4.Size = New System.Drawing.Size(151, 6)
		'
		'すべて選択AToolStripMenuItem
		'
		Me.すべて選択AToolStripMenuItem.Name = "すべて選択AToolStripMenuItem"
		Me.すべて選択AToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
		Me.すべて選択AToolStripMenuItem.Text = "すべて選択(&A)"
		AddHandler Me.すべて選択AToolStripMenuItem.Click, AddressOf Me.すべて選択AToolStripMenuItemClick
		'
		'表示VToolStripMenuItem
		'
		Me.表示VToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mbm, Me.tbm, Me.stm, Me.toolStripSeparator11, Me.ツールバー情報保存SToolStripMenuItem, Me.ツールバー情報読み込みLToolStripMenuItem})
		Me.表示VToolStripMenuItem.Name = "表示VToolStripMenuItem"
		Me.表示VToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
		Me.表示VToolStripMenuItem.Size = New System.Drawing.Size(62, 22)
		Me.表示VToolStripMenuItem.Text = "表示(&V)"
		AddHandler Me.表示VToolStripMenuItem.DropDownOpening, AddressOf Me.表示VToolStripMenuItemDropDownOpening
		AddHandler Me.表示VToolStripMenuItem.Click, AddressOf Me.表示VToolStripMenuItemClick
		'
		'mbm
		'
		Me.mbm.Name = "mbm"
		Me.mbm.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M
		Me.mbm.Size = New System.Drawing.Size(225, 22)
		Me.mbm.Text = "メニューバー(&M)"
		AddHandler Me.mbm.Click, AddressOf Me.メニューバーMToolStripMenuItemClick
		'
		'tbm
		'
		Me.tbm.Name = "tbm"
		Me.tbm.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T
		Me.tbm.Size = New System.Drawing.Size(225, 22)
		Me.tbm.Text = "ツールバー(&T)"
		AddHandler Me.tbm.Click, AddressOf Me.ツールバーToolStripMenuItemClick
		'
		'stm
		'
		Me.stm.Name = "stm"
		Me.stm.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R
		Me.stm.Size = New System.Drawing.Size(225, 22)
		Me.stm.Text = "ステータスバー(&S)"
		AddHandler Me.stm.Click, AddressOf Me.StmClick
		'
		'toolStripSeparator11
		'
		Me.toolStripSeparator11.Name = "toolStripSeparator11"
		Me.toolStripSeparator11.Size = New System.Drawing.Size(222, 6)
		'
		'ツールバー情報保存SToolStripMenuItem
		'
		Me.ツールバー情報保存SToolStripMenuItem.Name = "ツールバー情報保存SToolStripMenuItem"
		Me.ツールバー情報保存SToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
		Me.ツールバー情報保存SToolStripMenuItem.Text = "ツールバー情報保存(&a)"
		AddHandler Me.ツールバー情報保存SToolStripMenuItem.Click, AddressOf Me.ツールバー情報保存SToolStripMenuItemClick
		'
		'ツールバー情報読み込みLToolStripMenuItem
		'
		Me.ツールバー情報読み込みLToolStripMenuItem.Name = "ツールバー情報読み込みLToolStripMenuItem"
		Me.ツールバー情報読み込みLToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
		Me.ツールバー情報読み込みLToolStripMenuItem.Text = "ツールバー情報読み込み(&L)"
		AddHandler Me.ツールバー情報読み込みLToolStripMenuItem.Click, AddressOf Me.ツールバー情報読み込みLToolStripMenuItemClick
		'
		'ツールTToolStripMenuItem
		'
		Me.ツールTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pcstart, Me.pedit, Me.パスワード生産ツールPToolStripMenuItem, Me.完全削除ツールDToolStripMenuItem, Me.toolStripSeparator10, Me.カスタマイズCToolStripMenuItem, Me.オプションOToolStripMenuItem, Me.ユーザー登録RToolStripMenuItem})
		Me.ツールTToolStripMenuItem.Name = "ツールTToolStripMenuItem"
		Me.ツールTToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
		Me.ツールTToolStripMenuItem.Size = New System.Drawing.Size(74, 22)
		Me.ツールTToolStripMenuItem.Text = "ツール(&T)"
		AddHandler Me.ツールTToolStripMenuItem.MouseDown, AddressOf Me.ツールTToolStripMenuItemMouseDown
		AddHandler Me.ツールTToolStripMenuItem.DropDownOpening, AddressOf Me.ツールTToolStripMenuItemDropDownOpening
		AddHandler Me.ツールTToolStripMenuItem.Click, AddressOf Me.ツールTToolStripMenuItemClick
		'
		'pcstart
		'
		Me.pcstart.Name = "pcstart"
		Me.pcstart.Size = New System.Drawing.Size(225, 22)
		Me.pcstart.Text = "&PC起動"
		AddHandler Me.pcstart.Click, AddressOf Me.PcstartClick
		'
		'pedit
		'
		Me.pedit.Name = "pedit"
		Me.pedit.Size = New System.Drawing.Size(225, 22)
		Me.pedit.Text = "プログラムの変更と削除(&P)"
		AddHandler Me.pedit.Click, AddressOf Me.PeditClick
		'
		'パスワード生産ツールPToolStripMenuItem
		'
		Me.パスワード生産ツールPToolStripMenuItem.Name = "パスワード生産ツールPToolStripMenuItem"
		Me.パスワード生産ツールPToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
		Me.パスワード生産ツールPToolStripMenuItem.Text = "パスワード生産ツール(&P)"
		AddHandler Me.パスワード生産ツールPToolStripMenuItem.Click, AddressOf Me.パスワード生産ツールPToolStripMenuItemClick
		'
		'完全削除ツールDToolStripMenuItem
		'
		Me.完全削除ツールDToolStripMenuItem.Name = "完全削除ツールDToolStripMenuItem"
		Me.完全削除ツールDToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
		Me.完全削除ツールDToolStripMenuItem.Text = "完全削除ツール(&D)"
		AddHandler Me.完全削除ツールDToolStripMenuItem.Click, AddressOf Me.完全削除ツールDToolStripMenuItemClick
		'
		'toolStripSeparator10
		'
		Me.toolStripSeparator10.Name = "toolStripSeparator10"
		Me.toolStripSeparator10.Size = New System.Drawing.Size(222, 6)
		'
		'カスタマイズCToolStripMenuItem
		'
		Me.カスタマイズCToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.proToolStripMenuItem, Me.sysToolStripMenuItem})
		Me.カスタマイズCToolStripMenuItem.Name = "カスタマイズCToolStripMenuItem"
		Me.カスタマイズCToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
		Me.カスタマイズCToolStripMenuItem.Text = "カスタマイズ(&C)"
		Me.カスタマイズCToolStripMenuItem.Visible = False
		'
		'proToolStripMenuItem
		'
		Me.proToolStripMenuItem.Name = "proToolStripMenuItem"
		Me.proToolStripMenuItem.ShortcutKeyDisplayString = "C-A-S-P"
		Me.proToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.P
		Me.proToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
		Me.proToolStripMenuItem.Text = "Pro"
		AddHandler Me.proToolStripMenuItem.Click, AddressOf Me.ProToolStripMenuItemClick
		'
		'sysToolStripMenuItem
		'
		Me.sysToolStripMenuItem.Name = "sysToolStripMenuItem"
		Me.sysToolStripMenuItem.ShortcutKeyDisplayString = "C-A-S-S"
		Me.sysToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.S
		Me.sysToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
		Me.sysToolStripMenuItem.Text = "Sys"
		AddHandler Me.sysToolStripMenuItem.Click, AddressOf Me.SysToolStripMenuItemClick
		'
		'オプションOToolStripMenuItem
		'
		Me.オプションOToolStripMenuItem.Name = "オプションOToolStripMenuItem"
		Me.オプションOToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
		Me.オプションOToolStripMenuItem.Text = "設定(&O)"
		AddHandler Me.オプションOToolStripMenuItem.Click, AddressOf Me.オプションOToolStripMenuItemClick
		'
		'ユーザー登録RToolStripMenuItem
		'
		Me.ユーザー登録RToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.ユーザー登録RToolStripMenuItem.Name = "ユーザー登録RToolStripMenuItem"
		Me.ユーザー登録RToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
		Me.ユーザー登録RToolStripMenuItem.Text = "登録と認証(&R)"
		Me.ユーザー登録RToolStripMenuItem.ToolTipText = "ユーザー登録します。"
		Me.ユーザー登録RToolStripMenuItem.Visible = False
		AddHandler Me.ユーザー登録RToolStripMenuItem.Click, AddressOf Me.ユーザー登録RToolStripMenuItemClick
		'
		'ヘルプHToolStripMenuItem
		'
		Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.内容CToolStripMenuItem, Me.インデックスIToolStripMenuItem, Me.検索SToolStripMenuItem, Me.toolStripSeparator12, Me.toolStripMenuItem10, Me.toolStripSeparator5, Me.licnin, Me.linsp, Me.バージョン情報AToolStripMenuItem})
		Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
		Me.ヘルプHToolStripMenuItem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
		Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(75, 22)
		Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
		AddHandler Me.ヘルプHToolStripMenuItem.DropDownOpening, AddressOf Me.MenuIOpening
		AddHandler Me.ヘルプHToolStripMenuItem.Click, AddressOf Me.ヘルプHToolStripMenuItemClick
		'
		'内容CToolStripMenuItem
		'
		Me.内容CToolStripMenuItem.Name = "内容CToolStripMenuItem"
		Me.内容CToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
		Me.内容CToolStripMenuItem.Text = "内容(&C)"
		'
		'インデックスIToolStripMenuItem
		'
		Me.インデックスIToolStripMenuItem.Name = "インデックスIToolStripMenuItem"
		Me.インデックスIToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
		Me.インデックスIToolStripMenuItem.Text = "インデックス(&I)"
		'
		'検索SToolStripMenuItem
		'
		Me.検索SToolStripMenuItem.Name = "検索SToolStripMenuItem"
		Me.検索SToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
		Me.検索SToolStripMenuItem.Text = "検索(&S)"
		AddHandler Me.検索SToolStripMenuItem.Click, AddressOf Me.検索SToolStripMenuItemClick
		'
		'toolStripSeparator12
		'
		Me.toolStripSeparator12.Name = "toolStripSeparator12"
		Me.toolStripSeparator12.Size = New System.Drawing.Size(187, 6)
		'
		'toolStripMenuItem10
		'
		Me.toolStripMenuItem10.Name = "toolStripMenuItem10"
		Me.toolStripMenuItem10.Size = New System.Drawing.Size(190, 22)
		Me.toolStripMenuItem10.Text = "&Readmeを表示"
		AddHandler Me.toolStripMenuItem10.Click, AddressOf Me.ToolStripMenuItem10Click
		'
		'toolStripSeparator5
		'
		Me.toolStripSeparator5.Name = "toolStripSeparator5"
		Me.toolStripSeparator5.Size = New System.Drawing.Size(187, 6)
		AddHandler Me.toolStripSeparator5.Click, AddressOf Me.ToolStripSeparator5Click
		'
		'licnin
		'
		Me.licnin.Name = "licnin"
		Me.licnin.Size = New System.Drawing.Size(190, 22)
		Me.licnin.Text = "ライセンス認証(&L)"
		Me.licnin.Visible = False
		AddHandler Me.licnin.Click, AddressOf Me.LicninClick
		'
		'linsp
		'
		Me.linsp.Name = "linsp"
		Me.linsp.Size = New System.Drawing.Size(187, 6)
		Me.linsp.Visible = False
		AddHandler Me.linsp.Click, AddressOf Me.LinspClick
		'
		'バージョン情報AToolStripMenuItem
		'
		Me.バージョン情報AToolStripMenuItem.Name = "バージョン情報AToolStripMenuItem"
		Me.バージョン情報AToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
		Me.バージョン情報AToolStripMenuItem.Text = "バージョン情報(&A)..."
		AddHandler Me.バージョン情報AToolStripMenuItem.Click, AddressOf Me.バージョン情報AToolStripMenuItemClick
		'
		'toolStripMenuItem9
		'
		Me.toolStripMenuItem9.AutoSize = False
		Me.toolStripMenuItem9.Enabled = False
		Me.toolStripMenuItem9.Name = "toolStripMenuItem9"
		Me.toolStripMenuItem9.Overflow = System.Windows.Forms.ToolStripItemOverflow.Always
		Me.toolStripMenuItem9.Size = New System.Drawing.Size(4, 6)
		'
		'statusStrip1
		'
		Me.statusStrip1.Dock = System.Windows.Forms.DockStyle.None
		Me.statusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tl})
		Me.statusStrip1.Location = New System.Drawing.Point(0, 0)
		Me.statusStrip1.Name = "statusStrip1"
		Me.statusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
		Me.statusStrip1.Size = New System.Drawing.Size(510, 22)
		Me.statusStrip1.TabIndex = 1
		Me.statusStrip1.Text = "statusStrip1"
		'
		'tl
		'
		Me.tl.Name = "tl"
		Me.tl.Size = New System.Drawing.Size(495, 17)
		Me.tl.Spring = True
		Me.tl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.tl.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
		'
		'toolStrip1
		'
		Me.toolStrip1.Dock = System.Windows.Forms.DockStyle.None
		Me.toolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規作成NToolStripButton, Me.開くOToolStripButton, Me.上書き保存SToolStripButton, Me.印刷PToolStripButton, Me.toolStripSeparator6, Me.切り取りUToolStripButton, Me.コピーCToolStripButton, Me.貼り付けPToolStripButton, Me.toolStripSeparator7, Me.ヘルプLToolStripButton})
		Me.toolStrip1.Location = New System.Drawing.Point(3, 26)
		Me.toolStrip1.Name = "toolStrip1"
		Me.toolStrip1.Size = New System.Drawing.Size(217, 25)
		Me.toolStrip1.TabIndex = 2
		Me.toolStrip1.Text = "toolStrip1"
		AddHandler Me.toolStrip1.ItemClicked, AddressOf Me.ToolStrip1ItemClicked
		'
		'新規作成NToolStripButton
		'
		Me.新規作成NToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.新規作成NToolStripButton.Image = CType(resources.GetObject("新規作成NToolStripButton.Image"), System.Drawing.Image)
		Me.新規作成NToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.新規作成NToolStripButton.Name = "新規作成NToolStripButton"
		Me.新規作成NToolStripButton.Size = New System.Drawing.Size(23, 22)
		Me.新規作成NToolStripButton.Text = "新規作成(&N)"
		AddHandler Me.新規作成NToolStripButton.Click, AddressOf Me.新規作成NToolStripMenuItemClick
		'
		'開くOToolStripButton
		'
		Me.開くOToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.開くOToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.テキストファイルTToolStripMenuItem, Me.暗号化するファイルEToolStripMenuItem, Me.複合化するファイルDToolStripMenuItem, Me.base64ToolStripMenuItem1})
		Me.開くOToolStripButton.Image = CType(resources.GetObject("開くOToolStripButton.Image"), System.Drawing.Image)
		Me.開くOToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.開くOToolStripButton.Name = "開くOToolStripButton"
		Me.開くOToolStripButton.Size = New System.Drawing.Size(32, 22)
		Me.開くOToolStripButton.Text = "開く(&O)"
		AddHandler Me.開くOToolStripButton.ButtonClick, AddressOf Me.テキストファイルToolStripMenuItemClick
		AddHandler Me.開くOToolStripButton.DropDownOpening, AddressOf Me.開くOToolStripButtonDropDownOpening
		'
		'テキストファイルTToolStripMenuItem
		'
		Me.テキストファイルTToolStripMenuItem.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
		Me.テキストファイルTToolStripMenuItem.Name = "テキストファイルTToolStripMenuItem"
		Me.テキストファイルTToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
		Me.テキストファイルTToolStripMenuItem.Text = "テキストファイル(&T)"
		AddHandler Me.テキストファイルTToolStripMenuItem.Click, AddressOf Me.テキストファイルToolStripMenuItemClick
		'
		'暗号化するファイルEToolStripMenuItem
		'
		Me.暗号化するファイルEToolStripMenuItem.Name = "暗号化するファイルEToolStripMenuItem"
		Me.暗号化するファイルEToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
		Me.暗号化するファイルEToolStripMenuItem.Text = "暗号化/複合化するファイル(&E)"
		AddHandler Me.暗号化するファイルEToolStripMenuItem.Click, AddressOf Me.暗号化するファイルToolStripMenuItemClick
		'
		'複合化するファイルDToolStripMenuItem
		'
		Me.複合化するファイルDToolStripMenuItem.Name = "複合化するファイルDToolStripMenuItem"
		Me.複合化するファイルDToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
		Me.複合化するファイルDToolStripMenuItem.Text = "複合化するファイル(&D)"
		Me.複合化するファイルDToolStripMenuItem.Visible = False
		'
		'base64ToolStripMenuItem1
		'
		Me.base64ToolStripMenuItem1.Name = "base64ToolStripMenuItem1"
		Me.base64ToolStripMenuItem1.Size = New System.Drawing.Size(242, 22)
		Me.base64ToolStripMenuItem1.Text = "&Base64"
		AddHandler Me.base64ToolStripMenuItem1.Click, AddressOf Me.Base64ToolStripMenuItem1Click
		'
		'上書き保存SToolStripButton
		'
		Me.上書き保存SToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.上書き保存SToolStripButton.Image = CType(resources.GetObject("上書き保存SToolStripButton.Image"), System.Drawing.Image)
		Me.上書き保存SToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.上書き保存SToolStripButton.Name = "上書き保存SToolStripButton"
		Me.上書き保存SToolStripButton.Size = New System.Drawing.Size(23, 22)
		Me.上書き保存SToolStripButton.Text = "上書き保存(&S)"
		AddHandler Me.上書き保存SToolStripButton.Click, AddressOf Me.上書き保存SToolStripMenuItemClick
		'
		'印刷PToolStripButton
		'
		Me.印刷PToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.印刷PToolStripButton.Image = CType(resources.GetObject("印刷PToolStripButton.Image"), System.Drawing.Image)
		Me.印刷PToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.印刷PToolStripButton.Name = "印刷PToolStripButton"
		Me.印刷PToolStripButton.Size = New System.Drawing.Size(23, 22)
		Me.印刷PToolStripButton.Text = "印刷(&P)"
		'
		'toolStripSeparator6
		'
		Me.toolStripSeparator6.Name = "toolStripSeparator6"
		Me.toolStripSeparator6.Size = New System.Drawing.Size(6, 25)
		'
		'切り取りUToolStripButton
		'
		Me.切り取りUToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.切り取りUToolStripButton.Image = CType(resources.GetObject("切り取りUToolStripButton.Image"), System.Drawing.Image)
		Me.切り取りUToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.切り取りUToolStripButton.Name = "切り取りUToolStripButton"
		Me.切り取りUToolStripButton.Size = New System.Drawing.Size(23, 22)
		Me.切り取りUToolStripButton.Text = "切り取り(&U)"
		AddHandler Me.切り取りUToolStripButton.Click, AddressOf Me.切り取りTToolStripMenuItemClick
		'
		'コピーCToolStripButton
		'
		Me.コピーCToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.コピーCToolStripButton.Image = CType(resources.GetObject("コピーCToolStripButton.Image"), System.Drawing.Image)
		Me.コピーCToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.コピーCToolStripButton.Name = "コピーCToolStripButton"
		Me.コピーCToolStripButton.Size = New System.Drawing.Size(23, 22)
		Me.コピーCToolStripButton.Text = "コピー(&C)"
		AddHandler Me.コピーCToolStripButton.Click, AddressOf Me.コピーCToolStripMenuItemClick
		'
		'貼り付けPToolStripButton
		'
		Me.貼り付けPToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.貼り付けPToolStripButton.Image = CType(resources.GetObject("貼り付けPToolStripButton.Image"), System.Drawing.Image)
		Me.貼り付けPToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.貼り付けPToolStripButton.Name = "貼り付けPToolStripButton"
		Me.貼り付けPToolStripButton.Size = New System.Drawing.Size(23, 22)
		Me.貼り付けPToolStripButton.Text = "貼り付け(&P)"
		AddHandler Me.貼り付けPToolStripButton.Click, AddressOf Me.貼り付けPToolStripMenuItemClick
		'
		'toolStripSeparator7
		'
		Me.toolStripSeparator7.Name = "toolStripSeparator7"
		Me.toolStripSeparator7.Size = New System.Drawing.Size(6, 25)
		'
		'ヘルプLToolStripButton
		'
		Me.ヘルプLToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ヘルプLToolStripButton.Image = CType(resources.GetObject("ヘルプLToolStripButton.Image"), System.Drawing.Image)
		Me.ヘルプLToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ヘルプLToolStripButton.Name = "ヘルプLToolStripButton"
		Me.ヘルプLToolStripButton.Size = New System.Drawing.Size(23, 22)
		Me.ヘルプLToolStripButton.Text = "ヘルプ(&L)"
		'
		'dencopen
		'
		Me.dencopen.AddExtension = False
		Me.dencopen.Filter = "すべてのファイル(暗号化モード)|*.*|暗号化ファイル(複合化モード)|*.aen|旧暗号化ファイル(複合化モード)|*.bne"
		Me.dencopen.Title = "開く"
		'
		'dencsave
		'
		Me.dencsave.Filter = "その他の暗号化ファイル|*.aen|すべてのファイル|*.*"
		'
		'richTextBox1
		'
		Me.richTextBox1.AcceptsTab = True
		Me.richTextBox1.AutoWordSelection = True
		Me.richTextBox1.ContextMenuStrip = Me.contextMenuStrip1
		Me.richTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.richTextBox1.EnableAutoDragDrop = True
		Me.richTextBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.richTextBox1.HideSelection = False
		Me.richTextBox1.Location = New System.Drawing.Point(0, 0)
		Me.richTextBox1.Name = "richTextBox1"
		Me.richTextBox1.Size = New System.Drawing.Size(510, 199)
		Me.richTextBox1.TabIndex = 3
		Me.richTextBox1.Text = ""
		AddHandler Me.richTextBox1.LinkClicked, AddressOf Me.RichTextBox1LinkClicked
		AddHandler Me.richTextBox1.TabStopChanged, AddressOf Me.RichTextBox1TabStopChanged
		AddHandler Me.richTextBox1.TextChanged, AddressOf Me.RichTextBox1TextChanged
		'
		'contextMenuStrip1
		'
		Me.contextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMenuItem1, Me.toolStripMenuItem2, Me.toolStripSeparator8, Me.toolStripMenuItem3, Me.toolStripMenuItem4, Me.toolStripMenuItem5, Me.削除DToolStripMenuItem, Me.toolStripSeparator9, Me.toolStripMenuItem6, Me.toolStripMenuItem7, Me.base64デコードToolStripMenuItem})
		Me.contextMenuStrip1.Name = "contextMenuStrip1"
		Me.contextMenuStrip1.Size = New System.Drawing.Size(167, 198)
		AddHandler Me.contextMenuStrip1.Opening, AddressOf Me.OpenMenus
		'
		'toolStripMenuItem1
		'
		Me.toolStripMenuItem1.Name = "toolStripMenuItem1"
		Me.toolStripMenuItem1.Size = New System.Drawing.Size(166, 22)
		Me.toolStripMenuItem1.Text = "元に戻す(&U)"
		AddHandler Me.toolStripMenuItem1.Click, AddressOf Me.元に戻すUToolStripMenuItemClick
		'
		'toolStripMenuItem2
		'
		Me.toolStripMenuItem2.Name = "toolStripMenuItem2"
		Me.toolStripMenuItem2.Size = New System.Drawing.Size(166, 22)
		Me.toolStripMenuItem2.Text = "やり直し(&R)"
		AddHandler Me.toolStripMenuItem2.Click, AddressOf Me.やり直しRToolStripMenuItemClick
		'
		'toolStripSeparator8
		'
		Me.toolStripSeparator8.Name = "toolStripSeparator8"
		Me.toolStripSeparator8.Size = New System.Drawing.Size(163, 6)
		'
		'toolStripMenuItem3
		'
		Me.toolStripMenuItem3.Image = CType(resources.GetObject("toolStripMenuItem3.Image"), System.Drawing.Image)
		Me.toolStripMenuItem3.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolStripMenuItem3.Name = "toolStripMenuItem3"
		Me.toolStripMenuItem3.Size = New System.Drawing.Size(166, 22)
		Me.toolStripMenuItem3.Text = "切り取り(&T)"
		AddHandler Me.toolStripMenuItem3.Click, AddressOf Me.切り取りTToolStripMenuItemClick
		'
		'toolStripMenuItem4
		'
		Me.toolStripMenuItem4.Image = CType(resources.GetObject("toolStripMenuItem4.Image"), System.Drawing.Image)
		Me.toolStripMenuItem4.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolStripMenuItem4.Name = "toolStripMenuItem4"
		Me.toolStripMenuItem4.Size = New System.Drawing.Size(166, 22)
		Me.toolStripMenuItem4.Text = "コピー(&C)"
		AddHandler Me.toolStripMenuItem4.Click, AddressOf Me.コピーCToolStripMenuItemClick
		'
		'toolStripMenuItem5
		'
		Me.toolStripMenuItem5.Image = CType(resources.GetObject("toolStripMenuItem5.Image"), System.Drawing.Image)
		Me.toolStripMenuItem5.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolStripMenuItem5.Name = "toolStripMenuItem5"
		Me.toolStripMenuItem5.Size = New System.Drawing.Size(166, 22)
		Me.toolStripMenuItem5.Text = "貼り付け(&P)"
		AddHandler Me.toolStripMenuItem5.Click, AddressOf Me.貼り付けPToolStripMenuItemClick
		'
		'削除DToolStripMenuItem
		'
		Me.削除DToolStripMenuItem.Name = "削除DToolStripMenuItem"
		Me.削除DToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
		Me.削除DToolStripMenuItem.Text = "削除(&D)"
		AddHandler Me.削除DToolStripMenuItem.Click, AddressOf Me.削除DToolStripMenuItemClick
		'
		'toolStripSeparator9
		'
		Me.toolStripSeparator9.Name = "toolStripSeparator9"
		Me.toolStripSeparator9.Size = New System.Drawing.Size(163, 6)
		'
		'toolStripMenuItem6
		'
		Me.toolStripMenuItem6.Name = "toolStripMenuItem6"
		Me.toolStripMenuItem6.Size = New System.Drawing.Size(166, 22)
		Me.toolStripMenuItem6.Text = "すべて選択(&A)"
		AddHandler Me.toolStripMenuItem6.Click, AddressOf Me.すべて選択AToolStripMenuItemClick
		'
		'toolStripMenuItem7
		'
		Me.toolStripMenuItem7.Name = "toolStripMenuItem7"
		Me.toolStripMenuItem7.Size = New System.Drawing.Size(163, 6)
		'
		'base64デコードToolStripMenuItem
		'
		Me.base64デコードToolStripMenuItem.Name = "base64デコードToolStripMenuItem"
		Me.base64デコードToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
		Me.base64デコードToolStripMenuItem.Text = "&Base64デコード"
		AddHandler Me.base64デコードToolStripMenuItem.Click, AddressOf Me.Base64デコードToolStripMenuItemClick
		'
		'toolStripContainer1
		'
		'
		'toolStripContainer1.BottomToolStripPanel
		'
		Me.toolStripContainer1.BottomToolStripPanel.Controls.Add(Me.statusStrip1)
		'
		'toolStripContainer1.ContentPanel
		'
		Me.toolStripContainer1.ContentPanel.AutoScroll = True
		Me.toolStripContainer1.ContentPanel.Controls.Add(Me.richTextBox1)
		Me.toolStripContainer1.ContentPanel.Controls.Add(Me.tsp1)
		Me.toolStripContainer1.ContentPanel.Size = New System.Drawing.Size(510, 199)
		Me.toolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.toolStripContainer1.Location = New System.Drawing.Point(0, 0)
		Me.toolStripContainer1.Name = "toolStripContainer1"
		Me.toolStripContainer1.Size = New System.Drawing.Size(510, 272)
		Me.toolStripContainer1.TabIndex = 4
		Me.toolStripContainer1.Text = "toolStripContainer1"
		'
		'toolStripContainer1.TopToolStripPanel
		'
		Me.toolStripContainer1.TopToolStripPanel.Controls.Add(Me.menuStrip1)
		Me.toolStripContainer1.TopToolStripPanel.Controls.Add(Me.toolStrip1)
		AddHandler Me.toolStripContainer1.QueryContinueDrag, AddressOf Me.ToolStripContainer1QueryContinueDrag
		AddHandler Me.toolStripContainer1.DragOver, AddressOf Me.ToolStripContainer1DragOver
		AddHandler Me.toolStripContainer1.DragDrop, AddressOf Me.ToolStripContainer1DragDrop
		AddHandler Me.toolStripContainer1.DragLeave, AddressOf Me.ToolStripContainer1DragLeave
		AddHandler Me.toolStripContainer1.GiveFeedback, AddressOf Me.ToolStripContainer1GiveFeedback
		AddHandler Me.toolStripContainer1.DragEnter, AddressOf Me.ToolStripContainer1DragEnter
		'
		'tsp1
		'
		Me.tsp1.Location = New System.Drawing.Point(135, 81)
		Me.tsp1.Name = "tsp1"
		Me.tsp1.Orientation = System.Windows.Forms.Orientation.Horizontal
		Me.tsp1.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
		Me.tsp1.Size = New System.Drawing.Size(264, 52)
		'
		'printDialog1
		'
		Me.printDialog1.UseEXDialog = True
		'
		'tm
		'
		Me.tm.Interval = 1
		AddHandler Me.tm.Tick, AddressOf Me.TmTick
		'
		'timer1
		'
		Me.timer1.Enabled = True
		AddHandler Me.timer1.Tick, AddressOf Me.Timer1Tick
		'
		't2
		'
		Me.t2.Interval = 1
		AddHandler Me.t2.Tick, AddressOf Me.T2Tick
		'
		'abt
		'
		AddHandler Me.abt.Tick, AddressOf Me.AbtTick
		'
		'LogOffT
		'
		Me.LogOffT.Enabled = True
		Me.LogOffT.Interval = 1000
		AddHandler Me.LogOffT.Tick, AddressOf Me.LogOffTTick
		'
		'nI1
		'
		Me.nI1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
		Me.nI1.ContextMenuStrip = Me.contextMenuStrip2
		Me.nI1.Icon = CType(resources.GetObject("nI1.Icon"), System.Drawing.Icon)
		Me.nI1.Text = "Encform DCシステム"
		'
		'contextMenuStrip2
		'
		Me.contextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.encformDOシステムを終了ToolStripMenuItem})
		Me.contextMenuStrip2.Name = "contextMenuStrip2"
		Me.contextMenuStrip2.Size = New System.Drawing.Size(248, 26)
		AddHandler Me.contextMenuStrip2.Opening, AddressOf Me.OpenMenus
		'
		'encformDOシステムを終了ToolStripMenuItem
		'
		Me.encformDOシステムを終了ToolStripMenuItem.Name = "encformDOシステムを終了ToolStripMenuItem"
		Me.encformDOシステムを終了ToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
		Me.encformDOシステムを終了ToolStripMenuItem.Text = "Encform DOシステムを終了(&E)"
		AddHandler Me.encformDOシステムを終了ToolStripMenuItem.Click, AddressOf Me.EncformDOシステムを終了ToolStripMenuItemClick
		'
		'Na
		'
		Me.Na.Icon = CType(resources.GetObject("Na.Icon"), System.Drawing.Icon)
		Me.Na.Text = "Encform"
		AddHandler Me.Na.BalloonTipClosed, AddressOf Me.NaBalloonTipClosed
		AddHandler Me.Na.BalloonTipClicked, AddressOf Me.NaBalloonTipClicked
		AddHandler Me.Na.BalloonTipShown, AddressOf Me.NaBalloonTipShown
		'
		'MainForm
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(510, 272)
		Me.Controls.Add(Me.toolStripContainer1)
		Me.KeyPreview = True
		Me.MainMenuStrip = Me.menuStrip1
		Me.Name = "MainForm"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "暗号化、複合化および単純な文章作成"
		AddHandler Load, AddressOf Me.MainFormLoad
		AddHandler Shown, AddressOf Me.MainFormShown
		AddHandler KeyUp, AddressOf Me.MainFormKeyUp
		AddHandler FormClosing, AddressOf Me.MainFormFormClosing
		AddHandler KeyDown, AddressOf Me.MainFormKeyDown
		Me.menuStrip1.ResumeLayout(False)
		Me.menuStrip1.PerformLayout()
		Me.statusStrip1.ResumeLayout(False)
		Me.statusStrip1.PerformLayout()
		Me.toolStrip1.ResumeLayout(False)
		Me.toolStrip1.PerformLayout()
		Me.contextMenuStrip1.ResumeLayout(False)
		Me.toolStripContainer1.BottomToolStripPanel.ResumeLayout(False)
		Me.toolStripContainer1.BottomToolStripPanel.PerformLayout()
		Me.toolStripContainer1.ContentPanel.ResumeLayout(False)
		Me.toolStripContainer1.ContentPanel.PerformLayout()
		Me.toolStripContainer1.TopToolStripPanel.ResumeLayout(False)
		Me.toolStripContainer1.TopToolStripPanel.PerformLayout()
		Me.toolStripContainer1.ResumeLayout(False)
		Me.toolStripContainer1.PerformLayout()
		Me.contextMenuStrip2.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
End Class
