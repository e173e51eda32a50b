Option Explicit On 

Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports lanbeBex.Common

Partial Public Class dlgOption
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dlgOption))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnRet = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabOption = New System.Windows.Forms.TabPage
        Me.chkDropFileMode = New System.Windows.Forms.CheckBox
        Me.chkUseMinute = New System.Windows.Forms.CheckBox
        Me.txtLimit = New System.Windows.Forms.TextBox
        Me.chkLimit = New System.Windows.Forms.CheckBox
        Me.btnDeleteReg = New System.Windows.Forms.Button
        Me.btnAddReg = New System.Windows.Forms.Button
        Me.chkReadOnly = New System.Windows.Forms.CheckBox
        Me.chkMaskRefresh = New System.Windows.Forms.CheckBox
        Me.chkVersionToTime = New System.Windows.Forms.CheckBox
        Me.chkAllSelect = New System.Windows.Forms.CheckBox
        Me.tabTimeSpan = New System.Windows.Forms.TabPage
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtCaption_2 = New System.Windows.Forms.TextBox
        Me.txtCaption_1 = New System.Windows.Forms.TextBox
        Me.txtCaption_0 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TimeSetTo3 = New System.Windows.Forms.DateTimePicker
        Me.TimeSetFrom3 = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.TimeSetTo2 = New System.Windows.Forms.DateTimePicker
        Me.TimeSetFrom2 = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TimeSetTo1 = New System.Windows.Forms.DateTimePicker
        Me.TimeSetFrom1 = New System.Windows.Forms.DateTimePicker
        Me.tabPathmask = New System.Windows.Forms.TabPage
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtMask_9 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtMask_8 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtMask_7 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtMask_6 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtMask_5 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtMask_4 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtMask_3 = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtMask_2 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtMask_1 = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtMask_0 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.tabEscapeExt = New System.Windows.Forms.TabPage
        Me.lblUsage2 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtEscapeExt_11 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtEscapeExt_10 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtEscapeExt_9 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtEscapeExt_8 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtEscapeExt_7 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtEscapeExt_6 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtEscapeExt_5 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtEscapeExt_4 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtEscapeExt_3 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtEscapeExt_2 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtEscapeExt_1 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtEscapeExt_0 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.tabColors = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSelColor_9 = New System.Windows.Forms.Button
        Me.btnSelColor_8 = New System.Windows.Forms.Button
        Me.btnSelColor_7 = New System.Windows.Forms.Button
        Me.btnSelColor_6 = New System.Windows.Forms.Button
        Me.btnSelColor_5 = New System.Windows.Forms.Button
        Me.btnSelColor_4 = New System.Windows.Forms.Button
        Me.btnSelColor_3 = New System.Windows.Forms.Button
        Me.btnSelColor_2 = New System.Windows.Forms.Button
        Me.btnSelColor_1 = New System.Windows.Forms.Button
        Me.btnSelColor_0 = New System.Windows.Forms.Button
        Me.txtExt_9 = New System.Windows.Forms.TextBox
        Me.lblColor_9 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtExt_8 = New System.Windows.Forms.TextBox
        Me.lblColor_8 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtExt_7 = New System.Windows.Forms.TextBox
        Me.lblColor_7 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtExt_6 = New System.Windows.Forms.TextBox
        Me.lblColor_6 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtExt_5 = New System.Windows.Forms.TextBox
        Me.lblColor_5 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtExt_4 = New System.Windows.Forms.TextBox
        Me.lblColor_4 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtExt_3 = New System.Windows.Forms.TextBox
        Me.lblColor_3 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtExt_2 = New System.Windows.Forms.TextBox
        Me.lblColor_2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtExt_1 = New System.Windows.Forms.TextBox
        Me.lblColor_1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtExt_0 = New System.Windows.Forms.TextBox
        Me.lblColor_0 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.pctHelp = New System.Windows.Forms.PictureBox
        Me.pctHelp1 = New System.Windows.Forms.PictureBox
        Me.pctHelp0 = New System.Windows.Forms.PictureBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mItemTopic = New System.Windows.Forms.MenuItem
        Me.TabControl1.SuspendLayout()
        Me.tabOption.SuspendLayout()
        Me.tabTimeSpan.SuspendLayout()
        Me.tabPathmask.SuspendLayout()
        Me.tabEscapeExt.SuspendLayout()
        Me.tabColors.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(344, 296)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 24)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "閉じる(&C)"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "ダイアログを閉じる")
        '
        'btnRet
        '
        Me.btnRet.Enabled = False
        Me.btnRet.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRet.Location = New System.Drawing.Point(224, 296)
        Me.btnRet.Name = "btnRet"
        Me.btnRet.Size = New System.Drawing.Size(112, 24)
        Me.btnRet.TabIndex = 3
        Me.btnRet.TabStop = False
        Me.btnRet.Text = "OK(&A)"
        Me.ToolTip1.SetToolTip(Me.btnRet, "設定を保存してダイアログを閉じる")
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(0, 284)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(476, 2)
        Me.Label1.TabIndex = 1
        '
        'btnUpdate
        '
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Location = New System.Drawing.Point(104, 296)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(112, 24)
        Me.btnUpdate.TabIndex = 2
        Me.btnUpdate.TabStop = False
        Me.btnUpdate.Text = "適用(&U)"
        Me.ToolTip1.SetToolTip(Me.btnUpdate, "設定を保存")
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabOption)
        Me.TabControl1.Controls.Add(Me.tabTimeSpan)
        Me.TabControl1.Controls.Add(Me.tabPathmask)
        Me.TabControl1.Controls.Add(Me.tabEscapeExt)
        Me.TabControl1.Controls.Add(Me.tabColors)
        Me.TabControl1.ItemSize = New System.Drawing.Size(110, 17)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(460, 272)
        Me.TabControl1.TabIndex = 0
        '
        'tabOption
        '
        Me.tabOption.Controls.Add(Me.chkDropFileMode)
        Me.tabOption.Controls.Add(Me.chkUseMinute)
        Me.tabOption.Controls.Add(Me.txtLimit)
        Me.tabOption.Controls.Add(Me.chkLimit)
        Me.tabOption.Controls.Add(Me.btnDeleteReg)
        Me.tabOption.Controls.Add(Me.btnAddReg)
        Me.tabOption.Controls.Add(Me.chkReadOnly)
        Me.tabOption.Controls.Add(Me.chkMaskRefresh)
        Me.tabOption.Controls.Add(Me.chkVersionToTime)
        Me.tabOption.Controls.Add(Me.chkAllSelect)
        Me.tabOption.Location = New System.Drawing.Point(4, 21)
        Me.tabOption.Name = "tabOption"
        Me.tabOption.Size = New System.Drawing.Size(452, 247)
        Me.tabOption.TabIndex = 0
        Me.tabOption.Text = "　一般設定　"
        '
        'chkDropFileMode
        '
        Me.chkDropFileMode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDropFileMode.Location = New System.Drawing.Point(40, 152)
        Me.chkDropFileMode.Name = "chkDropFileMode"
        Me.chkDropFileMode.Size = New System.Drawing.Size(264, 21)
        Me.chkDropFileMode.TabIndex = 5
        Me.chkDropFileMode.Text = "ファイルがドロップされたらそのファイルでマスクする(&F)"
        '
        'chkUseMinute
        '
        Me.chkUseMinute.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUseMinute.Location = New System.Drawing.Point(40, 124)
        Me.chkUseMinute.Name = "chkUseMinute"
        Me.chkUseMinute.Size = New System.Drawing.Size(228, 21)
        Me.chkUseMinute.TabIndex = 4
        Me.chkUseMinute.Text = "シフト時に分・秒を有効にする(&S)"
        '
        'txtLimit
        '
        Me.txtLimit.Location = New System.Drawing.Point(120, 180)
        Me.txtLimit.Name = "txtLimit"
        Me.txtLimit.Size = New System.Drawing.Size(60, 19)
        Me.txtLimit.TabIndex = 7
        Me.txtLimit.Text = "2000"
        '
        'chkLimit
        '
        Me.chkLimit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLimit.Location = New System.Drawing.Point(40, 180)
        Me.chkLimit.Name = "chkLimit"
        Me.chkLimit.Size = New System.Drawing.Size(332, 21)
        Me.chkLimit.TabIndex = 6
        Me.chkLimit.Text = "ファイル数が　　　　　　　　　を超えたら続行を問い合わせる(&L)"
        '
        'btnDeleteReg
        '
        Me.btnDeleteReg.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteReg.Location = New System.Drawing.Point(264, 216)
        Me.btnDeleteReg.Name = "btnDeleteReg"
        Me.btnDeleteReg.Size = New System.Drawing.Size(176, 24)
        Me.btnDeleteReg.TabIndex = 9
        Me.btnDeleteReg.Text = "コンテキストメニューから削除"
        '
        'btnAddReg
        '
        Me.btnAddReg.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddReg.Location = New System.Drawing.Point(40, 216)
        Me.btnAddReg.Name = "btnAddReg"
        Me.btnAddReg.Size = New System.Drawing.Size(220, 24)
        Me.btnAddReg.TabIndex = 8
        Me.btnAddReg.Text = "フォルダのコンテキストメニューに登録(&R)"
        '
        'chkReadOnly
        '
        Me.chkReadOnly.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkReadOnly.Location = New System.Drawing.Point(40, 96)
        Me.chkReadOnly.Name = "chkReadOnly"
        Me.chkReadOnly.Size = New System.Drawing.Size(228, 21)
        Me.chkReadOnly.TabIndex = 3
        Me.chkReadOnly.Text = "読み取り専用属性ファイルも変更する(&E)"
        '
        'chkMaskRefresh
        '
        Me.chkMaskRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMaskRefresh.Location = New System.Drawing.Point(40, 68)
        Me.chkMaskRefresh.Name = "chkMaskRefresh"
        Me.chkMaskRefresh.Size = New System.Drawing.Size(268, 21)
        Me.chkMaskRefresh.TabIndex = 2
        Me.chkMaskRefresh.Text = "パスマスク選択で直ぐにファイルリストを更新する(&M)"
        '
        'chkVersionToTime
        '
        Me.chkVersionToTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkVersionToTime.Location = New System.Drawing.Point(40, 40)
        Me.chkVersionToTime.Name = "chkVersionToTime"
        Me.chkVersionToTime.Size = New System.Drawing.Size(236, 21)
        Me.chkVersionToTime.TabIndex = 1
        Me.chkVersionToTime.Text = "バージョン番号→更新時刻を使用する(&V)"
        '
        'chkAllSelect
        '
        Me.chkAllSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAllSelect.Location = New System.Drawing.Point(40, 12)
        Me.chkAllSelect.Name = "chkAllSelect"
        Me.chkAllSelect.Size = New System.Drawing.Size(236, 21)
        Me.chkAllSelect.TabIndex = 0
        Me.chkAllSelect.Text = "全選択をデフォルトにする(&A)"
        '
        'tabTimeSpan
        '
        Me.tabTimeSpan.Controls.Add(Me.Label30)
        Me.tabTimeSpan.Controls.Add(Me.txtCaption_2)
        Me.tabTimeSpan.Controls.Add(Me.txtCaption_1)
        Me.tabTimeSpan.Controls.Add(Me.txtCaption_0)
        Me.tabTimeSpan.Controls.Add(Me.Label11)
        Me.tabTimeSpan.Controls.Add(Me.TimeSetTo3)
        Me.tabTimeSpan.Controls.Add(Me.TimeSetFrom3)
        Me.tabTimeSpan.Controls.Add(Me.Label9)
        Me.tabTimeSpan.Controls.Add(Me.TimeSetTo2)
        Me.tabTimeSpan.Controls.Add(Me.TimeSetFrom2)
        Me.tabTimeSpan.Controls.Add(Me.Label7)
        Me.tabTimeSpan.Controls.Add(Me.Label5)
        Me.tabTimeSpan.Controls.Add(Me.Label4)
        Me.tabTimeSpan.Controls.Add(Me.TimeSetTo1)
        Me.tabTimeSpan.Controls.Add(Me.TimeSetFrom1)
        Me.tabTimeSpan.Location = New System.Drawing.Point(4, 21)
        Me.tabTimeSpan.Name = "tabTimeSpan"
        Me.tabTimeSpan.Size = New System.Drawing.Size(452, 247)
        Me.tabTimeSpan.TabIndex = 1
        Me.tabTimeSpan.Text = "　時間帯の設定　"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(88, 12)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(84, 19)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "名称"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCaption_2
        '
        Me.txtCaption_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCaption_2.Location = New System.Drawing.Point(88, 88)
        Me.txtCaption_2.Name = "txtCaption_2"
        Me.txtCaption_2.Size = New System.Drawing.Size(84, 19)
        Me.txtCaption_2.TabIndex = 12
        Me.txtCaption_2.Text = ""
        '
        'txtCaption_1
        '
        Me.txtCaption_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCaption_1.Location = New System.Drawing.Point(88, 60)
        Me.txtCaption_1.Name = "txtCaption_1"
        Me.txtCaption_1.Size = New System.Drawing.Size(84, 19)
        Me.txtCaption_1.TabIndex = 8
        Me.txtCaption_1.Text = ""
        '
        'txtCaption_0
        '
        Me.txtCaption_0.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCaption_0.Location = New System.Drawing.Point(88, 32)
        Me.txtCaption_0.Name = "txtCaption_0"
        Me.txtCaption_0.Size = New System.Drawing.Size(84, 19)
        Me.txtCaption_0.TabIndex = 4
        Me.txtCaption_0.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(28, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 19)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "設定3"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TimeSetTo3
        '
        Me.TimeSetTo3.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.TimeSetTo3.Location = New System.Drawing.Point(280, 88)
        Me.TimeSetTo3.Name = "TimeSetTo3"
        Me.TimeSetTo3.ShowUpDown = True
        Me.TimeSetTo3.Size = New System.Drawing.Size(84, 19)
        Me.TimeSetTo3.TabIndex = 14
        Me.TimeSetTo3.Value = New Date(2006, 11, 5, 0, 0, 0, 0)
        '
        'TimeSetFrom3
        '
        Me.TimeSetFrom3.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.TimeSetFrom3.Location = New System.Drawing.Point(184, 88)
        Me.TimeSetFrom3.Name = "TimeSetFrom3"
        Me.TimeSetFrom3.ShowUpDown = True
        Me.TimeSetFrom3.Size = New System.Drawing.Size(84, 19)
        Me.TimeSetFrom3.TabIndex = 13
        Me.TimeSetFrom3.Value = New Date(2006, 11, 5, 0, 0, 0, 0)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(28, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 19)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "設定2"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TimeSetTo2
        '
        Me.TimeSetTo2.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.TimeSetTo2.Location = New System.Drawing.Point(280, 60)
        Me.TimeSetTo2.Name = "TimeSetTo2"
        Me.TimeSetTo2.ShowUpDown = True
        Me.TimeSetTo2.Size = New System.Drawing.Size(84, 19)
        Me.TimeSetTo2.TabIndex = 10
        Me.TimeSetTo2.Value = New Date(2006, 11, 5, 0, 0, 0, 0)
        '
        'TimeSetFrom2
        '
        Me.TimeSetFrom2.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.TimeSetFrom2.Location = New System.Drawing.Point(184, 60)
        Me.TimeSetFrom2.Name = "TimeSetFrom2"
        Me.TimeSetFrom2.ShowUpDown = True
        Me.TimeSetFrom2.Size = New System.Drawing.Size(84, 19)
        Me.TimeSetFrom2.TabIndex = 9
        Me.TimeSetFrom2.Value = New Date(2006, 11, 5, 0, 0, 0, 0)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(280, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 19)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "至"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(184, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 19)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "自"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(28, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 19)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "設定1"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TimeSetTo1
        '
        Me.TimeSetTo1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.TimeSetTo1.Location = New System.Drawing.Point(280, 32)
        Me.TimeSetTo1.Name = "TimeSetTo1"
        Me.TimeSetTo1.ShowUpDown = True
        Me.TimeSetTo1.Size = New System.Drawing.Size(84, 19)
        Me.TimeSetTo1.TabIndex = 6
        Me.TimeSetTo1.Value = New Date(2006, 11, 5, 0, 0, 0, 0)
        '
        'TimeSetFrom1
        '
        Me.TimeSetFrom1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.TimeSetFrom1.Location = New System.Drawing.Point(184, 32)
        Me.TimeSetFrom1.Name = "TimeSetFrom1"
        Me.TimeSetFrom1.ShowUpDown = True
        Me.TimeSetFrom1.Size = New System.Drawing.Size(84, 19)
        Me.TimeSetFrom1.TabIndex = 5
        Me.TimeSetFrom1.Value = New Date(2006, 11, 5, 0, 0, 0, 0)
        '
        'tabPathmask
        '
        Me.tabPathmask.Controls.Add(Me.Label42)
        Me.tabPathmask.Controls.Add(Me.Label43)
        Me.tabPathmask.Controls.Add(Me.txtMask_9)
        Me.tabPathmask.Controls.Add(Me.Label14)
        Me.tabPathmask.Controls.Add(Me.txtMask_8)
        Me.tabPathmask.Controls.Add(Me.Label31)
        Me.tabPathmask.Controls.Add(Me.txtMask_7)
        Me.tabPathmask.Controls.Add(Me.Label34)
        Me.tabPathmask.Controls.Add(Me.txtMask_6)
        Me.tabPathmask.Controls.Add(Me.Label35)
        Me.tabPathmask.Controls.Add(Me.txtMask_5)
        Me.tabPathmask.Controls.Add(Me.Label36)
        Me.tabPathmask.Controls.Add(Me.txtMask_4)
        Me.tabPathmask.Controls.Add(Me.Label37)
        Me.tabPathmask.Controls.Add(Me.txtMask_3)
        Me.tabPathmask.Controls.Add(Me.Label38)
        Me.tabPathmask.Controls.Add(Me.txtMask_2)
        Me.tabPathmask.Controls.Add(Me.Label39)
        Me.tabPathmask.Controls.Add(Me.txtMask_1)
        Me.tabPathmask.Controls.Add(Me.Label40)
        Me.tabPathmask.Controls.Add(Me.txtMask_0)
        Me.tabPathmask.Controls.Add(Me.Label41)
        Me.tabPathmask.Location = New System.Drawing.Point(4, 21)
        Me.tabPathmask.Name = "tabPathmask"
        Me.tabPathmask.Size = New System.Drawing.Size(452, 247)
        Me.tabPathmask.TabIndex = 5
        Me.tabPathmask.Text = "　パスマスク　"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(13, 164)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(428, 24)
        Me.Label42.TabIndex = 21
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(11, 144)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(428, 20)
        Me.Label43.TabIndex = 20
        Me.Label43.Text = "' | ' (縦棒)で区切って複数指定できます.  例：*.exe|*.dll"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMask_9
        '
        Me.txtMask_9.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMask_9.Location = New System.Drawing.Point(280, 108)
        Me.txtMask_9.Name = "txtMask_9"
        Me.txtMask_9.Size = New System.Drawing.Size(108, 19)
        Me.txtMask_9.TabIndex = 19
        Me.txtMask_9.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(216, 108)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 20)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "マスク 1&0"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMask_8
        '
        Me.txtMask_8.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMask_8.Location = New System.Drawing.Point(280, 84)
        Me.txtMask_8.Name = "txtMask_8"
        Me.txtMask_8.Size = New System.Drawing.Size(108, 19)
        Me.txtMask_8.TabIndex = 17
        Me.txtMask_8.Text = ""
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(216, 84)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(56, 20)
        Me.Label31.TabIndex = 16
        Me.Label31.Text = "マスク &9"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMask_7
        '
        Me.txtMask_7.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMask_7.Location = New System.Drawing.Point(280, 60)
        Me.txtMask_7.Name = "txtMask_7"
        Me.txtMask_7.Size = New System.Drawing.Size(108, 19)
        Me.txtMask_7.TabIndex = 15
        Me.txtMask_7.Text = ""
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(216, 60)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(56, 20)
        Me.Label34.TabIndex = 14
        Me.Label34.Text = "マスク &8"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMask_6
        '
        Me.txtMask_6.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMask_6.Location = New System.Drawing.Point(280, 36)
        Me.txtMask_6.Name = "txtMask_6"
        Me.txtMask_6.Size = New System.Drawing.Size(108, 19)
        Me.txtMask_6.TabIndex = 13
        Me.txtMask_6.Text = ""
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(216, 36)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(56, 20)
        Me.Label35.TabIndex = 12
        Me.Label35.Text = "マスク &7"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMask_5
        '
        Me.txtMask_5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMask_5.Location = New System.Drawing.Point(280, 12)
        Me.txtMask_5.Name = "txtMask_5"
        Me.txtMask_5.Size = New System.Drawing.Size(108, 19)
        Me.txtMask_5.TabIndex = 11
        Me.txtMask_5.Text = ""
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(216, 12)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(56, 20)
        Me.Label36.TabIndex = 10
        Me.Label36.Text = "マスク &6"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMask_4
        '
        Me.txtMask_4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMask_4.Location = New System.Drawing.Point(70, 108)
        Me.txtMask_4.Name = "txtMask_4"
        Me.txtMask_4.Size = New System.Drawing.Size(108, 19)
        Me.txtMask_4.TabIndex = 9
        Me.txtMask_4.Text = ""
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(10, 108)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(56, 20)
        Me.Label37.TabIndex = 8
        Me.Label37.Text = "マスク &5"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMask_3
        '
        Me.txtMask_3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMask_3.Location = New System.Drawing.Point(70, 84)
        Me.txtMask_3.Name = "txtMask_3"
        Me.txtMask_3.Size = New System.Drawing.Size(108, 19)
        Me.txtMask_3.TabIndex = 7
        Me.txtMask_3.Text = ""
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(10, 84)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(56, 20)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "マスク &4"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMask_2
        '
        Me.txtMask_2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMask_2.Location = New System.Drawing.Point(70, 60)
        Me.txtMask_2.Name = "txtMask_2"
        Me.txtMask_2.Size = New System.Drawing.Size(108, 19)
        Me.txtMask_2.TabIndex = 5
        Me.txtMask_2.Text = ""
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(10, 60)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(56, 20)
        Me.Label39.TabIndex = 4
        Me.Label39.Text = "マスク &3"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMask_1
        '
        Me.txtMask_1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMask_1.Location = New System.Drawing.Point(70, 36)
        Me.txtMask_1.Name = "txtMask_1"
        Me.txtMask_1.Size = New System.Drawing.Size(108, 19)
        Me.txtMask_1.TabIndex = 3
        Me.txtMask_1.Text = ""
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(10, 36)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(56, 20)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "マスク &2"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMask_0
        '
        Me.txtMask_0.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMask_0.Location = New System.Drawing.Point(70, 12)
        Me.txtMask_0.Name = "txtMask_0"
        Me.txtMask_0.Size = New System.Drawing.Size(108, 19)
        Me.txtMask_0.TabIndex = 1
        Me.txtMask_0.Text = ""
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(10, 12)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(56, 20)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "マスク &1"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabEscapeExt
        '
        Me.tabEscapeExt.Controls.Add(Me.lblUsage2)
        Me.tabEscapeExt.Controls.Add(Me.Label29)
        Me.tabEscapeExt.Controls.Add(Me.txtEscapeExt_11)
        Me.tabEscapeExt.Controls.Add(Me.Label32)
        Me.tabEscapeExt.Controls.Add(Me.txtEscapeExt_10)
        Me.tabEscapeExt.Controls.Add(Me.Label33)
        Me.tabEscapeExt.Controls.Add(Me.txtEscapeExt_9)
        Me.tabEscapeExt.Controls.Add(Me.Label24)
        Me.tabEscapeExt.Controls.Add(Me.txtEscapeExt_8)
        Me.tabEscapeExt.Controls.Add(Me.Label25)
        Me.tabEscapeExt.Controls.Add(Me.txtEscapeExt_7)
        Me.tabEscapeExt.Controls.Add(Me.Label26)
        Me.tabEscapeExt.Controls.Add(Me.txtEscapeExt_6)
        Me.tabEscapeExt.Controls.Add(Me.Label27)
        Me.tabEscapeExt.Controls.Add(Me.txtEscapeExt_5)
        Me.tabEscapeExt.Controls.Add(Me.Label28)
        Me.tabEscapeExt.Controls.Add(Me.txtEscapeExt_4)
        Me.tabEscapeExt.Controls.Add(Me.Label16)
        Me.tabEscapeExt.Controls.Add(Me.txtEscapeExt_3)
        Me.tabEscapeExt.Controls.Add(Me.Label18)
        Me.tabEscapeExt.Controls.Add(Me.txtEscapeExt_2)
        Me.tabEscapeExt.Controls.Add(Me.Label20)
        Me.tabEscapeExt.Controls.Add(Me.txtEscapeExt_1)
        Me.tabEscapeExt.Controls.Add(Me.Label22)
        Me.tabEscapeExt.Controls.Add(Me.txtEscapeExt_0)
        Me.tabEscapeExt.Controls.Add(Me.Label23)
        Me.tabEscapeExt.Location = New System.Drawing.Point(4, 21)
        Me.tabEscapeExt.Name = "tabEscapeExt"
        Me.tabEscapeExt.Size = New System.Drawing.Size(452, 247)
        Me.tabEscapeExt.TabIndex = 4
        Me.tabEscapeExt.Text = "　除外拡張子　"
        '
        'lblUsage2
        '
        Me.lblUsage2.Location = New System.Drawing.Point(12, 160)
        Me.lblUsage2.Name = "lblUsage2"
        Me.lblUsage2.Size = New System.Drawing.Size(428, 24)
        Me.lblUsage2.TabIndex = 25
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(10, 140)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(428, 20)
        Me.Label29.TabIndex = 24
        Me.Label29.Text = "拡張子のピリオドは付けても付けなくてもかまいません.( '.exe' でも 'exe' でも可)"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEscapeExt_11
        '
        Me.txtEscapeExt_11.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEscapeExt_11.Location = New System.Drawing.Point(372, 36)
        Me.txtEscapeExt_11.Name = "txtEscapeExt_11"
        Me.txtEscapeExt_11.Size = New System.Drawing.Size(68, 19)
        Me.txtEscapeExt_11.TabIndex = 23
        Me.txtEscapeExt_11.Text = ""
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(308, 36)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(60, 20)
        Me.Label32.TabIndex = 22
        Me.Label32.Text = "拡張子 &12"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEscapeExt_10
        '
        Me.txtEscapeExt_10.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEscapeExt_10.Location = New System.Drawing.Point(372, 12)
        Me.txtEscapeExt_10.Name = "txtEscapeExt_10"
        Me.txtEscapeExt_10.Size = New System.Drawing.Size(68, 19)
        Me.txtEscapeExt_10.TabIndex = 21
        Me.txtEscapeExt_10.Text = ""
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(308, 12)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(60, 20)
        Me.Label33.TabIndex = 20
        Me.Label33.Text = "拡張子 &11"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEscapeExt_9
        '
        Me.txtEscapeExt_9.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEscapeExt_9.Location = New System.Drawing.Point(224, 108)
        Me.txtEscapeExt_9.Name = "txtEscapeExt_9"
        Me.txtEscapeExt_9.Size = New System.Drawing.Size(68, 19)
        Me.txtEscapeExt_9.TabIndex = 19
        Me.txtEscapeExt_9.Text = ""
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(160, 108)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 20)
        Me.Label24.TabIndex = 18
        Me.Label24.Text = "拡張子 1&0"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEscapeExt_8
        '
        Me.txtEscapeExt_8.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEscapeExt_8.Location = New System.Drawing.Point(224, 84)
        Me.txtEscapeExt_8.Name = "txtEscapeExt_8"
        Me.txtEscapeExt_8.Size = New System.Drawing.Size(68, 19)
        Me.txtEscapeExt_8.TabIndex = 17
        Me.txtEscapeExt_8.Text = ""
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(160, 84)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(56, 20)
        Me.Label25.TabIndex = 16
        Me.Label25.Text = "拡張子 &9"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEscapeExt_7
        '
        Me.txtEscapeExt_7.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEscapeExt_7.Location = New System.Drawing.Point(224, 60)
        Me.txtEscapeExt_7.Name = "txtEscapeExt_7"
        Me.txtEscapeExt_7.Size = New System.Drawing.Size(68, 19)
        Me.txtEscapeExt_7.TabIndex = 15
        Me.txtEscapeExt_7.Text = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(160, 60)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 20)
        Me.Label26.TabIndex = 14
        Me.Label26.Text = "拡張子 &8"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEscapeExt_6
        '
        Me.txtEscapeExt_6.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEscapeExt_6.Location = New System.Drawing.Point(224, 36)
        Me.txtEscapeExt_6.Name = "txtEscapeExt_6"
        Me.txtEscapeExt_6.Size = New System.Drawing.Size(68, 19)
        Me.txtEscapeExt_6.TabIndex = 13
        Me.txtEscapeExt_6.Text = ""
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(160, 36)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(56, 20)
        Me.Label27.TabIndex = 12
        Me.Label27.Text = "拡張子 &7"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEscapeExt_5
        '
        Me.txtEscapeExt_5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEscapeExt_5.Location = New System.Drawing.Point(224, 12)
        Me.txtEscapeExt_5.Name = "txtEscapeExt_5"
        Me.txtEscapeExt_5.Size = New System.Drawing.Size(68, 19)
        Me.txtEscapeExt_5.TabIndex = 11
        Me.txtEscapeExt_5.Text = ""
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(160, 12)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(56, 20)
        Me.Label28.TabIndex = 10
        Me.Label28.Text = "拡張子 &6"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEscapeExt_4
        '
        Me.txtEscapeExt_4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEscapeExt_4.Location = New System.Drawing.Point(70, 108)
        Me.txtEscapeExt_4.Name = "txtEscapeExt_4"
        Me.txtEscapeExt_4.Size = New System.Drawing.Size(68, 19)
        Me.txtEscapeExt_4.TabIndex = 9
        Me.txtEscapeExt_4.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(10, 108)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 20)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "拡張子 &5"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEscapeExt_3
        '
        Me.txtEscapeExt_3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEscapeExt_3.Location = New System.Drawing.Point(70, 84)
        Me.txtEscapeExt_3.Name = "txtEscapeExt_3"
        Me.txtEscapeExt_3.Size = New System.Drawing.Size(68, 19)
        Me.txtEscapeExt_3.TabIndex = 7
        Me.txtEscapeExt_3.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(10, 84)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 20)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "拡張子 &4"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEscapeExt_2
        '
        Me.txtEscapeExt_2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEscapeExt_2.Location = New System.Drawing.Point(70, 60)
        Me.txtEscapeExt_2.Name = "txtEscapeExt_2"
        Me.txtEscapeExt_2.Size = New System.Drawing.Size(68, 19)
        Me.txtEscapeExt_2.TabIndex = 5
        Me.txtEscapeExt_2.Text = ""
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(10, 60)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 20)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "拡張子 &3"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEscapeExt_1
        '
        Me.txtEscapeExt_1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEscapeExt_1.Location = New System.Drawing.Point(70, 36)
        Me.txtEscapeExt_1.Name = "txtEscapeExt_1"
        Me.txtEscapeExt_1.Size = New System.Drawing.Size(68, 19)
        Me.txtEscapeExt_1.TabIndex = 3
        Me.txtEscapeExt_1.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(10, 36)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 20)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "拡張子 &2"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEscapeExt_0
        '
        Me.txtEscapeExt_0.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEscapeExt_0.Location = New System.Drawing.Point(70, 12)
        Me.txtEscapeExt_0.Name = "txtEscapeExt_0"
        Me.txtEscapeExt_0.Size = New System.Drawing.Size(68, 19)
        Me.txtEscapeExt_0.TabIndex = 1
        Me.txtEscapeExt_0.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(10, 12)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(56, 20)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "拡張子 &1"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabColors
        '
        Me.tabColors.Controls.Add(Me.Label3)
        Me.tabColors.Controls.Add(Me.btnSelColor_9)
        Me.tabColors.Controls.Add(Me.btnSelColor_8)
        Me.tabColors.Controls.Add(Me.btnSelColor_7)
        Me.tabColors.Controls.Add(Me.btnSelColor_6)
        Me.tabColors.Controls.Add(Me.btnSelColor_5)
        Me.tabColors.Controls.Add(Me.btnSelColor_4)
        Me.tabColors.Controls.Add(Me.btnSelColor_3)
        Me.tabColors.Controls.Add(Me.btnSelColor_2)
        Me.tabColors.Controls.Add(Me.btnSelColor_1)
        Me.tabColors.Controls.Add(Me.btnSelColor_0)
        Me.tabColors.Controls.Add(Me.txtExt_9)
        Me.tabColors.Controls.Add(Me.lblColor_9)
        Me.tabColors.Controls.Add(Me.Label13)
        Me.tabColors.Controls.Add(Me.txtExt_8)
        Me.tabColors.Controls.Add(Me.lblColor_8)
        Me.tabColors.Controls.Add(Me.Label15)
        Me.tabColors.Controls.Add(Me.txtExt_7)
        Me.tabColors.Controls.Add(Me.lblColor_7)
        Me.tabColors.Controls.Add(Me.Label17)
        Me.tabColors.Controls.Add(Me.txtExt_6)
        Me.tabColors.Controls.Add(Me.lblColor_6)
        Me.tabColors.Controls.Add(Me.Label19)
        Me.tabColors.Controls.Add(Me.txtExt_5)
        Me.tabColors.Controls.Add(Me.lblColor_5)
        Me.tabColors.Controls.Add(Me.Label21)
        Me.tabColors.Controls.Add(Me.txtExt_4)
        Me.tabColors.Controls.Add(Me.lblColor_4)
        Me.tabColors.Controls.Add(Me.Label12)
        Me.tabColors.Controls.Add(Me.txtExt_3)
        Me.tabColors.Controls.Add(Me.lblColor_3)
        Me.tabColors.Controls.Add(Me.Label10)
        Me.tabColors.Controls.Add(Me.txtExt_2)
        Me.tabColors.Controls.Add(Me.lblColor_2)
        Me.tabColors.Controls.Add(Me.Label8)
        Me.tabColors.Controls.Add(Me.txtExt_1)
        Me.tabColors.Controls.Add(Me.lblColor_1)
        Me.tabColors.Controls.Add(Me.Label6)
        Me.tabColors.Controls.Add(Me.txtExt_0)
        Me.tabColors.Controls.Add(Me.lblColor_0)
        Me.tabColors.Controls.Add(Me.Label2)
        Me.tabColors.Location = New System.Drawing.Point(4, 21)
        Me.tabColors.Name = "tabColors"
        Me.tabColors.Size = New System.Drawing.Size(452, 247)
        Me.tabColors.TabIndex = 3
        Me.tabColors.Text = "拡張子別の表示色"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(428, 20)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "拡張子のピリオドは付けても付けなくてもかまいません.( '.exe' でも 'exe' でも可)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSelColor_9
        '
        Me.btnSelColor_9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelColor_9.Location = New System.Drawing.Point(414, 108)
        Me.btnSelColor_9.Name = "btnSelColor_9"
        Me.btnSelColor_9.Size = New System.Drawing.Size(28, 20)
        Me.btnSelColor_9.TabIndex = 39
        Me.btnSelColor_9.TabStop = False
        Me.btnSelColor_9.Tag = "9"
        Me.btnSelColor_9.Text = "..."
        '
        'btnSelColor_8
        '
        Me.btnSelColor_8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelColor_8.Location = New System.Drawing.Point(414, 84)
        Me.btnSelColor_8.Name = "btnSelColor_8"
        Me.btnSelColor_8.Size = New System.Drawing.Size(28, 20)
        Me.btnSelColor_8.TabIndex = 35
        Me.btnSelColor_8.TabStop = False
        Me.btnSelColor_8.Tag = "8"
        Me.btnSelColor_8.Text = "..."
        '
        'btnSelColor_7
        '
        Me.btnSelColor_7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelColor_7.Location = New System.Drawing.Point(414, 60)
        Me.btnSelColor_7.Name = "btnSelColor_7"
        Me.btnSelColor_7.Size = New System.Drawing.Size(28, 20)
        Me.btnSelColor_7.TabIndex = 31
        Me.btnSelColor_7.TabStop = False
        Me.btnSelColor_7.Tag = "7"
        Me.btnSelColor_7.Text = "..."
        '
        'btnSelColor_6
        '
        Me.btnSelColor_6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelColor_6.Location = New System.Drawing.Point(414, 36)
        Me.btnSelColor_6.Name = "btnSelColor_6"
        Me.btnSelColor_6.Size = New System.Drawing.Size(28, 20)
        Me.btnSelColor_6.TabIndex = 27
        Me.btnSelColor_6.TabStop = False
        Me.btnSelColor_6.Tag = "6"
        Me.btnSelColor_6.Text = "..."
        '
        'btnSelColor_5
        '
        Me.btnSelColor_5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelColor_5.Location = New System.Drawing.Point(414, 12)
        Me.btnSelColor_5.Name = "btnSelColor_5"
        Me.btnSelColor_5.Size = New System.Drawing.Size(28, 20)
        Me.btnSelColor_5.TabIndex = 23
        Me.btnSelColor_5.TabStop = False
        Me.btnSelColor_5.Tag = "5"
        Me.btnSelColor_5.Text = "..."
        '
        'btnSelColor_4
        '
        Me.btnSelColor_4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelColor_4.Location = New System.Drawing.Point(178, 108)
        Me.btnSelColor_4.Name = "btnSelColor_4"
        Me.btnSelColor_4.Size = New System.Drawing.Size(28, 20)
        Me.btnSelColor_4.TabIndex = 19
        Me.btnSelColor_4.TabStop = False
        Me.btnSelColor_4.Tag = "4"
        Me.btnSelColor_4.Text = "..."
        '
        'btnSelColor_3
        '
        Me.btnSelColor_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelColor_3.Location = New System.Drawing.Point(178, 84)
        Me.btnSelColor_3.Name = "btnSelColor_3"
        Me.btnSelColor_3.Size = New System.Drawing.Size(28, 20)
        Me.btnSelColor_3.TabIndex = 15
        Me.btnSelColor_3.TabStop = False
        Me.btnSelColor_3.Tag = "3"
        Me.btnSelColor_3.Text = "..."
        '
        'btnSelColor_2
        '
        Me.btnSelColor_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelColor_2.Location = New System.Drawing.Point(178, 60)
        Me.btnSelColor_2.Name = "btnSelColor_2"
        Me.btnSelColor_2.Size = New System.Drawing.Size(28, 20)
        Me.btnSelColor_2.TabIndex = 11
        Me.btnSelColor_2.TabStop = False
        Me.btnSelColor_2.Tag = "2"
        Me.btnSelColor_2.Text = "..."
        '
        'btnSelColor_1
        '
        Me.btnSelColor_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelColor_1.Location = New System.Drawing.Point(178, 36)
        Me.btnSelColor_1.Name = "btnSelColor_1"
        Me.btnSelColor_1.Size = New System.Drawing.Size(28, 20)
        Me.btnSelColor_1.TabIndex = 7
        Me.btnSelColor_1.TabStop = False
        Me.btnSelColor_1.Tag = "1"
        Me.btnSelColor_1.Text = "..."
        '
        'btnSelColor_0
        '
        Me.btnSelColor_0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelColor_0.Location = New System.Drawing.Point(178, 12)
        Me.btnSelColor_0.Name = "btnSelColor_0"
        Me.btnSelColor_0.Size = New System.Drawing.Size(28, 20)
        Me.btnSelColor_0.TabIndex = 3
        Me.btnSelColor_0.TabStop = False
        Me.btnSelColor_0.Tag = "0"
        Me.btnSelColor_0.Text = "..."
        '
        'txtExt_9
        '
        Me.txtExt_9.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtExt_9.Location = New System.Drawing.Point(306, 108)
        Me.txtExt_9.Name = "txtExt_9"
        Me.txtExt_9.Size = New System.Drawing.Size(68, 19)
        Me.txtExt_9.TabIndex = 37
        Me.txtExt_9.Text = ""
        '
        'lblColor_9
        '
        Me.lblColor_9.BackColor = System.Drawing.Color.Gray
        Me.lblColor_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor_9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblColor_9.Location = New System.Drawing.Point(378, 108)
        Me.lblColor_9.Name = "lblColor_9"
        Me.lblColor_9.Size = New System.Drawing.Size(32, 20)
        Me.lblColor_9.TabIndex = 38
        Me.lblColor_9.Tag = "AddSet"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(246, 108)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 20)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "拡張子 1&0"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExt_8
        '
        Me.txtExt_8.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtExt_8.Location = New System.Drawing.Point(306, 84)
        Me.txtExt_8.Name = "txtExt_8"
        Me.txtExt_8.Size = New System.Drawing.Size(68, 19)
        Me.txtExt_8.TabIndex = 33
        Me.txtExt_8.Text = ""
        '
        'lblColor_8
        '
        Me.lblColor_8.BackColor = System.Drawing.Color.LightGray
        Me.lblColor_8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor_8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblColor_8.Location = New System.Drawing.Point(378, 84)
        Me.lblColor_8.Name = "lblColor_8"
        Me.lblColor_8.Size = New System.Drawing.Size(32, 20)
        Me.lblColor_8.TabIndex = 34
        Me.lblColor_8.Tag = "AddSet"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(246, 84)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 20)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "拡張子 &9"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExt_7
        '
        Me.txtExt_7.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtExt_7.Location = New System.Drawing.Point(306, 60)
        Me.txtExt_7.Name = "txtExt_7"
        Me.txtExt_7.Size = New System.Drawing.Size(68, 19)
        Me.txtExt_7.TabIndex = 29
        Me.txtExt_7.Text = ""
        '
        'lblColor_7
        '
        Me.lblColor_7.BackColor = System.Drawing.Color.Chocolate
        Me.lblColor_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor_7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblColor_7.Location = New System.Drawing.Point(378, 60)
        Me.lblColor_7.Name = "lblColor_7"
        Me.lblColor_7.Size = New System.Drawing.Size(32, 20)
        Me.lblColor_7.TabIndex = 30
        Me.lblColor_7.Tag = "AddSet"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(246, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 20)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "拡張子 &8"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExt_6
        '
        Me.txtExt_6.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtExt_6.Location = New System.Drawing.Point(306, 36)
        Me.txtExt_6.Name = "txtExt_6"
        Me.txtExt_6.Size = New System.Drawing.Size(68, 19)
        Me.txtExt_6.TabIndex = 25
        Me.txtExt_6.Text = ""
        '
        'lblColor_6
        '
        Me.lblColor_6.BackColor = System.Drawing.Color.SaddleBrown
        Me.lblColor_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor_6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblColor_6.Location = New System.Drawing.Point(378, 36)
        Me.lblColor_6.Name = "lblColor_6"
        Me.lblColor_6.Size = New System.Drawing.Size(32, 20)
        Me.lblColor_6.TabIndex = 26
        Me.lblColor_6.Tag = "AddSet"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(246, 36)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 20)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "拡張子 &7"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExt_5
        '
        Me.txtExt_5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtExt_5.Location = New System.Drawing.Point(306, 12)
        Me.txtExt_5.Name = "txtExt_5"
        Me.txtExt_5.Size = New System.Drawing.Size(68, 19)
        Me.txtExt_5.TabIndex = 21
        Me.txtExt_5.Text = ""
        '
        'lblColor_5
        '
        Me.lblColor_5.BackColor = System.Drawing.Color.Teal
        Me.lblColor_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor_5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblColor_5.Location = New System.Drawing.Point(378, 12)
        Me.lblColor_5.Name = "lblColor_5"
        Me.lblColor_5.Size = New System.Drawing.Size(32, 20)
        Me.lblColor_5.TabIndex = 22
        Me.lblColor_5.Tag = "AddSet"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(246, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 20)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "拡張子 &6"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExt_4
        '
        Me.txtExt_4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtExt_4.Location = New System.Drawing.Point(70, 108)
        Me.txtExt_4.Name = "txtExt_4"
        Me.txtExt_4.Size = New System.Drawing.Size(68, 19)
        Me.txtExt_4.TabIndex = 17
        Me.txtExt_4.Text = ""
        '
        'lblColor_4
        '
        Me.lblColor_4.BackColor = System.Drawing.Color.Navy
        Me.lblColor_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor_4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblColor_4.Location = New System.Drawing.Point(142, 108)
        Me.lblColor_4.Name = "lblColor_4"
        Me.lblColor_4.Size = New System.Drawing.Size(32, 20)
        Me.lblColor_4.TabIndex = 18
        Me.lblColor_4.Tag = "AddSet"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 108)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 20)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "拡張子 &5"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExt_3
        '
        Me.txtExt_3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtExt_3.Location = New System.Drawing.Point(70, 84)
        Me.txtExt_3.Name = "txtExt_3"
        Me.txtExt_3.Size = New System.Drawing.Size(68, 19)
        Me.txtExt_3.TabIndex = 13
        Me.txtExt_3.Text = ""
        '
        'lblColor_3
        '
        Me.lblColor_3.BackColor = System.Drawing.Color.OliveDrab
        Me.lblColor_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblColor_3.Location = New System.Drawing.Point(142, 84)
        Me.lblColor_3.Name = "lblColor_3"
        Me.lblColor_3.Size = New System.Drawing.Size(32, 20)
        Me.lblColor_3.TabIndex = 14
        Me.lblColor_3.Tag = "AddSet"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 20)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "拡張子 &4"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExt_2
        '
        Me.txtExt_2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtExt_2.Location = New System.Drawing.Point(70, 60)
        Me.txtExt_2.Name = "txtExt_2"
        Me.txtExt_2.Size = New System.Drawing.Size(68, 19)
        Me.txtExt_2.TabIndex = 9
        Me.txtExt_2.Text = ""
        '
        'lblColor_2
        '
        Me.lblColor_2.BackColor = System.Drawing.Color.DarkGreen
        Me.lblColor_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblColor_2.Location = New System.Drawing.Point(142, 60)
        Me.lblColor_2.Name = "lblColor_2"
        Me.lblColor_2.Size = New System.Drawing.Size(32, 20)
        Me.lblColor_2.TabIndex = 10
        Me.lblColor_2.Tag = "AddSet"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 20)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "拡張子 &3"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExt_1
        '
        Me.txtExt_1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtExt_1.Location = New System.Drawing.Point(70, 36)
        Me.txtExt_1.Name = "txtExt_1"
        Me.txtExt_1.Size = New System.Drawing.Size(68, 19)
        Me.txtExt_1.TabIndex = 5
        Me.txtExt_1.Text = ""
        '
        'lblColor_1
        '
        Me.lblColor_1.BackColor = System.Drawing.Color.Blue
        Me.lblColor_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblColor_1.Location = New System.Drawing.Point(142, 36)
        Me.lblColor_1.Name = "lblColor_1"
        Me.lblColor_1.Size = New System.Drawing.Size(32, 20)
        Me.lblColor_1.TabIndex = 6
        Me.lblColor_1.Tag = "AddSet"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 20)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "拡張子 &2"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExt_0
        '
        Me.txtExt_0.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtExt_0.Location = New System.Drawing.Point(70, 12)
        Me.txtExt_0.Name = "txtExt_0"
        Me.txtExt_0.Size = New System.Drawing.Size(68, 19)
        Me.txtExt_0.TabIndex = 1
        Me.txtExt_0.Text = ""
        '
        'lblColor_0
        '
        Me.lblColor_0.BackColor = System.Drawing.Color.Red
        Me.lblColor_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor_0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblColor_0.Location = New System.Drawing.Point(142, 12)
        Me.lblColor_0.Name = "lblColor_0"
        Me.lblColor_0.Size = New System.Drawing.Size(32, 20)
        Me.lblColor_0.TabIndex = 2
        Me.lblColor_0.Tag = "AddSet"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "拡張子 &1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pctHelp
        '
        Me.pctHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pctHelp.Location = New System.Drawing.Point(72, 296)
        Me.pctHelp.Name = "pctHelp"
        Me.pctHelp.Size = New System.Drawing.Size(19, 20)
        Me.pctHelp.TabIndex = 565
        Me.pctHelp.TabStop = False
        '
        'pctHelp1
        '
        Me.pctHelp1.Image = CType(resources.GetObject("pctHelp1.Image"), System.Drawing.Image)
        Me.pctHelp1.Location = New System.Drawing.Point(72, 296)
        Me.pctHelp1.Name = "pctHelp1"
        Me.pctHelp1.Size = New System.Drawing.Size(20, 20)
        Me.pctHelp1.TabIndex = 567
        Me.pctHelp1.TabStop = False
        Me.pctHelp1.Visible = False
        '
        'pctHelp0
        '
        Me.pctHelp0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pctHelp0.Image = CType(resources.GetObject("pctHelp0.Image"), System.Drawing.Image)
        Me.pctHelp0.Location = New System.Drawing.Point(72, 296)
        Me.pctHelp0.Name = "pctHelp0"
        Me.pctHelp0.Size = New System.Drawing.Size(20, 20)
        Me.pctHelp0.TabIndex = 566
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
        Me.mItemTopic.Text = "トピック(&H)"
        '
        'dlgOption
        '
        Me.AcceptButton = Me.btnRet
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(474, 335)
        Me.Controls.Add(Me.pctHelp)
        Me.Controls.Add(Me.pctHelp1)
        Me.Controls.Add(Me.pctHelp0)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnRet)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "dlgOption"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "詳細設定"
        Me.TabControl1.ResumeLayout(False)
        Me.tabOption.ResumeLayout(False)
        Me.tabTimeSpan.ResumeLayout(False)
        Me.tabPathmask.ResumeLayout(False)
        Me.tabEscapeExt.ResumeLayout(False)
        Me.tabColors.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
