Option Strict Off
Option Explicit On 

Imports System
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Diagnostics


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

	
	
#Region " Windows フォーム デザイナで生成されたコード "
	
	'Windows フォーム デザイナで必要です。

	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更してください。
	'コード エディタは使用しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnRet = New System.Windows.Forms.Button
        Me.btnAll = New System.Windows.Forms.Button
        Me.btnReset = New System.Windows.Forms.Button
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mConItemFolderOpen = New System.Windows.Forms.MenuItem
        Me.mConItemRefresh = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mConItemEdit = New System.Windows.Forms.MenuItem
        Me.mConItemKeyFile = New System.Windows.Forms.MenuItem
        Me.mItemCopyName = New System.Windows.Forms.MenuItem
        Me.mItemCopyPath = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mItemFileOpen = New System.Windows.Forms.MenuItem
        Me.btnPath = New System.Windows.Forms.Button
        Me.cmbMask = New System.Windows.Forms.ComboBox
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.sbFiles = New System.Windows.Forms.StatusBarPanel
        Me.sbMode = New System.Windows.Forms.StatusBarPanel
        Me.sbFilter1 = New System.Windows.Forms.StatusBarPanel
        Me.sbProp = New System.Windows.Forms.StatusBarPanel
        Me.sbEscapeExt0 = New System.Windows.Forms.StatusBarPanel
        Me.sbEscapeExt1 = New System.Windows.Forms.StatusBarPanel
        Me.chkUseVersion = New System.Windows.Forms.CheckBox
        Me.lblPathMask = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mItemOpenFolder = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mItemRefresh = New System.Windows.Forms.MenuItem
        Me.mItemAllSelect = New System.Windows.Forms.MenuItem
        Me.mItemReset = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.mItemClose = New System.Windows.Forms.MenuItem
        Me.mnuOption = New System.Windows.Forms.MenuItem
        Me.mItemSetWidth = New System.Windows.Forms.MenuItem
        Me.mItemPos = New System.Windows.Forms.MenuItem
        Me.mItemDeleteHistory = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mItemOption = New System.Windows.Forms.MenuItem
        Me.mnuWindow = New System.Windows.Forms.MenuItem
        Me.mItemWindow = New System.Windows.Forms.MenuItem
        Me.mItemWindwOrg = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mItemHelp = New System.Windows.Forms.MenuItem
        Me.mItemTopic = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mItemAbout = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.optThisTime = New System.Windows.Forms.RadioButton
        Me.optFromFile = New System.Windows.Forms.RadioButton
        Me.optAwase_0 = New System.Windows.Forms.RadioButton
        Me.optAwase_1 = New System.Windows.Forms.RadioButton
        Me.box_4 = New System.Windows.Forms.GroupBox
        Me.cmbTimeSpan = New System.Windows.Forms.ComboBox
        Me.chkTimeSpan = New System.Windows.Forms.CheckBox
        Me.TimeTo = New System.Windows.Forms.DateTimePicker
        Me.TimeFrom = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.box_3 = New System.Windows.Forms.GroupBox
        Me.chkBefore = New System.Windows.Forms.CheckBox
        Me.chkAfter = New System.Windows.Forms.CheckBox
        Me.chkKikan = New System.Windows.Forms.CheckBox
        Me.DateTo = New System.Windows.Forms.DateTimePicker
        Me.DateFrom = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkExtSave = New System.Windows.Forms.CheckBox
        Me.chkSubFolder = New System.Windows.Forms.CheckBox
        Me.chkFilterSave = New System.Windows.Forms.CheckBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.cmbPath = New System.Windows.Forms.ComboBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabDay = New System.Windows.Forms.TabPage
        Me.box_0 = New System.Windows.Forms.GroupBox
        Me.box_1 = New System.Windows.Forms.GroupBox
        Me.chkIdt_2 = New System.Windows.Forms.CheckBox
        Me.chkIdt_1 = New System.Windows.Forms.CheckBox
        Me.chkIdt_0 = New System.Windows.Forms.CheckBox
        Me.dateNewTime_2 = New System.Windows.Forms.DateTimePicker
        Me.dateNewTime_0 = New System.Windows.Forms.DateTimePicker
        Me.dateNewTime_1 = New System.Windows.Forms.DateTimePicker
        Me.tabShift = New System.Windows.Forms.TabPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.UpDownS = New System.Windows.Forms.DomainUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.UpDownMn = New System.Windows.Forms.DomainUpDown
        Me.chkUpdate_2 = New System.Windows.Forms.CheckBox
        Me.chkUpdate_1 = New System.Windows.Forms.CheckBox
        Me.chkUpdate_0 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.UpDownD = New System.Windows.Forms.DomainUpDown
        Me.UpDownM = New System.Windows.Forms.DomainUpDown
        Me.UpDownY = New System.Windows.Forms.DomainUpDown
        Me.UpDownH = New System.Windows.Forms.DomainUpDown
        Me.tabFilter = New System.Windows.Forms.TabPage
        Me.box_2 = New System.Windows.Forms.GroupBox
        Me.chkDay = New System.Windows.Forms.CheckBox
        Me.DateFilter_Day = New System.Windows.Forms.DateTimePicker
        Me.tabProperty = New System.Windows.Forms.TabPage
        Me.boxProp_3 = New System.Windows.Forms.GroupBox
        Me.chkHidden_off = New System.Windows.Forms.RadioButton
        Me.chkHidden = New System.Windows.Forms.RadioButton
        Me.chkProp_3 = New System.Windows.Forms.CheckBox
        Me.boxProp_2 = New System.Windows.Forms.GroupBox
        Me.chkSystem_off = New System.Windows.Forms.RadioButton
        Me.chkSystem = New System.Windows.Forms.RadioButton
        Me.chkProp_2 = New System.Windows.Forms.CheckBox
        Me.boxProp_1 = New System.Windows.Forms.GroupBox
        Me.chkArchive_off = New System.Windows.Forms.RadioButton
        Me.chkArchive = New System.Windows.Forms.RadioButton
        Me.chkProp_1 = New System.Windows.Forms.CheckBox
        Me.boxProp_0 = New System.Windows.Forms.GroupBox
        Me.chkReadOnly_off = New System.Windows.Forms.RadioButton
        Me.chkReadOnly = New System.Windows.Forms.RadioButton
        Me.chkProp_0 = New System.Windows.Forms.CheckBox
        Me.chkProperty = New System.Windows.Forms.CheckBox
        Me.tabExt = New System.Windows.Forms.TabPage
        Me.Label29 = New System.Windows.Forms.Label
        Me.chkExt_11 = New System.Windows.Forms.CheckBox
        Me.chkExt_10 = New System.Windows.Forms.CheckBox
        Me.chkExt_9 = New System.Windows.Forms.CheckBox
        Me.chkExt_8 = New System.Windows.Forms.CheckBox
        Me.chkExt_7 = New System.Windows.Forms.CheckBox
        Me.chkExt_6 = New System.Windows.Forms.CheckBox
        Me.chkExt_5 = New System.Windows.Forms.CheckBox
        Me.chkExt_4 = New System.Windows.Forms.CheckBox
        Me.chkExt_3 = New System.Windows.Forms.CheckBox
        Me.chkExt_2 = New System.Windows.Forms.CheckBox
        Me.chkExt_1 = New System.Windows.Forms.CheckBox
        Me.chkExt_0 = New System.Windows.Forms.CheckBox
        Me.pctHelp = New System.Windows.Forms.PictureBox
        Me.pctHelp1 = New System.Windows.Forms.PictureBox
        Me.pctHelp0 = New System.Windows.Forms.PictureBox
        CType(Me.sbFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbFilter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbProp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbEscapeExt0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbEscapeExt1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.box_4.SuspendLayout()
        Me.box_3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabDay.SuspendLayout()
        Me.box_0.SuspendLayout()
        Me.box_1.SuspendLayout()
        Me.tabShift.SuspendLayout()
        Me.tabFilter.SuspendLayout()
        Me.box_2.SuspendLayout()
        Me.tabProperty.SuspendLayout()
        Me.boxProp_3.SuspendLayout()
        Me.boxProp_2.SuspendLayout()
        Me.boxProp_1.SuspendLayout()
        Me.boxProp_0.SuspendLayout()
        Me.tabExt.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(484, 412)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 24)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "終了(&X)"
        '
        'btnRet
        '
        Me.btnRet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRet.Enabled = False
        Me.btnRet.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRet.Location = New System.Drawing.Point(380, 412)
        Me.btnRet.Name = "btnRet"
        Me.btnRet.Size = New System.Drawing.Size(96, 24)
        Me.btnRet.TabIndex = 12
        Me.btnRet.Text = "実行(&A)"
        Me.ToolTip1.SetToolTip(Me.btnRet, "選択しているファイルのタイムスタンプを変更")
        '
        'btnAll
        '
        Me.btnAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAll.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAll.Location = New System.Drawing.Point(12, 412)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(68, 24)
        Me.btnAll.TabIndex = 9
        Me.btnAll.Text = "全て選択"
        Me.ToolTip1.SetToolTip(Me.btnAll, "ファイルを全て選択")
        '
        'btnReset
        '
        Me.btnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnReset.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReset.Location = New System.Drawing.Point(88, 412)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(68, 24)
        Me.btnReset.TabIndex = 10
        Me.btnReset.Text = "全て解除"
        Me.ToolTip1.SetToolTip(Me.btnReset, "全ての選択を解除")
        '
        'ListView1
        '
        Me.ListView1.AllowDrop = True
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.ContextMenu = Me.ContextMenu1
        Me.ListView1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(12, 36)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(568, 192)
        Me.ListView1.TabIndex = 2
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mConItemFolderOpen, Me.mConItemRefresh, Me.MenuItem3, Me.mConItemEdit, Me.mConItemKeyFile, Me.mItemCopyName, Me.mItemCopyPath, Me.MenuItem1, Me.mItemFileOpen})
        '
        'mConItemFolderOpen
        '
        Me.mConItemFolderOpen.Index = 0
        Me.mConItemFolderOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mConItemFolderOpen.Text = "フォルダを開く(&O)..."
        '
        'mConItemRefresh
        '
        Me.mConItemRefresh.Index = 1
        Me.mConItemRefresh.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.mConItemRefresh.Text = "ファイルリストの更新(&R)"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'mConItemEdit
        '
        Me.mConItemEdit.DefaultItem = True
        Me.mConItemEdit.Enabled = False
        Me.mConItemEdit.Index = 3
        Me.mConItemEdit.Text = "このファイルのタイムスタンプ・属性を変更(&T)..."
        '
        'mConItemKeyFile
        '
        Me.mConItemKeyFile.Enabled = False
        Me.mConItemKeyFile.Index = 4
        Me.mConItemKeyFile.Text = "このファイルの日時を変更日時にする(&D)"
        '
        'mItemCopyName
        '
        Me.mItemCopyName.Enabled = False
        Me.mItemCopyName.Index = 5
        Me.mItemCopyName.Text = "ファイル名をコピー(&C)"
        '
        'mItemCopyPath
        '
        Me.mItemCopyPath.Enabled = False
        Me.mItemCopyPath.Index = 6
        Me.mItemCopyPath.Text = "フルパスをコピー(&P)"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 7
        Me.MenuItem1.Text = "-"
        '
        'mItemFileOpen
        '
        Me.mItemFileOpen.Enabled = False
        Me.mItemFileOpen.Index = 8
        Me.mItemFileOpen.Text = "既定のアプリケーションでファイルを開く(&R)"
        '
        'btnPath
        '
        Me.btnPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPath.Location = New System.Drawing.Point(516, 8)
        Me.btnPath.Name = "btnPath"
        Me.btnPath.Size = New System.Drawing.Size(64, 20)
        Me.btnPath.TabIndex = 1
        Me.btnPath.Text = "参照(&B)..."
        Me.ToolTip1.SetToolTip(Me.btnPath, "フォルダを取得")
        '
        'cmbMask
        '
        Me.cmbMask.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMask.Location = New System.Drawing.Point(88, 236)
        Me.cmbMask.MaxDropDownItems = 10
        Me.cmbMask.Name = "cmbMask"
        Me.cmbMask.Size = New System.Drawing.Size(136, 20)
        Me.cmbMask.TabIndex = 4
        Me.cmbMask.Text = PATHMASK
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 443)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbFiles, Me.sbMode, Me.sbFilter1, Me.sbProp, Me.sbEscapeExt0, Me.sbEscapeExt1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(592, 22)
        Me.StatusBar1.TabIndex = 14
        Me.StatusBar1.Text = "StatusBar1"
        '
        'sbFiles
        '
        Me.sbFiles.Text = "0"
        Me.sbFiles.Width = 80
        '
        'sbMode
        '
        Me.sbMode.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbMode.Text = "同一日時/変更なし"
        Me.sbMode.Width = 116
        '
        'sbFilter1
        '
        Me.sbFilter1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbFilter1.Text = "フィルタなし"
        Me.sbFilter1.Width = 80
        '
        'sbProp
        '
        Me.sbProp.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbProp.Text = "変更なし"
        Me.sbProp.Width = 66
        '
        'sbEscapeExt0
        '
        Me.sbEscapeExt0.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbEscapeExt0.Text = "除外拡張子"
        Me.sbEscapeExt0.Width = 74
        '
        'sbEscapeExt1
        '
        Me.sbEscapeExt1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.sbEscapeExt1.Text = "なし"
        Me.sbEscapeExt1.Width = 160
        '
        'chkUseVersion
        '
        Me.chkUseVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkUseVersion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUseVersion.Location = New System.Drawing.Point(388, 236)
        Me.chkUseVersion.Name = "chkUseVersion"
        Me.chkUseVersion.Size = New System.Drawing.Size(200, 20)
        Me.chkUseVersion.TabIndex = 6
        Me.chkUseVersion.Text = "バージョン番号を更新時刻にする(&V)"
        Me.ToolTip1.SetToolTip(Me.chkUseVersion, "実行ファイルのバージョンを更新時刻にする(.EXE, .DLL のみ)時刻に変換できない場合はスキップします.")
        Me.chkUseVersion.Visible = False
        '
        'lblPathMask
        '
        Me.lblPathMask.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPathMask.Location = New System.Drawing.Point(12, 236)
        Me.lblPathMask.Name = "lblPathMask"
        Me.lblPathMask.Size = New System.Drawing.Size(76, 20)
        Me.lblPathMask.TabIndex = 3
        Me.lblPathMask.Text = "パスマスク(&M)"
        Me.lblPathMask.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuOption, Me.mnuWindow, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItemOpenFolder, Me.MenuItem5, Me.mItemRefresh, Me.mItemAllSelect, Me.mItemReset, Me.MenuItem8, Me.mItemClose})
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'mItemOpenFolder
        '
        Me.mItemOpenFolder.Index = 0
        Me.mItemOpenFolder.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mItemOpenFolder.Text = "フォルダを開く(&O)..."
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "-"
        '
        'mItemRefresh
        '
        Me.mItemRefresh.Index = 2
        Me.mItemRefresh.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.mItemRefresh.Text = "ファイルリストの更新(&R)"
        '
        'mItemAllSelect
        '
        Me.mItemAllSelect.Index = 3
        Me.mItemAllSelect.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.mItemAllSelect.Text = "全て選択(&A)"
        '
        'mItemReset
        '
        Me.mItemReset.Index = 4
        Me.mItemReset.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mItemReset.Text = "全て解除(&R)"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 5
        Me.MenuItem8.Text = "-"
        '
        'mItemClose
        '
        Me.mItemClose.Index = 6
        Me.mItemClose.Shortcut = System.Windows.Forms.Shortcut.F4
        Me.mItemClose.Text = "終了(&X)"
        '
        'mnuOption
        '
        Me.mnuOption.Index = 1
        Me.mnuOption.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItemSetWidth, Me.mItemPos, Me.mItemDeleteHistory, Me.MenuItem4, Me.mItemOption})
        Me.mnuOption.Text = "オプション(&O)"
        '
        'mItemSetWidth
        '
        Me.mItemSetWidth.Index = 0
        Me.mItemSetWidth.Shortcut = System.Windows.Forms.Shortcut.CtrlW
        Me.mItemSetWidth.Text = "列幅を自動調節する(&W)"
        '
        'mItemPos
        '
        Me.mItemPos.Index = 1
        Me.mItemPos.Text = "ウィンドウ位置を保存する(&P)"
        '
        'mItemDeleteHistory
        '
        Me.mItemDeleteHistory.Index = 2
        Me.mItemDeleteHistory.Text = "フォルダ履歴を初期化する(&H)"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "-"
        '
        'mItemOption
        '
        Me.mItemOption.Index = 4
        Me.mItemOption.Text = "詳細設定(&D)..."
        '
        'mnuWindow
        '
        Me.mnuWindow.Index = 2
        Me.mnuWindow.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItemWindow, Me.mItemWindwOrg})
        Me.mnuWindow.Text = "ウィンドウ(&W)"
        '
        'mItemWindow
        '
        Me.mItemWindow.Index = 0
        Me.mItemWindow.Text = "ウィンドウの高さを最大にする(&H)"
        '
        'mItemWindwOrg
        '
        Me.mItemWindwOrg.Enabled = False
        Me.mItemWindwOrg.Index = 1
        Me.mItemWindwOrg.Text = "ウィンドウの高さを元に戻す(&U)"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 3
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItemHelp, Me.mItemTopic, Me.MenuItem2, Me.mItemAbout})
        Me.mnuHelp.Text = "ヘルプ(&H)"
        '
        'mItemHelp
        '
        Me.mItemHelp.Index = 0
        Me.mItemHelp.Text = "ヘルプ 目次(&C)"
        '
        'mItemTopic
        '
        Me.mItemTopic.Index = 1
        Me.mItemTopic.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mItemTopic.Text = "このフォームのヘルプ(&H)"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "-"
        '
        'mItemAbout
        '
        Me.mItemAbout.Index = 3
        Me.mItemAbout.Text = "バージョン情報(&A)"
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(0, 400)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(592, 2)
        Me.Label1.TabIndex = 8
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Location = New System.Drawing.Point(164, 412)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(188, 24)
        Me.btnRefresh.TabIndex = 11
        Me.btnRefresh.Text = "ファイルリスト更新(&R) [F5]"
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "ファイルリストの更新")
        '
        'optThisTime
        '
        Me.optThisTime.Checked = True
        Me.optThisTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optThisTime.Location = New System.Drawing.Point(8, 16)
        Me.optThisTime.Name = "optThisTime"
        Me.optThisTime.Size = New System.Drawing.Size(116, 19)
        Me.optThisTime.TabIndex = 0
        Me.optThisTime.TabStop = True
        Me.optThisTime.Text = "現在時刻"
        Me.ToolTip1.SetToolTip(Me.optThisTime, "日時を現在の日時から取得します.")
        '
        'optFromFile
        '
        Me.optFromFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optFromFile.Location = New System.Drawing.Point(8, 40)
        Me.optFromFile.Name = "optFromFile"
        Me.optFromFile.Size = New System.Drawing.Size(116, 19)
        Me.optFromFile.TabIndex = 1
        Me.optFromFile.Text = "選択ファイルから"
        Me.ToolTip1.SetToolTip(Me.optFromFile, "日時を選択しているファイルから取得します.")
        '
        'optAwase_0
        '
        Me.optAwase_0.Checked = True
        Me.optAwase_0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optAwase_0.Location = New System.Drawing.Point(8, 16)
        Me.optAwase_0.Name = "optAwase_0"
        Me.optAwase_0.Size = New System.Drawing.Size(116, 19)
        Me.optAwase_0.TabIndex = 0
        Me.optAwase_0.TabStop = True
        Me.optAwase_0.Text = "日時を合わせない"
        Me.ToolTip1.SetToolTip(Me.optAwase_0, "作成日時，更新日時，アクセス日時を別々に設定します.")
        '
        'optAwase_1
        '
        Me.optAwase_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optAwase_1.Location = New System.Drawing.Point(8, 40)
        Me.optAwase_1.Name = "optAwase_1"
        Me.optAwase_1.Size = New System.Drawing.Size(116, 19)
        Me.optAwase_1.TabIndex = 1
        Me.optAwase_1.Text = "更新日時"
        Me.ToolTip1.SetToolTip(Me.optAwase_1, "作成日時とアクセス日時を更新日時に合わせます.")
        '
        'box_4
        '
        Me.box_4.Controls.Add(Me.cmbTimeSpan)
        Me.box_4.Controls.Add(Me.chkTimeSpan)
        Me.box_4.Controls.Add(Me.TimeTo)
        Me.box_4.Controls.Add(Me.TimeFrom)
        Me.box_4.Controls.Add(Me.Label14)
        Me.box_4.Controls.Add(Me.Label15)
        Me.box_4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.box_4.Location = New System.Drawing.Point(388, 4)
        Me.box_4.Name = "box_4"
        Me.box_4.Size = New System.Drawing.Size(164, 100)
        Me.box_4.TabIndex = 2
        Me.box_4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.box_4, "時刻変更後に [F5]")
        '
        'cmbTimeSpan
        '
        Me.cmbTimeSpan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTimeSpan.Enabled = False
        Me.cmbTimeSpan.Items.AddRange(New Object() {"AM", "PM", "設定1", "設定2", "設定3"})
        Me.cmbTimeSpan.Location = New System.Drawing.Point(76, 16)
        Me.cmbTimeSpan.Name = "cmbTimeSpan"
        Me.cmbTimeSpan.Size = New System.Drawing.Size(68, 20)
        Me.cmbTimeSpan.TabIndex = 5
        '
        'chkTimeSpan
        '
        Me.chkTimeSpan.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTimeSpan.Location = New System.Drawing.Point(12, 16)
        Me.chkTimeSpan.Name = "chkTimeSpan"
        Me.chkTimeSpan.Size = New System.Drawing.Size(60, 19)
        Me.chkTimeSpan.TabIndex = 0
        Me.chkTimeSpan.Text = "時間帯"
        '
        'TimeTo
        '
        Me.TimeTo.Enabled = False
        Me.TimeTo.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.TimeTo.Location = New System.Drawing.Point(40, 72)
        Me.TimeTo.Name = "TimeTo"
        Me.TimeTo.ShowUpDown = True
        Me.TimeTo.Size = New System.Drawing.Size(104, 19)
        Me.TimeTo.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.TimeTo, "時刻至  変更後に [F5]")
        '
        'TimeFrom
        '
        Me.TimeFrom.Enabled = False
        Me.TimeFrom.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.TimeFrom.Location = New System.Drawing.Point(40, 48)
        Me.TimeFrom.Name = "TimeFrom"
        Me.TimeFrom.ShowUpDown = True
        Me.TimeFrom.Size = New System.Drawing.Size(104, 19)
        Me.TimeFrom.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TimeFrom, "時刻自 変更後に [F5]")
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(12, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 19)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "至"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(12, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 19)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "自"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'box_3
        '
        Me.box_3.Controls.Add(Me.chkBefore)
        Me.box_3.Controls.Add(Me.chkAfter)
        Me.box_3.Controls.Add(Me.chkKikan)
        Me.box_3.Controls.Add(Me.DateTo)
        Me.box_3.Controls.Add(Me.DateFrom)
        Me.box_3.Controls.Add(Me.Label10)
        Me.box_3.Controls.Add(Me.Label9)
        Me.box_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.box_3.Location = New System.Drawing.Point(144, 4)
        Me.box_3.Name = "box_3"
        Me.box_3.Size = New System.Drawing.Size(244, 100)
        Me.box_3.TabIndex = 1
        Me.box_3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.box_3, "期間変更後に [F5]")
        '
        'chkBefore
        '
        Me.chkBefore.Enabled = False
        Me.chkBefore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBefore.Location = New System.Drawing.Point(108, 16)
        Me.chkBefore.Name = "chkBefore"
        Me.chkBefore.Size = New System.Drawing.Size(56, 19)
        Me.chkBefore.TabIndex = 6
        Me.chkBefore.Text = "自以前"
        '
        'chkAfter
        '
        Me.chkAfter.Enabled = False
        Me.chkAfter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAfter.Location = New System.Drawing.Point(168, 16)
        Me.chkAfter.Name = "chkAfter"
        Me.chkAfter.Size = New System.Drawing.Size(56, 19)
        Me.chkAfter.TabIndex = 5
        Me.chkAfter.Text = "自以降"
        '
        'chkKikan
        '
        Me.chkKikan.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkKikan.Location = New System.Drawing.Point(12, 16)
        Me.chkKikan.Name = "chkKikan"
        Me.chkKikan.Size = New System.Drawing.Size(76, 19)
        Me.chkKikan.TabIndex = 0
        Me.chkKikan.Text = "期間"
        '
        'DateTo
        '
        Me.DateTo.CustomFormat = "yyyy/MM/dd(ddd) HH:mm:ss"
        Me.DateTo.Enabled = False
        Me.DateTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTo.Location = New System.Drawing.Point(40, 72)
        Me.DateTo.Name = "DateTo"
        Me.DateTo.Size = New System.Drawing.Size(184, 19)
        Me.DateTo.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.DateTo, "期間至 変更後に [F5]")
        '
        'DateFrom
        '
        Me.DateFrom.CustomFormat = "yyyy/MM/dd(ddd) HH:mm:ss"
        Me.DateFrom.Enabled = False
        Me.DateFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateFrom.Location = New System.Drawing.Point(40, 48)
        Me.DateFrom.Name = "DateFrom"
        Me.DateFrom.Size = New System.Drawing.Size(184, 19)
        Me.DateFrom.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.DateFrom, "期間自 変更後に [F5]")
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(12, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 19)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "至"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 19)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "自"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkExtSave
        '
        Me.chkExtSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExtSave.Location = New System.Drawing.Point(372, 84)
        Me.chkExtSave.Name = "chkExtSave"
        Me.chkExtSave.Size = New System.Drawing.Size(108, 19)
        Me.chkExtSave.TabIndex = 26
        Me.chkExtSave.TabStop = False
        Me.chkExtSave.Text = "設定を保存する"
        Me.ToolTip1.SetToolTip(Me.chkExtSave, "次回起動時に設定が継承されます.")
        '
        'chkSubFolder
        '
        Me.chkSubFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSubFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSubFolder.Location = New System.Drawing.Point(256, 236)
        Me.chkSubFolder.Name = "chkSubFolder"
        Me.chkSubFolder.Size = New System.Drawing.Size(128, 20)
        Me.chkSubFolder.TabIndex = 5
        Me.chkSubFolder.Text = "サブフォルダも検索(&S)"
        Me.ToolTip1.SetToolTip(Me.chkSubFolder, "実行ファイルのバージョンを更新時刻にする(.EXE, .DLL のみ)時刻に変換できない場合はスキップします.")
        '
        'chkFilterSave
        '
        Me.chkFilterSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFilterSave.Location = New System.Drawing.Point(20, 84)
        Me.chkFilterSave.Name = "chkFilterSave"
        Me.chkFilterSave.Size = New System.Drawing.Size(108, 19)
        Me.chkFilterSave.TabIndex = 27
        Me.chkFilterSave.TabStop = False
        Me.chkFilterSave.Text = "設定を保存する"
        Me.ToolTip1.SetToolTip(Me.chkFilterSave, "次回起動時に設定が継承されます.")
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.Location = New System.Drawing.Point(484, 44)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(56, 20)
        Me.btnClear.TabIndex = 16
        Me.btnClear.Text = "クリア"
        Me.ToolTip1.SetToolTip(Me.btnClear, "全て 0 に復帰します")
        '
        'cmbPath
        '
        Me.cmbPath.AllowDrop = True
        Me.cmbPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPath.Location = New System.Drawing.Point(12, 8)
        Me.cmbPath.Name = "cmbPath"
        Me.cmbPath.Size = New System.Drawing.Size(500, 20)
        Me.cmbPath.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tabDay)
        Me.TabControl1.Controls.Add(Me.tabShift)
        Me.TabControl1.Controls.Add(Me.tabFilter)
        Me.TabControl1.Controls.Add(Me.tabProperty)
        Me.TabControl1.Controls.Add(Me.tabExt)
        Me.TabControl1.ItemSize = New System.Drawing.Size(110, 17)
        Me.TabControl1.Location = New System.Drawing.Point(12, 260)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(568, 136)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 7
        '
        'tabDay
        '
        Me.tabDay.Controls.Add(Me.box_0)
        Me.tabDay.Controls.Add(Me.box_1)
        Me.tabDay.Controls.Add(Me.chkIdt_2)
        Me.tabDay.Controls.Add(Me.chkIdt_1)
        Me.tabDay.Controls.Add(Me.chkIdt_0)
        Me.tabDay.Controls.Add(Me.dateNewTime_2)
        Me.tabDay.Controls.Add(Me.dateNewTime_0)
        Me.tabDay.Controls.Add(Me.dateNewTime_1)
        Me.tabDay.Location = New System.Drawing.Point(4, 21)
        Me.tabDay.Name = "tabDay"
        Me.tabDay.Size = New System.Drawing.Size(560, 111)
        Me.tabDay.TabIndex = 0
        Me.tabDay.Tag = "同一日時"
        Me.tabDay.Text = "同一日時"
        '
        'box_0
        '
        Me.box_0.Controls.Add(Me.optThisTime)
        Me.box_0.Controls.Add(Me.optFromFile)
        Me.box_0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.box_0.Location = New System.Drawing.Point(288, 16)
        Me.box_0.Name = "box_0"
        Me.box_0.Size = New System.Drawing.Size(132, 72)
        Me.box_0.TabIndex = 6
        Me.box_0.TabStop = False
        Me.box_0.Text = "日時取得"
        '
        'box_1
        '
        Me.box_1.Controls.Add(Me.optAwase_0)
        Me.box_1.Controls.Add(Me.optAwase_1)
        Me.box_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.box_1.Location = New System.Drawing.Point(420, 16)
        Me.box_1.Name = "box_1"
        Me.box_1.Size = New System.Drawing.Size(132, 72)
        Me.box_1.TabIndex = 7
        Me.box_1.TabStop = False
        Me.box_1.Text = "日時合わせ"
        '
        'chkIdt_2
        '
        Me.chkIdt_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIdt_2.Location = New System.Drawing.Point(24, 68)
        Me.chkIdt_2.Name = "chkIdt_2"
        Me.chkIdt_2.Size = New System.Drawing.Size(96, 19)
        Me.chkIdt_2.TabIndex = 4
        Me.chkIdt_2.Text = "アクセス日時"
        '
        'chkIdt_1
        '
        Me.chkIdt_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIdt_1.Location = New System.Drawing.Point(24, 44)
        Me.chkIdt_1.Name = "chkIdt_1"
        Me.chkIdt_1.Size = New System.Drawing.Size(96, 19)
        Me.chkIdt_1.TabIndex = 2
        Me.chkIdt_1.Text = "更新日時"
        '
        'chkIdt_0
        '
        Me.chkIdt_0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIdt_0.Location = New System.Drawing.Point(24, 20)
        Me.chkIdt_0.Name = "chkIdt_0"
        Me.chkIdt_0.Size = New System.Drawing.Size(96, 19)
        Me.chkIdt_0.TabIndex = 0
        Me.chkIdt_0.Text = "作成日時"
        '
        'dateNewTime_2
        '
        Me.dateNewTime_2.CustomFormat = "yyyy/MM/dd HH:mm:ss"
        Me.dateNewTime_2.Enabled = False
        Me.dateNewTime_2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateNewTime_2.Location = New System.Drawing.Point(128, 68)
        Me.dateNewTime_2.Name = "dateNewTime_2"
        Me.dateNewTime_2.Size = New System.Drawing.Size(156, 19)
        Me.dateNewTime_2.TabIndex = 5
        '
        'dateNewTime_0
        '
        Me.dateNewTime_0.CustomFormat = "yyyy/MM/dd HH:mm:ss"
        Me.dateNewTime_0.Enabled = False
        Me.dateNewTime_0.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateNewTime_0.Location = New System.Drawing.Point(128, 20)
        Me.dateNewTime_0.Name = "dateNewTime_0"
        Me.dateNewTime_0.Size = New System.Drawing.Size(156, 19)
        Me.dateNewTime_0.TabIndex = 1
        '
        'dateNewTime_1
        '
        Me.dateNewTime_1.CustomFormat = "yyyy/MM/dd HH:mm:ss"
        Me.dateNewTime_1.Enabled = False
        Me.dateNewTime_1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateNewTime_1.Location = New System.Drawing.Point(128, 44)
        Me.dateNewTime_1.Name = "dateNewTime_1"
        Me.dateNewTime_1.Size = New System.Drawing.Size(156, 19)
        Me.dateNewTime_1.TabIndex = 3
        '
        'tabShift
        '
        Me.tabShift.Controls.Add(Me.btnClear)
        Me.tabShift.Controls.Add(Me.Label8)
        Me.tabShift.Controls.Add(Me.Label7)
        Me.tabShift.Controls.Add(Me.UpDownS)
        Me.tabShift.Controls.Add(Me.Label6)
        Me.tabShift.Controls.Add(Me.UpDownMn)
        Me.tabShift.Controls.Add(Me.chkUpdate_2)
        Me.tabShift.Controls.Add(Me.chkUpdate_1)
        Me.tabShift.Controls.Add(Me.chkUpdate_0)
        Me.tabShift.Controls.Add(Me.Label5)
        Me.tabShift.Controls.Add(Me.Label4)
        Me.tabShift.Controls.Add(Me.Label3)
        Me.tabShift.Controls.Add(Me.Label2)
        Me.tabShift.Controls.Add(Me.UpDownD)
        Me.tabShift.Controls.Add(Me.UpDownM)
        Me.tabShift.Controls.Add(Me.UpDownY)
        Me.tabShift.Controls.Add(Me.UpDownH)
        Me.tabShift.Location = New System.Drawing.Point(4, 21)
        Me.tabShift.Name = "tabShift"
        Me.tabShift.Size = New System.Drawing.Size(560, 111)
        Me.tabShift.TabIndex = 1
        Me.tabShift.Tag = "シフト"
        Me.tabShift.Text = "シフト"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(120, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 19)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "シフト値"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(436, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 19)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "秒"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'UpDownS
        '
        Me.UpDownS.Enabled = False
        Me.UpDownS.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.UpDownS.Location = New System.Drawing.Point(432, 44)
        Me.UpDownS.Name = "UpDownS"
        Me.UpDownS.Size = New System.Drawing.Size(48, 19)
        Me.UpDownS.TabIndex = 15
        Me.UpDownS.Tag = "5"
        Me.UpDownS.Text = "0"
        Me.UpDownS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(384, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 19)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "分"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'UpDownMn
        '
        Me.UpDownMn.Enabled = False
        Me.UpDownMn.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.UpDownMn.Location = New System.Drawing.Point(380, 44)
        Me.UpDownMn.Name = "UpDownMn"
        Me.UpDownMn.Size = New System.Drawing.Size(48, 19)
        Me.UpDownMn.TabIndex = 13
        Me.UpDownMn.Tag = "4"
        Me.UpDownMn.Text = "0"
        Me.UpDownMn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkUpdate_2
        '
        Me.chkUpdate_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUpdate_2.Location = New System.Drawing.Point(24, 68)
        Me.chkUpdate_2.Name = "chkUpdate_2"
        Me.chkUpdate_2.Size = New System.Drawing.Size(88, 19)
        Me.chkUpdate_2.TabIndex = 2
        Me.chkUpdate_2.Text = "アクセス日時"
        '
        'chkUpdate_1
        '
        Me.chkUpdate_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUpdate_1.Location = New System.Drawing.Point(24, 44)
        Me.chkUpdate_1.Name = "chkUpdate_1"
        Me.chkUpdate_1.Size = New System.Drawing.Size(88, 19)
        Me.chkUpdate_1.TabIndex = 1
        Me.chkUpdate_1.Text = "更新日時"
        '
        'chkUpdate_0
        '
        Me.chkUpdate_0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUpdate_0.Location = New System.Drawing.Point(24, 20)
        Me.chkUpdate_0.Name = "chkUpdate_0"
        Me.chkUpdate_0.Size = New System.Drawing.Size(88, 19)
        Me.chkUpdate_0.TabIndex = 0
        Me.chkUpdate_0.Text = "作成日時"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(332, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 19)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "時"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(280, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 19)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(228, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "月"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(176, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 19)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "年"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'UpDownD
        '
        Me.UpDownD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.UpDownD.Location = New System.Drawing.Point(276, 44)
        Me.UpDownD.Name = "UpDownD"
        Me.UpDownD.Size = New System.Drawing.Size(48, 19)
        Me.UpDownD.TabIndex = 9
        Me.UpDownD.Tag = "2"
        Me.UpDownD.Text = "0"
        Me.UpDownD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UpDownM
        '
        Me.UpDownM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.UpDownM.Location = New System.Drawing.Point(224, 44)
        Me.UpDownM.Name = "UpDownM"
        Me.UpDownM.Size = New System.Drawing.Size(48, 19)
        Me.UpDownM.TabIndex = 7
        Me.UpDownM.Tag = "1"
        Me.UpDownM.Text = "0"
        Me.UpDownM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UpDownY
        '
        Me.UpDownY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.UpDownY.Location = New System.Drawing.Point(172, 44)
        Me.UpDownY.Name = "UpDownY"
        Me.UpDownY.Size = New System.Drawing.Size(48, 19)
        Me.UpDownY.TabIndex = 5
        Me.UpDownY.Tag = "0"
        Me.UpDownY.Text = "0"
        Me.UpDownY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UpDownH
        '
        Me.UpDownH.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.UpDownH.Location = New System.Drawing.Point(328, 44)
        Me.UpDownH.Name = "UpDownH"
        Me.UpDownH.Size = New System.Drawing.Size(48, 19)
        Me.UpDownH.TabIndex = 11
        Me.UpDownH.Tag = "3"
        Me.UpDownH.Text = "0"
        Me.UpDownH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabFilter
        '
        Me.tabFilter.Controls.Add(Me.chkFilterSave)
        Me.tabFilter.Controls.Add(Me.box_4)
        Me.tabFilter.Controls.Add(Me.box_3)
        Me.tabFilter.Controls.Add(Me.box_2)
        Me.tabFilter.Location = New System.Drawing.Point(4, 21)
        Me.tabFilter.Name = "tabFilter"
        Me.tabFilter.Size = New System.Drawing.Size(560, 111)
        Me.tabFilter.TabIndex = 2
        Me.tabFilter.Tag = "フィルタ"
        Me.tabFilter.Text = "フィルタ <OFF>"
        '
        'box_2
        '
        Me.box_2.Controls.Add(Me.chkDay)
        Me.box_2.Controls.Add(Me.DateFilter_Day)
        Me.box_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.box_2.Location = New System.Drawing.Point(8, 4)
        Me.box_2.Name = "box_2"
        Me.box_2.Size = New System.Drawing.Size(136, 76)
        Me.box_2.TabIndex = 0
        Me.box_2.TabStop = False
        '
        'chkDay
        '
        Me.chkDay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDay.Location = New System.Drawing.Point(12, 16)
        Me.chkDay.Name = "chkDay"
        Me.chkDay.Size = New System.Drawing.Size(76, 19)
        Me.chkDay.TabIndex = 0
        Me.chkDay.Text = "日付"
        '
        'DateFilter_Day
        '
        Me.DateFilter_Day.CustomFormat = "yyyy/MM/dd"
        Me.DateFilter_Day.Enabled = False
        Me.DateFilter_Day.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateFilter_Day.Location = New System.Drawing.Point(12, 48)
        Me.DateFilter_Day.Name = "DateFilter_Day"
        Me.DateFilter_Day.Size = New System.Drawing.Size(104, 19)
        Me.DateFilter_Day.TabIndex = 1
        '
        'tabProperty
        '
        Me.tabProperty.Controls.Add(Me.boxProp_3)
        Me.tabProperty.Controls.Add(Me.boxProp_2)
        Me.tabProperty.Controls.Add(Me.boxProp_1)
        Me.tabProperty.Controls.Add(Me.boxProp_0)
        Me.tabProperty.Controls.Add(Me.chkProperty)
        Me.tabProperty.Location = New System.Drawing.Point(4, 21)
        Me.tabProperty.Name = "tabProperty"
        Me.tabProperty.Size = New System.Drawing.Size(560, 111)
        Me.tabProperty.TabIndex = 4
        Me.tabProperty.Text = "属性変更 <OFF>"
        '
        'boxProp_3
        '
        Me.boxProp_3.Controls.Add(Me.chkHidden_off)
        Me.boxProp_3.Controls.Add(Me.chkHidden)
        Me.boxProp_3.Controls.Add(Me.chkProp_3)
        Me.boxProp_3.Enabled = False
        Me.boxProp_3.Location = New System.Drawing.Point(420, 32)
        Me.boxProp_3.Name = "boxProp_3"
        Me.boxProp_3.Size = New System.Drawing.Size(132, 72)
        Me.boxProp_3.TabIndex = 4
        Me.boxProp_3.TabStop = False
        Me.boxProp_3.Text = "隠しファイル"
        '
        'chkHidden_off
        '
        Me.chkHidden_off.Checked = True
        Me.chkHidden_off.Enabled = False
        Me.chkHidden_off.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHidden_off.Location = New System.Drawing.Point(76, 48)
        Me.chkHidden_off.Name = "chkHidden_off"
        Me.chkHidden_off.Size = New System.Drawing.Size(44, 19)
        Me.chkHidden_off.TabIndex = 2
        Me.chkHidden_off.TabStop = True
        Me.chkHidden_off.Text = "解除"
        '
        'chkHidden
        '
        Me.chkHidden.Enabled = False
        Me.chkHidden.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHidden.Location = New System.Drawing.Point(20, 48)
        Me.chkHidden.Name = "chkHidden"
        Me.chkHidden.Size = New System.Drawing.Size(44, 19)
        Me.chkHidden.TabIndex = 1
        Me.chkHidden.Text = "設定"
        '
        'chkProp_3
        '
        Me.chkProp_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkProp_3.Location = New System.Drawing.Point(12, 20)
        Me.chkProp_3.Name = "chkProp_3"
        Me.chkProp_3.Size = New System.Drawing.Size(95, 19)
        Me.chkProp_3.TabIndex = 0
        Me.chkProp_3.Text = "変更する"
        '
        'boxProp_2
        '
        Me.boxProp_2.Controls.Add(Me.chkSystem_off)
        Me.boxProp_2.Controls.Add(Me.chkSystem)
        Me.boxProp_2.Controls.Add(Me.chkProp_2)
        Me.boxProp_2.Enabled = False
        Me.boxProp_2.Location = New System.Drawing.Point(288, 32)
        Me.boxProp_2.Name = "boxProp_2"
        Me.boxProp_2.Size = New System.Drawing.Size(132, 72)
        Me.boxProp_2.TabIndex = 3
        Me.boxProp_2.TabStop = False
        Me.boxProp_2.Text = "システム"
        '
        'chkSystem_off
        '
        Me.chkSystem_off.Checked = True
        Me.chkSystem_off.Enabled = False
        Me.chkSystem_off.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSystem_off.Location = New System.Drawing.Point(76, 48)
        Me.chkSystem_off.Name = "chkSystem_off"
        Me.chkSystem_off.Size = New System.Drawing.Size(44, 19)
        Me.chkSystem_off.TabIndex = 2
        Me.chkSystem_off.TabStop = True
        Me.chkSystem_off.Text = "解除"
        '
        'chkSystem
        '
        Me.chkSystem.Enabled = False
        Me.chkSystem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSystem.Location = New System.Drawing.Point(20, 48)
        Me.chkSystem.Name = "chkSystem"
        Me.chkSystem.Size = New System.Drawing.Size(44, 19)
        Me.chkSystem.TabIndex = 1
        Me.chkSystem.Text = "設定"
        '
        'chkProp_2
        '
        Me.chkProp_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkProp_2.Location = New System.Drawing.Point(12, 20)
        Me.chkProp_2.Name = "chkProp_2"
        Me.chkProp_2.Size = New System.Drawing.Size(95, 19)
        Me.chkProp_2.TabIndex = 0
        Me.chkProp_2.Text = "変更する"
        '
        'boxProp_1
        '
        Me.boxProp_1.Controls.Add(Me.chkArchive_off)
        Me.boxProp_1.Controls.Add(Me.chkArchive)
        Me.boxProp_1.Controls.Add(Me.chkProp_1)
        Me.boxProp_1.Enabled = False
        Me.boxProp_1.Location = New System.Drawing.Point(156, 32)
        Me.boxProp_1.Name = "boxProp_1"
        Me.boxProp_1.Size = New System.Drawing.Size(132, 72)
        Me.boxProp_1.TabIndex = 2
        Me.boxProp_1.TabStop = False
        Me.boxProp_1.Text = "アーカイブ"
        '
        'chkArchive_off
        '
        Me.chkArchive_off.Checked = True
        Me.chkArchive_off.Enabled = False
        Me.chkArchive_off.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkArchive_off.Location = New System.Drawing.Point(76, 48)
        Me.chkArchive_off.Name = "chkArchive_off"
        Me.chkArchive_off.Size = New System.Drawing.Size(44, 19)
        Me.chkArchive_off.TabIndex = 2
        Me.chkArchive_off.TabStop = True
        Me.chkArchive_off.Text = "解除"
        '
        'chkArchive
        '
        Me.chkArchive.Enabled = False
        Me.chkArchive.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkArchive.Location = New System.Drawing.Point(20, 48)
        Me.chkArchive.Name = "chkArchive"
        Me.chkArchive.Size = New System.Drawing.Size(44, 19)
        Me.chkArchive.TabIndex = 1
        Me.chkArchive.Text = "設定"
        '
        'chkProp_1
        '
        Me.chkProp_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkProp_1.Location = New System.Drawing.Point(12, 20)
        Me.chkProp_1.Name = "chkProp_1"
        Me.chkProp_1.Size = New System.Drawing.Size(95, 19)
        Me.chkProp_1.TabIndex = 0
        Me.chkProp_1.Text = "変更する"
        '
        'boxProp_0
        '
        Me.boxProp_0.Controls.Add(Me.chkReadOnly_off)
        Me.boxProp_0.Controls.Add(Me.chkReadOnly)
        Me.boxProp_0.Controls.Add(Me.chkProp_0)
        Me.boxProp_0.Enabled = False
        Me.boxProp_0.Location = New System.Drawing.Point(24, 32)
        Me.boxProp_0.Name = "boxProp_0"
        Me.boxProp_0.Size = New System.Drawing.Size(132, 72)
        Me.boxProp_0.TabIndex = 1
        Me.boxProp_0.TabStop = False
        Me.boxProp_0.Text = "読み取り専用"
        '
        'chkReadOnly_off
        '
        Me.chkReadOnly_off.Checked = True
        Me.chkReadOnly_off.Enabled = False
        Me.chkReadOnly_off.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkReadOnly_off.Location = New System.Drawing.Point(76, 48)
        Me.chkReadOnly_off.Name = "chkReadOnly_off"
        Me.chkReadOnly_off.Size = New System.Drawing.Size(44, 19)
        Me.chkReadOnly_off.TabIndex = 2
        Me.chkReadOnly_off.TabStop = True
        Me.chkReadOnly_off.Text = "解除"
        '
        'chkReadOnly
        '
        Me.chkReadOnly.Enabled = False
        Me.chkReadOnly.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkReadOnly.Location = New System.Drawing.Point(20, 48)
        Me.chkReadOnly.Name = "chkReadOnly"
        Me.chkReadOnly.Size = New System.Drawing.Size(44, 19)
        Me.chkReadOnly.TabIndex = 1
        Me.chkReadOnly.Text = "設定"
        '
        'chkProp_0
        '
        Me.chkProp_0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkProp_0.Location = New System.Drawing.Point(12, 20)
        Me.chkProp_0.Name = "chkProp_0"
        Me.chkProp_0.Size = New System.Drawing.Size(95, 19)
        Me.chkProp_0.TabIndex = 0
        Me.chkProp_0.Text = "変更する"
        '
        'chkProperty
        '
        Me.chkProperty.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkProperty.Location = New System.Drawing.Point(24, 8)
        Me.chkProperty.Name = "chkProperty"
        Me.chkProperty.Size = New System.Drawing.Size(120, 19)
        Me.chkProperty.TabIndex = 0
        Me.chkProperty.Text = "属性を変更する(&P)"
        '
        'tabExt
        '
        Me.tabExt.Controls.Add(Me.chkExtSave)
        Me.tabExt.Controls.Add(Me.Label29)
        Me.tabExt.Controls.Add(Me.chkExt_11)
        Me.tabExt.Controls.Add(Me.chkExt_10)
        Me.tabExt.Controls.Add(Me.chkExt_9)
        Me.tabExt.Controls.Add(Me.chkExt_8)
        Me.tabExt.Controls.Add(Me.chkExt_7)
        Me.tabExt.Controls.Add(Me.chkExt_6)
        Me.tabExt.Controls.Add(Me.chkExt_5)
        Me.tabExt.Controls.Add(Me.chkExt_4)
        Me.tabExt.Controls.Add(Me.chkExt_3)
        Me.tabExt.Controls.Add(Me.chkExt_2)
        Me.tabExt.Controls.Add(Me.chkExt_1)
        Me.tabExt.Controls.Add(Me.chkExt_0)
        Me.tabExt.Location = New System.Drawing.Point(4, 21)
        Me.tabExt.Name = "tabExt"
        Me.tabExt.Size = New System.Drawing.Size(560, 111)
        Me.tabExt.TabIndex = 3
        Me.tabExt.Text = "除外拡張子"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(24, 84)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(240, 19)
        Me.Label29.TabIndex = 25
        Me.Label29.Text = "チェック後にファイルリストを更新してください."
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkExt_11
        '
        Me.chkExt_11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExt_11.Location = New System.Drawing.Point(372, 60)
        Me.chkExt_11.Name = "chkExt_11"
        Me.chkExt_11.Size = New System.Drawing.Size(84, 19)
        Me.chkExt_11.TabIndex = 12
        Me.chkExt_11.Text = "拡張子12"
        '
        'chkExt_10
        '
        Me.chkExt_10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExt_10.Location = New System.Drawing.Point(372, 36)
        Me.chkExt_10.Name = "chkExt_10"
        Me.chkExt_10.Size = New System.Drawing.Size(84, 19)
        Me.chkExt_10.TabIndex = 11
        Me.chkExt_10.Text = "拡張子11"
        '
        'chkExt_9
        '
        Me.chkExt_9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExt_9.Location = New System.Drawing.Point(372, 12)
        Me.chkExt_9.Name = "chkExt_9"
        Me.chkExt_9.Size = New System.Drawing.Size(84, 19)
        Me.chkExt_9.TabIndex = 10
        Me.chkExt_9.Text = "拡張子10"
        '
        'chkExt_8
        '
        Me.chkExt_8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExt_8.Location = New System.Drawing.Point(256, 60)
        Me.chkExt_8.Name = "chkExt_8"
        Me.chkExt_8.Size = New System.Drawing.Size(84, 19)
        Me.chkExt_8.TabIndex = 9
        Me.chkExt_8.Text = "拡張子9"
        '
        'chkExt_7
        '
        Me.chkExt_7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExt_7.Location = New System.Drawing.Point(256, 36)
        Me.chkExt_7.Name = "chkExt_7"
        Me.chkExt_7.Size = New System.Drawing.Size(84, 19)
        Me.chkExt_7.TabIndex = 8
        Me.chkExt_7.Text = "拡張子8"
        '
        'chkExt_6
        '
        Me.chkExt_6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExt_6.Location = New System.Drawing.Point(256, 12)
        Me.chkExt_6.Name = "chkExt_6"
        Me.chkExt_6.Size = New System.Drawing.Size(84, 19)
        Me.chkExt_6.TabIndex = 7
        Me.chkExt_6.Text = "拡張子7"
        '
        'chkExt_5
        '
        Me.chkExt_5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExt_5.Location = New System.Drawing.Point(144, 60)
        Me.chkExt_5.Name = "chkExt_5"
        Me.chkExt_5.Size = New System.Drawing.Size(84, 19)
        Me.chkExt_5.TabIndex = 6
        Me.chkExt_5.Text = "拡張子6"
        '
        'chkExt_4
        '
        Me.chkExt_4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExt_4.Location = New System.Drawing.Point(144, 36)
        Me.chkExt_4.Name = "chkExt_4"
        Me.chkExt_4.Size = New System.Drawing.Size(84, 19)
        Me.chkExt_4.TabIndex = 5
        Me.chkExt_4.Text = "拡張子5"
        '
        'chkExt_3
        '
        Me.chkExt_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExt_3.Location = New System.Drawing.Point(144, 12)
        Me.chkExt_3.Name = "chkExt_3"
        Me.chkExt_3.Size = New System.Drawing.Size(84, 19)
        Me.chkExt_3.TabIndex = 4
        Me.chkExt_3.Text = "拡張子4"
        '
        'chkExt_2
        '
        Me.chkExt_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExt_2.Location = New System.Drawing.Point(24, 60)
        Me.chkExt_2.Name = "chkExt_2"
        Me.chkExt_2.Size = New System.Drawing.Size(84, 19)
        Me.chkExt_2.TabIndex = 3
        Me.chkExt_2.Text = "拡張子3"
        '
        'chkExt_1
        '
        Me.chkExt_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExt_1.Location = New System.Drawing.Point(24, 36)
        Me.chkExt_1.Name = "chkExt_1"
        Me.chkExt_1.Size = New System.Drawing.Size(84, 19)
        Me.chkExt_1.TabIndex = 2
        Me.chkExt_1.Text = "拡張子2"
        '
        'chkExt_0
        '
        Me.chkExt_0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExt_0.Location = New System.Drawing.Point(24, 12)
        Me.chkExt_0.Name = "chkExt_0"
        Me.chkExt_0.Size = New System.Drawing.Size(84, 19)
        Me.chkExt_0.TabIndex = 1
        Me.chkExt_0.Text = "拡張子1"
        '
        'pctHelp
        '
        Me.pctHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pctHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pctHelp.Location = New System.Drawing.Point(356, 412)
        Me.pctHelp.Name = "pctHelp"
        Me.pctHelp.Size = New System.Drawing.Size(19, 20)
        Me.pctHelp.TabIndex = 568
        Me.pctHelp.TabStop = False
        '
        'pctHelp1
        '
        Me.pctHelp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pctHelp1.Image = CType(resources.GetObject("pctHelp1.Image"), System.Drawing.Image)
        Me.pctHelp1.Location = New System.Drawing.Point(356, 412)
        Me.pctHelp1.Name = "pctHelp1"
        Me.pctHelp1.Size = New System.Drawing.Size(20, 20)
        Me.pctHelp1.TabIndex = 570
        Me.pctHelp1.TabStop = False
        Me.pctHelp1.Visible = False
        '
        'pctHelp0
        '
        Me.pctHelp0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pctHelp0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pctHelp0.Image = CType(resources.GetObject("pctHelp0.Image"), System.Drawing.Image)
        Me.pctHelp0.Location = New System.Drawing.Point(356, 412)
        Me.pctHelp0.Name = "pctHelp0"
        Me.pctHelp0.Size = New System.Drawing.Size(20, 20)
        Me.pctHelp0.TabIndex = 569
        Me.pctHelp0.TabStop = False
        Me.pctHelp0.Visible = False
        '
        'frmMain
        '
        Me.AcceptButton = Me.btnRet
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(592, 465)
        Me.Controls.Add(Me.pctHelp)
        Me.Controls.Add(Me.pctHelp1)
        Me.Controls.Add(Me.pctHelp0)
        Me.Controls.Add(Me.chkSubFolder)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmbPath)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblPathMask)
        Me.Controls.Add(Me.chkUseVersion)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.cmbMask)
        Me.Controls.Add(Me.btnPath)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnAll)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnRet)
        Me.Controls.Add(Me.ListView1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.sbFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbFilter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbProp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbEscapeExt0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbEscapeExt1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.box_4.ResumeLayout(False)
        Me.box_3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabDay.ResumeLayout(False)
        Me.box_0.ResumeLayout(False)
        Me.box_1.ResumeLayout(False)
        Me.tabShift.ResumeLayout(False)
        Me.tabFilter.ResumeLayout(False)
        Me.box_2.ResumeLayout(False)
        Me.tabProperty.ResumeLayout(False)
        Me.boxProp_3.ResumeLayout(False)
        Me.boxProp_2.ResumeLayout(False)
        Me.boxProp_1.ResumeLayout(False)
        Me.boxProp_0.ResumeLayout(False)
        Me.tabExt.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
