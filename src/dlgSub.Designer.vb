Partial Class dlgSub
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnRet As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnVersion As System.Windows.Forms.Button
    Friend WithEvents lblItemID As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker0 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkUpdate_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUpdate_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUpdate_2 As System.Windows.Forms.CheckBox
    Friend WithEvents optAwase_0 As System.Windows.Forms.RadioButton
    Friend WithEvents optAwase_1 As System.Windows.Forms.RadioButton
    Friend WithEvents boxProperty As System.Windows.Forms.GroupBox
    Friend WithEvents chkProperty As System.Windows.Forms.CheckBox
    Friend WithEvents chkReadOnly As System.Windows.Forms.CheckBox
    Friend WithEvents chkArchive As System.Windows.Forms.CheckBox
    Friend WithEvents chkSystem As System.Windows.Forms.CheckBox
    Friend WithEvents chkHidden As System.Windows.Forms.CheckBox
    Friend WithEvents btnToday0 As System.Windows.Forms.Button
    Friend WithEvents btnToday1 As System.Windows.Forms.Button
    Friend WithEvents btnToday2 As System.Windows.Forms.Button
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents pctHelp As System.Windows.Forms.PictureBox
    Friend WithEvents pctHelp1 As System.Windows.Forms.PictureBox
    Friend WithEvents pctHelp0 As System.Windows.Forms.PictureBox
    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mItemTopic As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dlgSub))
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.DateTimePicker0 = New System.Windows.Forms.DateTimePicker
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnRet = New System.Windows.Forms.Button
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnVersion = New System.Windows.Forms.Button
        Me.lblItemID = New System.Windows.Forms.Label
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker5 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker
        Me.chkUpdate_0 = New System.Windows.Forms.CheckBox
        Me.chkUpdate_1 = New System.Windows.Forms.CheckBox
        Me.chkUpdate_2 = New System.Windows.Forms.CheckBox
        Me.optAwase_0 = New System.Windows.Forms.RadioButton
        Me.optAwase_1 = New System.Windows.Forms.RadioButton
        Me.boxProperty = New System.Windows.Forms.GroupBox
        Me.chkReadOnly = New System.Windows.Forms.CheckBox
        Me.chkHidden = New System.Windows.Forms.CheckBox
        Me.chkSystem = New System.Windows.Forms.CheckBox
        Me.chkArchive = New System.Windows.Forms.CheckBox
        Me.chkProperty = New System.Windows.Forms.CheckBox
        Me.btnToday0 = New System.Windows.Forms.Button
        Me.btnToday1 = New System.Windows.Forms.Button
        Me.btnToday2 = New System.Windows.Forms.Button
        Me.lblPath = New System.Windows.Forms.Label
        Me.pctHelp = New System.Windows.Forms.PictureBox
        Me.pctHelp1 = New System.Windows.Forms.PictureBox
        Me.pctHelp0 = New System.Windows.Forms.PictureBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mItemTopic = New System.Windows.Forms.MenuItem
        Me.boxProperty.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtFileName
        '
        Me.txtFileName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtFileName.Location = New System.Drawing.Point(88, 20)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(252, 19)
        Me.txtFileName.TabIndex = 1
        Me.txtFileName.Text = ""
        '
        'DateTimePicker0
        '
        Me.DateTimePicker0.CustomFormat = "yyyy/MM/dd HH:mm:ss"
        Me.DateTimePicker0.Enabled = False
        Me.DateTimePicker0.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker0.Location = New System.Drawing.Point(116, 48)
        Me.DateTimePicker0.Name = "DateTimePicker0"
        Me.DateTimePicker0.ShowUpDown = True
        Me.DateTimePicker0.Size = New System.Drawing.Size(156, 19)
        Me.DateTimePicker0.TabIndex = 3
        Me.DateTimePicker0.TabStop = False
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(408, 264)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 24)
        Me.btnCancel.TabIndex = 26
        Me.btnCancel.Text = "キャンセル(&C)"
        '
        'btnRet
        '
        Me.btnRet.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRet.Location = New System.Drawing.Point(304, 264)
        Me.btnRet.Name = "btnRet"
        Me.btnRet.Size = New System.Drawing.Size(96, 24)
        Me.btnRet.TabIndex = 25
        Me.btnRet.Text = "実行(&R)"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy/MM/dd HH:mm:ss"
        Me.DateTimePicker1.Enabled = False
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(116, 72)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(156, 19)
        Me.DateTimePicker1.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ファイル名(&N)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnVersion
        '
        Me.btnVersion.Enabled = False
        Me.btnVersion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVersion.Location = New System.Drawing.Point(16, 228)
        Me.btnVersion.Name = "btnVersion"
        Me.btnVersion.Size = New System.Drawing.Size(324, 24)
        Me.btnVersion.TabIndex = 22
        Me.btnVersion.Text = "実行ファイルはバージョン番号を更新時刻にする(&V)"
        '
        'lblItemID
        '
        Me.lblItemID.Location = New System.Drawing.Point(28, 276)
        Me.lblItemID.Name = "lblItemID"
        Me.lblItemID.Size = New System.Drawing.Size(20, 24)
        Me.lblItemID.TabIndex = 27
        Me.lblItemID.Text = "0"
        Me.lblItemID.Visible = False
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "yyyy/MM/dd HH:mm:ss"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(116, 124)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.ShowUpDown = True
        Me.DateTimePicker3.Size = New System.Drawing.Size(156, 19)
        Me.DateTimePicker3.TabIndex = 12
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "yyyy/MM/dd HH:mm:ss"
        Me.DateTimePicker2.Enabled = False
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(116, 100)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(156, 19)
        Me.DateTimePicker2.TabIndex = 9
        Me.DateTimePicker2.TabStop = False
        '
        'DateTimePicker5
        '
        Me.DateTimePicker5.CustomFormat = "yyyy/MM/dd HH:mm:ss"
        Me.DateTimePicker5.Enabled = False
        Me.DateTimePicker5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker5.Location = New System.Drawing.Point(116, 176)
        Me.DateTimePicker5.Name = "DateTimePicker5"
        Me.DateTimePicker5.ShowUpDown = True
        Me.DateTimePicker5.Size = New System.Drawing.Size(156, 19)
        Me.DateTimePicker5.TabIndex = 18
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.CustomFormat = "yyyy/MM/dd HH:mm:ss"
        Me.DateTimePicker4.Enabled = False
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker4.Location = New System.Drawing.Point(116, 152)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.ShowUpDown = True
        Me.DateTimePicker4.Size = New System.Drawing.Size(156, 19)
        Me.DateTimePicker4.TabIndex = 15
        Me.DateTimePicker4.TabStop = False
        '
        'chkUpdate_0
        '
        Me.chkUpdate_0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUpdate_0.Location = New System.Drawing.Point(16, 60)
        Me.chkUpdate_0.Name = "chkUpdate_0"
        Me.chkUpdate_0.Size = New System.Drawing.Size(96, 19)
        Me.chkUpdate_0.TabIndex = 5
        Me.chkUpdate_0.Text = "作成日時(&T)"
        '
        'chkUpdate_1
        '
        Me.chkUpdate_1.Checked = True
        Me.chkUpdate_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUpdate_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUpdate_1.Location = New System.Drawing.Point(16, 112)
        Me.chkUpdate_1.Name = "chkUpdate_1"
        Me.chkUpdate_1.Size = New System.Drawing.Size(96, 19)
        Me.chkUpdate_1.TabIndex = 11
        Me.chkUpdate_1.Text = "更新日時(&W)"
        '
        'chkUpdate_2
        '
        Me.chkUpdate_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUpdate_2.Location = New System.Drawing.Point(16, 164)
        Me.chkUpdate_2.Name = "chkUpdate_2"
        Me.chkUpdate_2.Size = New System.Drawing.Size(96, 19)
        Me.chkUpdate_2.TabIndex = 17
        Me.chkUpdate_2.Text = "アクセス日時(&L)"
        '
        'optAwase_0
        '
        Me.optAwase_0.Checked = True
        Me.optAwase_0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optAwase_0.Location = New System.Drawing.Point(16, 204)
        Me.optAwase_0.Name = "optAwase_0"
        Me.optAwase_0.Size = New System.Drawing.Size(124, 19)
        Me.optAwase_0.TabIndex = 20
        Me.optAwase_0.TabStop = True
        Me.optAwase_0.Text = "日時を合わせない"
        '
        'optAwase_1
        '
        Me.optAwase_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optAwase_1.Location = New System.Drawing.Point(152, 204)
        Me.optAwase_1.Name = "optAwase_1"
        Me.optAwase_1.Size = New System.Drawing.Size(144, 19)
        Me.optAwase_1.TabIndex = 21
        Me.optAwase_1.Text = "更新日時に合わせる"
        '
        'boxProperty
        '
        Me.boxProperty.Controls.Add(Me.chkReadOnly)
        Me.boxProperty.Controls.Add(Me.chkHidden)
        Me.boxProperty.Controls.Add(Me.chkSystem)
        Me.boxProperty.Controls.Add(Me.chkArchive)
        Me.boxProperty.Enabled = False
        Me.boxProperty.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.boxProperty.Location = New System.Drawing.Point(356, 44)
        Me.boxProperty.Name = "boxProperty"
        Me.boxProperty.Size = New System.Drawing.Size(152, 152)
        Me.boxProperty.TabIndex = 24
        Me.boxProperty.TabStop = False
        '
        'chkReadOnly
        '
        Me.chkReadOnly.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkReadOnly.Location = New System.Drawing.Point(12, 20)
        Me.chkReadOnly.Name = "chkReadOnly"
        Me.chkReadOnly.Size = New System.Drawing.Size(120, 19)
        Me.chkReadOnly.TabIndex = 0
        Me.chkReadOnly.Text = "読み取り専用(&R)"
        '
        'chkHidden
        '
        Me.chkHidden.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHidden.Location = New System.Drawing.Point(12, 116)
        Me.chkHidden.Name = "chkHidden"
        Me.chkHidden.Size = New System.Drawing.Size(120, 19)
        Me.chkHidden.TabIndex = 3
        Me.chkHidden.Text = "隠しファイル(&H)"
        '
        'chkSystem
        '
        Me.chkSystem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSystem.Location = New System.Drawing.Point(12, 84)
        Me.chkSystem.Name = "chkSystem"
        Me.chkSystem.Size = New System.Drawing.Size(120, 19)
        Me.chkSystem.TabIndex = 2
        Me.chkSystem.Text = "システムファイル(&S)"
        '
        'chkArchive
        '
        Me.chkArchive.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkArchive.Location = New System.Drawing.Point(12, 52)
        Me.chkArchive.Name = "chkArchive"
        Me.chkArchive.Size = New System.Drawing.Size(120, 19)
        Me.chkArchive.TabIndex = 1
        Me.chkArchive.Text = "アーカイブ(&A)"
        '
        'chkProperty
        '
        Me.chkProperty.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkProperty.Location = New System.Drawing.Point(368, 20)
        Me.chkProperty.Name = "chkProperty"
        Me.chkProperty.Size = New System.Drawing.Size(120, 19)
        Me.chkProperty.TabIndex = 23
        Me.chkProperty.Text = "属性を変更する(&P)"
        '
        'btnToday0
        '
        Me.btnToday0.Enabled = False
        Me.btnToday0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnToday0.Location = New System.Drawing.Point(276, 72)
        Me.btnToday0.Name = "btnToday0"
        Me.btnToday0.Size = New System.Drawing.Size(64, 20)
        Me.btnToday0.TabIndex = 7
        Me.btnToday0.Tag = "0"
        Me.btnToday0.Text = "現在時"
        '
        'btnToday1
        '
        Me.btnToday1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnToday1.Location = New System.Drawing.Point(276, 124)
        Me.btnToday1.Name = "btnToday1"
        Me.btnToday1.Size = New System.Drawing.Size(64, 20)
        Me.btnToday1.TabIndex = 13
        Me.btnToday1.Tag = "1"
        Me.btnToday1.Text = "現在時"
        '
        'btnToday2
        '
        Me.btnToday2.Enabled = False
        Me.btnToday2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnToday2.Location = New System.Drawing.Point(276, 176)
        Me.btnToday2.Name = "btnToday2"
        Me.btnToday2.Size = New System.Drawing.Size(64, 20)
        Me.btnToday2.TabIndex = 19
        Me.btnToday2.Tag = "2"
        Me.btnToday2.Text = "現在時"
        '
        'lblPath
        '
        Me.lblPath.Location = New System.Drawing.Point(76, 272)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(24, 16)
        Me.lblPath.TabIndex = 28
        Me.lblPath.Visible = False
        '
        'pctHelp
        '
        Me.pctHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pctHelp.Location = New System.Drawing.Point(484, 228)
        Me.pctHelp.Name = "pctHelp"
        Me.pctHelp.Size = New System.Drawing.Size(19, 20)
        Me.pctHelp.TabIndex = 568
        Me.pctHelp.TabStop = False
        '
        'pctHelp1
        '
        Me.pctHelp1.Image = CType(resources.GetObject("pctHelp1.Image"), System.Drawing.Image)
        Me.pctHelp1.Location = New System.Drawing.Point(484, 228)
        Me.pctHelp1.Name = "pctHelp1"
        Me.pctHelp1.Size = New System.Drawing.Size(20, 20)
        Me.pctHelp1.TabIndex = 570
        Me.pctHelp1.TabStop = False
        Me.pctHelp1.Visible = False
        '
        'pctHelp0
        '
        Me.pctHelp0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pctHelp0.Image = CType(resources.GetObject("pctHelp0.Image"), System.Drawing.Image)
        Me.pctHelp0.Location = New System.Drawing.Point(484, 228)
        Me.pctHelp0.Name = "pctHelp0"
        Me.pctHelp0.Size = New System.Drawing.Size(20, 20)
        Me.pctHelp0.TabIndex = 569
        Me.pctHelp0.TabStop = False
        Me.pctHelp0.Visible = False
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp})
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 0
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItemTopic})
        Me.mnuHelp.Text = "ヘルプ(&H)"
        Me.mnuHelp.Visible = False
        '
        'mItemTopic
        '
        Me.mItemTopic.Index = 0
        Me.mItemTopic.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mItemTopic.Text = "ヘルプトピック(&H)"
        '
        'dlgSub
        '
        Me.AcceptButton = Me.btnRet
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(526, 299)
        Me.Controls.Add(Me.pctHelp)
        Me.Controls.Add(Me.pctHelp1)
        Me.Controls.Add(Me.pctHelp0)
        Me.Controls.Add(Me.lblPath)
        Me.Controls.Add(Me.btnToday2)
        Me.Controls.Add(Me.btnToday1)
        Me.Controls.Add(Me.btnToday0)
        Me.Controls.Add(Me.chkProperty)
        Me.Controls.Add(Me.boxProperty)
        Me.Controls.Add(Me.optAwase_0)
        Me.Controls.Add(Me.chkUpdate_1)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.optAwase_1)
        Me.Controls.Add(Me.chkUpdate_2)
        Me.Controls.Add(Me.chkUpdate_0)
        Me.Controls.Add(Me.DateTimePicker5)
        Me.Controls.Add(Me.DateTimePicker4)
        Me.Controls.Add(Me.DateTimePicker3)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.lblItemID)
        Me.Controls.Add(Me.btnVersion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnRet)
        Me.Controls.Add(Me.DateTimePicker0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "dlgSub"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.boxProperty.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
