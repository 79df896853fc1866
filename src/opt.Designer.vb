Partial Class opt
	Inherits System.Windows.Forms.Form
	Private components As System.ComponentModel.IContainer
	Private label1 As System.Windows.Forms.Label
	Private Th As System.Windows.Forms.ComboBox
	Private label2 As System.Windows.Forms.Label
	Private bkan As System.Windows.Forms.NumericUpDown
	Private label3 As System.Windows.Forms.Label
	Private rndw As System.Windows.Forms.NumericUpDown
	Private label4 As System.Windows.Forms.Label
	Private zerw As System.Windows.Forms.NumericUpDown
	Private label5 As System.Windows.Forms.Label
	Private lotime As System.Windows.Forms.NumericUpDown
	Private label6 As System.Windows.Forms.Label
	Private FontName As System.Windows.Forms.TextBox
	Private label7 As System.Windows.Forms.Label
	Private FontSize As System.Windows.Forms.NumericUpDown
	Private label8 As System.Windows.Forms.Label
	Private AKouka As System.Windows.Forms.ComboBox
	Private abak As System.Windows.Forms.CheckBox
	Private edB As System.Windows.Forms.CheckBox
	Private useDO As System.Windows.Forms.CheckBox
	Private useAn As System.Windows.Forms.CheckBox
	Private useN As System.Windows.Forms.CheckBox
	Private alon As System.Windows.Forms.CheckBox
	Private button1 As System.Windows.Forms.Button
	Private button2 As System.Windows.Forms.Button

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private Sub InitializeComponent()
		Me.label1 = New System.Windows.Forms.Label()
		Me.Th = New System.Windows.Forms.ComboBox()
		Me.label2 = New System.Windows.Forms.Label()
		Me.bkan = New System.Windows.Forms.NumericUpDown()
		Me.label3 = New System.Windows.Forms.Label()
		Me.rndw = New System.Windows.Forms.NumericUpDown()
		Me.label4 = New System.Windows.Forms.Label()
		Me.zerw = New System.Windows.Forms.NumericUpDown()
		Me.label5 = New System.Windows.Forms.Label()
		Me.lotime = New System.Windows.Forms.NumericUpDown()
		Me.label6 = New System.Windows.Forms.Label()
		Me.FontName = New System.Windows.Forms.TextBox()
		Me.label7 = New System.Windows.Forms.Label()
		Me.FontSize = New System.Windows.Forms.NumericUpDown()
		Me.label8 = New System.Windows.Forms.Label()
		Me.AKouka = New System.Windows.Forms.ComboBox()
		Me.abak = New System.Windows.Forms.CheckBox()
		Me.edB = New System.Windows.Forms.CheckBox()
		Me.useDO = New System.Windows.Forms.CheckBox()
		Me.useAn = New System.Windows.Forms.CheckBox()
		Me.useN = New System.Windows.Forms.CheckBox()
		Me.alon = New System.Windows.Forms.CheckBox()
		Me.button1 = New System.Windows.Forms.Button()
		Me.button2 = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'label1
		'
		Me.label1.Location = New System.Drawing.Point(12, 16)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(200, 16)
		Me.label1.Text = "テーマ"
		'
		'Th
		'
		Me.Th.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Th.Items.AddRange(New Object() {"プロフェッショナル (ビジュアルスタイルあり)", "プロフェッショナル (ビジュアルスタイルなし)", "システム (ビジュアルスタイルあり)", "システム (ビジュアルスタイルなし)"})
		Me.Th.Location = New System.Drawing.Point(218, 12)
		Me.Th.Name = "Th"
		Me.Th.Size = New System.Drawing.Size(170, 19)
		Me.Th.TabIndex = 0
		'
		'label2
		'
		Me.label2.Location = New System.Drawing.Point(12, 43)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(200, 16)
		Me.label2.Text = "自動バックアップの間隔 (ミリ秒、0で無効)"
		'
		'bkan
		'
		Me.bkan.Location = New System.Drawing.Point(218, 39)
		Me.bkan.Maximum = New Decimal(3600000)
		Me.bkan.Name = "bkan"
		Me.bkan.Size = New System.Drawing.Size(170, 19)
		Me.bkan.TabIndex = 1
		'
		'label3
		'
		Me.label3.Location = New System.Drawing.Point(12, 70)
		Me.label3.Name = "label3"
		Me.label3.Size = New System.Drawing.Size(200, 16)
		Me.label3.Text = "完全削除のランダム書き込み回数"
		'
		'rndw
		'
		Me.rndw.Location = New System.Drawing.Point(218, 66)
		Me.rndw.Maximum = New Decimal(100)
		Me.rndw.Name = "rndw"
		Me.rndw.Size = New System.Drawing.Size(170, 19)
		Me.rndw.TabIndex = 2
		'
		'label4
		'
		Me.label4.Location = New System.Drawing.Point(12, 97)
		Me.label4.Name = "label4"
		Me.label4.Size = New System.Drawing.Size(200, 16)
		Me.label4.Text = "完全削除の0書き込み回数"
		'
		'zerw
		'
		Me.zerw.Location = New System.Drawing.Point(218, 93)
		Me.zerw.Maximum = New Decimal(100)
		Me.zerw.Name = "zerw"
		Me.zerw.Size = New System.Drawing.Size(170, 19)
		Me.zerw.TabIndex = 3
		'
		'label5
		'
		Me.label5.Location = New System.Drawing.Point(12, 124)
		Me.label5.Name = "label5"
		Me.label5.Size = New System.Drawing.Size(200, 16)
		Me.label5.Text = "自動ログアウトまでの時間 (秒)"
		'
		'lotime
		'
		Me.lotime.Location = New System.Drawing.Point(218, 120)
		Me.lotime.Maximum = New Decimal(86400)
		Me.lotime.Minimum = New Decimal(1)
		Me.lotime.Name = "lotime"
		Me.lotime.Size = New System.Drawing.Size(170, 19)
		Me.lotime.TabIndex = 4
		'
		'label6
		'
		Me.label6.Location = New System.Drawing.Point(12, 151)
		Me.label6.Name = "label6"
		Me.label6.Size = New System.Drawing.Size(200, 16)
		Me.label6.Text = "フォント名"
		'
		'FontName
		'
		Me.FontName.Location = New System.Drawing.Point(218, 147)
		Me.FontName.Name = "FontName"
		Me.FontName.Size = New System.Drawing.Size(170, 19)
		Me.FontName.TabIndex = 5
		'
		'label7
		'
		Me.label7.Location = New System.Drawing.Point(12, 178)
		Me.label7.Name = "label7"
		Me.label7.Size = New System.Drawing.Size(200, 16)
		Me.label7.Text = "フォントサイズ"
		'
		'FontSize
		'
		Me.FontSize.DecimalPlaces = 2
		Me.FontSize.Location = New System.Drawing.Point(218, 174)
		Me.FontSize.Maximum = New Decimal(100)
		Me.FontSize.Minimum = New Decimal(1)
		Me.FontSize.Name = "FontSize"
		Me.FontSize.Size = New System.Drawing.Size(170, 19)
		Me.FontSize.TabIndex = 6
		'
		'label8
		'
		Me.label8.Location = New System.Drawing.Point(12, 205)
		Me.label8.Name = "label8"
		Me.label8.Size = New System.Drawing.Size(200, 16)
		Me.label8.Text = "メニューの効果"
		'
		'AKouka
		'
		Me.AKouka.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.AKouka.Items.AddRange(New Object() {"スライド", "フェード", "中央から展開"})
		Me.AKouka.Location = New System.Drawing.Point(218, 201)
		Me.AKouka.Name = "AKouka"
		Me.AKouka.Size = New System.Drawing.Size(170, 19)
		Me.AKouka.TabIndex = 7
		'
		'abak
		'
		Me.abak.Location = New System.Drawing.Point(12, 232)
		Me.abak.Name = "abak"
		Me.abak.Size = New System.Drawing.Size(376, 20)
		Me.abak.TabIndex = 8
		Me.abak.Text = "自動バックアップを行う"
		'
		'edB
		'
		Me.edB.Location = New System.Drawing.Point(12, 256)
		Me.edB.Name = "edB"
		Me.edB.Size = New System.Drawing.Size(376, 20)
		Me.edB.TabIndex = 9
		Me.edB.Text = "編集するたびにバックアップする"
		'
		'useDO
		'
		Me.useDO.Location = New System.Drawing.Point(12, 280)
		Me.useDO.Name = "useDO"
		Me.useDO.Size = New System.Drawing.Size(376, 20)
		Me.useDO.TabIndex = 10
		Me.useDO.Text = "DOシステムを使用する"
		'
		'useAn
		'
		Me.useAn.Location = New System.Drawing.Point(12, 304)
		Me.useAn.Name = "useAn"
		Me.useAn.Size = New System.Drawing.Size(376, 20)
		Me.useAn.TabIndex = 11
		Me.useAn.Text = "メニューのアニメーションを使用する"
		'
		'useN
		'
		Me.useN.Location = New System.Drawing.Point(12, 328)
		Me.useN.Name = "useN"
		Me.useN.Size = New System.Drawing.Size(376, 20)
		Me.useN.TabIndex = 12
		Me.useN.Text = "メニューのアニメーションを非同期で行う"
		'
		'alon
		'
		Me.alon.Location = New System.Drawing.Point(12, 352)
		Me.alon.Name = "alon"
		Me.alon.Size = New System.Drawing.Size(376, 20)
		Me.alon.TabIndex = 13
		Me.alon.Text = "Altキーで隠したメニューバーを一時表示する"
		'
		'button1
		'
		Me.button1.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.button1.Location = New System.Drawing.Point(232, 384)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(75, 23)
		Me.button1.TabIndex = 14
		Me.button1.Text = "OK"
		AddHandler Me.button1.Click, AddressOf Me.Button1Click
		'
		'button2
		'
		Me.button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.button2.Location = New System.Drawing.Point(313, 384)
		Me.button2.Name = "button2"
		Me.button2.Size = New System.Drawing.Size(75, 23)
		Me.button2.TabIndex = 15
		Me.button2.Text = "キャンセル"
		'
		'opt
		'
		Me.AcceptButton = Me.button1
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.button2
		Me.ClientSize = New System.Drawing.Size(400, 419)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.Th)
		Me.Controls.Add(Me.label2)
		Me.Controls.Add(Me.bkan)
		Me.Controls.Add(Me.label3)
		Me.Controls.Add(Me.rndw)
		Me.Controls.Add(Me.label4)
		Me.Controls.Add(Me.zerw)
		Me.Controls.Add(Me.label5)
		Me.Controls.Add(Me.lotime)
		Me.Controls.Add(Me.label6)
		Me.Controls.Add(Me.FontName)
		Me.Controls.Add(Me.label7)
		Me.Controls.Add(Me.FontSize)
		Me.Controls.Add(Me.label8)
		Me.Controls.Add(Me.AKouka)
		Me.Controls.Add(Me.abak)
		Me.Controls.Add(Me.edB)
		Me.Controls.Add(Me.useDO)
		Me.Controls.Add(Me.useAn)
		Me.Controls.Add(Me.useN)
		Me.Controls.Add(Me.alon)
		Me.Controls.Add(Me.button1)
		Me.Controls.Add(Me.button2)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "opt"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "設定"
		AddHandler Me.VisibleChanged, AddressOf Me.OptVisibleChanged
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
End Class
