' Declares the main window of a Windows Forms program together with its entry point: Main starts a
' message loop on a new instance, and the constructor builds the controls before anything else can
' touch them. The Friend WithEvents fields hold those controls so that handlers in other parts of
' this partial class can bind to them with Handles clauses. After the designer region come fields
' that the form's other members share: the target file list, running counts, load and cancel
' flags, fixed list column widths, a column sorter, the wildcard mask, a delimiter, a subfolder
' list and an array of twelve check boxes. Dispose releases the designer's component container
' before it hands off to the base form.
Option Strict On
Option Explicit On
Imports Microsoft.Win32
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' Each field stays Nothing until InitializeComponent assigns it, and WithEvents means that
    ''' assigning a new object to a field moves any Handles-bound handlers from the old control to
    ''' the new one.
    ''' </summary>
    Friend WithEvents tabFilter As System.Windows.Forms.TabPage
    Friend WithEvents tabProperty As System.Windows.Forms.TabPage
    Friend WithEvents chkFilterSave As System.Windows.Forms.CheckBox
    Friend WithEvents mItemWindwOrg As System.Windows.Forms.MenuItem
    Friend WithEvents sbFiles As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mItemFileOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mItemWindow As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWindow As System.Windows.Forms.MenuItem
    Friend WithEvents chkSubFolder As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkExtSave As System.Windows.Forms.CheckBox
    Friend WithEvents sbEscapeExt1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbEscapeExt0 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pctHelp0 As System.Windows.Forms.PictureBox
    Friend WithEvents mItemCopyPath As System.Windows.Forms.MenuItem
    Friend WithEvents pctHelp1 As System.Windows.Forms.PictureBox
    Friend WithEvents mItemCopyName As System.Windows.Forms.MenuItem
    Friend WithEvents pctHelp As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' chkExt_0 through chkExt_11 are twelve check boxes, which is the same count as the slots in
    ''' chkEscapeExt at the end of the class.
    ''' </summary>
    Friend WithEvents chkExt_10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkExt_11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkExt_9 As System.Windows.Forms.CheckBox
    Friend WithEvents tabShift As System.Windows.Forms.TabPage
    Friend WithEvents tabExt As System.Windows.Forms.TabPage
    Friend WithEvents chkExt_6 As System.Windows.Forms.CheckBox
    Friend WithEvents mItemAllSelect As System.Windows.Forms.MenuItem
    Friend WithEvents mItemReset As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents chkExt_7 As System.Windows.Forms.CheckBox
    Friend WithEvents boxProp_0 As System.Windows.Forms.GroupBox
    Friend WithEvents chkProp_0 As System.Windows.Forms.CheckBox
    Friend WithEvents boxProp_1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkExt_8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkProp_1 As System.Windows.Forms.CheckBox
    Friend WithEvents boxProp_2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkProp_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkExt_3 As System.Windows.Forms.CheckBox
    Friend WithEvents boxProp_3 As System.Windows.Forms.GroupBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents chkProp_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkExt_4 As System.Windows.Forms.CheckBox
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The attribute radio buttons come in pairs: chkHidden with chkHidden_off, and likewise for
    ''' ReadOnly, Archive and System. Radio buttons that sit in the same container clear each other
    ''' when one is checked, so the layout decides which buttons exclude each other.
    ''' </summary>
    Friend WithEvents chkHidden_off As System.Windows.Forms.RadioButton
    Friend WithEvents mItemTopic As System.Windows.Forms.MenuItem
    Friend WithEvents chkExt_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkReadOnly_off As System.Windows.Forms.RadioButton
    Friend WithEvents chkArchive_off As System.Windows.Forms.RadioButton
    Friend WithEvents chkSystem_off As System.Windows.Forms.RadioButton
    Friend WithEvents sbMode As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbProp As System.Windows.Forms.StatusBarPanel
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents chkExt_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUpdate_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUpdate_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUpdate_2 As System.Windows.Forms.CheckBox
    Friend WithEvents optAwase_0 As System.Windows.Forms.RadioButton
    Friend WithEvents optAwase_1 As System.Windows.Forms.RadioButton
    Friend WithEvents chkProperty As System.Windows.Forms.CheckBox
    Friend WithEvents chkArchive As System.Windows.Forms.RadioButton
    Friend WithEvents chkSystem As System.Windows.Forms.RadioButton
    Friend WithEvents chkHidden As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnRet As System.Windows.Forms.Button
    Friend WithEvents chkExt_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnAll As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents btnPath As System.Windows.Forms.Button
    Friend WithEvents cmbMask As System.Windows.Forms.ComboBox
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents chkUseVersion As System.Windows.Forms.CheckBox
    Friend WithEvents chkExt_0 As System.Windows.Forms.CheckBox
    Friend WithEvents mItemAbout As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents mnuOption As System.Windows.Forms.MenuItem
    Friend WithEvents mItemClose As System.Windows.Forms.MenuItem
    Friend WithEvents mItemHelp As System.Windows.Forms.MenuItem
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents mItemRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents mItemOpenFolder As System.Windows.Forms.MenuItem
    Friend WithEvents mItemSetWidth As System.Windows.Forms.MenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbTimeSpan As System.Windows.Forms.ComboBox
    Friend WithEvents mItemPos As System.Windows.Forms.MenuItem
    Friend WithEvents mItemOption As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents lblPathMask As System.Windows.Forms.Label
    Friend WithEvents cmbPath As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' dateNewTime_0 to dateNewTime_2 use the same index range, 0 to 2, as chkUpdate_0 to
    ''' chkUpdate_2 and chkIdt_0 to chkIdt_2.
    ''' </summary>
    Friend WithEvents dateNewTime_1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dateNewTime_0 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dateNewTime_2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkBefore As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkIdt_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkIdt_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIdt_0 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A DomainUpDown steps through a list of string items, not a numeric range, so under Option
    ''' Strict any value read from UpDownY, UpDownM, UpDownD, UpDownH, UpDownMn or UpDownS is text
    ''' and must be converted explicitly.
    ''' </summary>
    Friend WithEvents UpDownD As System.Windows.Forms.DomainUpDown
    Friend WithEvents UpDownM As System.Windows.Forms.DomainUpDown
    Friend WithEvents UpDownY As System.Windows.Forms.DomainUpDown
    Friend WithEvents chkReadOnly As System.Windows.Forms.RadioButton
    Friend WithEvents UpDownH As System.Windows.Forms.DomainUpDown
    Friend WithEvents UpDownS As System.Windows.Forms.DomainUpDown
    Friend WithEvents UpDownMn As System.Windows.Forms.DomainUpDown
    Friend WithEvents chkAfter As System.Windows.Forms.CheckBox
    Friend WithEvents optThisTime As System.Windows.Forms.RadioButton
    Friend WithEvents optFromFile As System.Windows.Forms.RadioButton
    Friend WithEvents box_0 As System.Windows.Forms.GroupBox
    Friend WithEvents box_1 As System.Windows.Forms.GroupBox
    Friend WithEvents box_4 As System.Windows.Forms.GroupBox
    Friend WithEvents tabDay As System.Windows.Forms.TabPage
    Friend WithEvents box_3 As System.Windows.Forms.GroupBox
    Friend WithEvents box_2 As System.Windows.Forms.GroupBox
    Friend WithEvents DateFilter_Day As System.Windows.Forms.DateTimePicker
    Friend WithEvents TimeTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents TimeFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents sbFilter1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents DateFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mConItemEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mConItemRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents mConItemKeyFile As System.Windows.Forms.MenuItem
    Friend WithEvents mConItemFolderOpen As System.Windows.Forms.MenuItem
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mItemDeleteHistory As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents chkDay As System.Windows.Forms.CheckBox
    Friend WithEvents chkKikan As System.Windows.Forms.CheckBox
    Friend WithEvents chkTimeSpan As System.Windows.Forms.CheckBox

#Region "Windows 用 Form デザイナで必要です。"
    ''' <summary>
    ''' Container the form owns for components that the designer creates. The Nothing check in
    ''' Dispose covers the case where it was never created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
#End Region

    ''' <summary>
    ''' STAThread makes the main thread a single-threaded apartment, which Windows Forms needs for
    ''' COM-based features such as the clipboard and the common file and folder dialogs.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Application.Run shows the form and blocks in its message loop until the form closes.
        ' Main then returns and the process ends.
        Application.Run(New frmMain())
    End Sub

    ''' <summary>
    ''' InitializeComponent has to run here before any other member reads a control field, because
    ''' until then every Friend WithEvents field is Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' disposing is True when Dispose or Close is called explicitly, so the managed components are
    ''' released only in that case. On the finalizer path it is False, and only the base class
    ''' cleans up.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs in both cases so that the base form can free its window handle and its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub
#End Region
    ''' <summary>
    ''' No bounds are given, so the array is Nothing until it is assigned, and reading its Length
    ''' before that throws.
    ''' </summary>
    Private strTargetFiles() As String
    ' ★表示カウント
    ' ファイル総数
    Private iCount As Integer = 0
    Private cCount As Integer = 0
    'ロード済フラグ
    Private IsLoaded As Boolean = False
    'キャンセルボタン
    Private IsCancel As Boolean = False
    Private IsCancelTrue As Boolean = False
    ''' <summary>
    ''' Starts as the Japanese literal for "same date and time", so any comparison against
    ''' UpdateMode sees that mode until something assigns another value.
    ''' </summary>
    Private UpdateMode As String = "同一日時"
    Private IsClear As Boolean = False
    'リスト幅
    Private Const COLW_FILE As Integer = 156
    ''' <summary>
    ''' Widths are in pixels. If the list shows one file, one folder, one attribute and one time
    ''' column, the total is 156 + 175 + 40 + 175 = 546 pixels.
    ''' </summary>
    Private Const COLW_FOLDER As Integer = 175
    ''' <summary>属性列幅</summary>
    Private Const COLW_ATTR As Integer = 40
    ''' <summary>時間列幅</summary>
    Private Const COLW_TIME As Integer = 175
    ''' <summary>
    ''' FileVersionInfo lives in System.Diagnostics, which this file does not import, so the name
    ''' resolves through a project-level import. The field is Nothing until assigned.
    ''' </summary>
    Private vi As FileVersionInfo
    ''' <summary>
    ''' カラムソート機能を実装する為の ListViewItemComparer の作成
    ''' </summary>
    Private listViewItemSorter As clsSort.ListViewItemComparer
    '
    ' パスマスク
    '
    ''' <summary>
    ''' A wildcard mask that matches every file name.
    ''' </summary>
    Private Const PATHMASK As String = "*.*"
    ''' <summary>
    ''' The vertical bar is a character Windows does not allow in file or folder names, so it cannot
    ''' collide with any text taken from a path.
    ''' </summary>
    Private Const DMT As String = "|"
    ' サブフォルダ
    ''' <summary>
    ''' ArrayList holds Object, so under Option Strict On each item must be cast explicitly when
    ''' read.
    ''' </summary>
    Private subFolders As New ArrayList
    ''' <summary>
    ''' A String with no initializer is Nothing until assigned, so any code that reads it first must
    ''' allow for that.
    ''' </summary>
    Private WorkSubPath As String
    ' 置換除外拡張子チェック配列
    ''' <summary>
    ''' An upper bound of 11 gives twelve elements, indices 0 to 11, the same count as chkExt_0
    ''' through chkExt_11.
    ''' </summary>
    Private chkEscapeExt(11) As CheckBox
End Class
