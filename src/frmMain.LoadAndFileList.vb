' Builds the main window from the saved settings, then fills the file list, and writes the
' window's state back to the settings when it closes. On load, the config file is read if it
' exists, and the settings fill in the menus, the folder and mask boxes, the list columns, the
' offset spinners and the extension checkboxes; command-line arguments can override the folder and
' the mask. GetFileList lists the files in WorkPath and, when subfolders are included, in every
' folder that GetSubfolders returns depth first. It then attaches a column comparer, sizes the
' columns, updates the buttons and the count, and resets the cancel flags. The state these
' routines share is WorkPath, iCount, subFolders, IsCancel and appSettings.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text  'SJIS
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Partial Public Class frmMain
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' ロード
  ''' </summary>
  Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
    Dim i As Integer
    Dim Co As ComboBox
    Dim LV As ListView

    '描画中
    Me.Hide()

    Me.Text = "フレックスタイムスタンプ"

    ' 最小ウィンドウサイズ
    Me.MinimumSize = New Size(600, 400)

    'アプリケーション情報取得
    GetAppInfo()
    ' ヘルプファイル
    helpfile = App.AppPath & "\" & App.AppEXEName & ".chm"

    ' マニフェストファイル確認 生成
    If Not System.IO.File.Exists(App.AppPath & "\" & _
                               App.AppEXEName & ".exe.manifest") Then
      MakeManifestFile()
    End If

    ' 設定ファイル
    INI_FILENAME = App.AppPath & "\" & App.AppEXEName & ".config"
    ' When no config file exists, LoadSettings is skipped and appSettings takes whatever
    ' clsConfig.Instance holds.
    If System.IO.File.Exists(INI_FILENAME) Then
      clsConfig.LoadSettings()
    End If

    ' This is read after the load so that every setting applied below comes from the file when one
    ' was found.
    appSettings = clsConfig.Instance

    mItemSetWidth.Checked = appSettings.IsAdjustWidth
    mItemPos.Checked = appSettings.IsWindowPosition
    ' Excelブック情報からタイムスタンプセット
    chkUseVersion.Visible = appSettings.IsVersionToTime

    If mItemPos.Checked = True Then
      GetFormPosition()
    End If

    ' 背景色とフォント色取得
    GetColors()

    ' フォルダヒストリー
    SetFolderHistory()

    ' 作業フォルダ、マスク
    If System.IO.Directory.Exists(appSettings.OpenFolder0) = True Then
      WorkPath = appSettings.OpenFolder0
    Else
      ' A remembered folder that no longer exists falls back to the program's own folder.
      WorkPath = App.AppPath
    End If
    cmbPath.Text = WorkPath

    Co = cmbMask
    Co.Items.Clear()
    ' PATHMASK is always the first entry. Up to ten saved masks follow, and empty slots are
    ' skipped, so the list holds between 1 and 11 items.
    Co.Items.Add(PATHMASK)
    If appSettings.PathMask0 <> "" Then
      Co.Items.Add(appSettings.PathMask0)
    End If
    If appSettings.PathMask1 <> "" Then
      Co.Items.Add(appSettings.PathMask1)
    End If
    If appSettings.PathMask2 <> "" Then
      Co.Items.Add(appSettings.PathMask2)
    End If
    If appSettings.PathMask3 <> "" Then
      Co.Items.Add(appSettings.PathMask3)
    End If
    If appSettings.PathMask4 <> "" Then
      Co.Items.Add(appSettings.PathMask4)
    End If
    If appSettings.PathMask5 <> "" Then
      Co.Items.Add(appSettings.PathMask5)
    End If
    If appSettings.PathMask6 <> "" Then
      Co.Items.Add(appSettings.PathMask6)
    End If
    If appSettings.PathMask7 <> "" Then
      Co.Items.Add(appSettings.PathMask7)
    End If
    If appSettings.PathMask8 <> "" Then
      Co.Items.Add(appSettings.PathMask8)
    End If
    If appSettings.PathMask9 <> "" Then
      Co.Items.Add(appSettings.PathMask9)
    End If

    Co.Text = PATHMASK
    Co = Nothing


    '' カラム追加
    LV = ListView1
    LV.View = View.Details
    LV.Columns.Add("ファイル名", COLW_FILE, _
                   HorizontalAlignment.Left)
    ' The subfolder column starts at width 0, so it is hidden. GetFileList reveals it only when
    ' auto-width is on and subfolders are included.
    LV.Columns.Add("サブフォルダ", 0, _
                   HorizontalAlignment.Left)
    LV.Columns.Add("属性", COLW_ATTR, _
                   HorizontalAlignment.Center)
    LV.Columns.Add("更新日付", COLW_TIME, _
                   HorizontalAlignment.Left)
    LV.Columns.Add("変更後", COLW_TIME, _
                   HorizontalAlignment.Left)
    LV.HideSelection = False
    LV = Nothing

    With Me.cmbTimeSpan
      .Items.Clear()
      .Items.Add("AM")
      .Items.Add("PM")
      .Items.Add(appSettings.FilterMemTimeText0)
      .Items.Add(appSettings.FilterMemTimeText1)
      .Items.Add(appSettings.FilterMemTimeText2)
    End With

    'フィルタ日付、時間設定
    GetFilterMemSet()

    ' The minute and second spinners are usable only when the IsUseMinute setting is on.
    Me.UpDownMn.Enabled = appSettings.IsUseMinute
    Me.UpDownS.Enabled = appSettings.IsUseMinute

    ' 変更
    With Me.UpDownY
      .Items.Clear()
      ' The items run from +12 down to -12, 25 entries in all, so index 12 is the value 0 and the
      ' spinner starts at no change.
      For i = 12 To -12 Step -1
        .Items.Add(i)
      Next
      .SelectedIndex = 12
    End With
    ' 変更
    With Me.UpDownM
      .Items.Clear()
      For i = 12 To -12 Step -1
        .Items.Add(i)
      Next
      .SelectedIndex = 12
    End With
    ' 変更
    With Me.UpDownD
      .Items.Clear()
      ' This gives 63 entries from +31 to -31, and index 31 is 0.
      For i = 31 To -31 Step -1
        .Items.Add(i)
      Next
      .SelectedIndex = 31
    End With
    ' 変更
    With Me.UpDownH
      .Items.Clear()
      ' This gives 49 entries from +24 to -24, and index 24 is 0.
      For i = 24 To -24 Step -1
        .Items.Add(i)
      Next
      .SelectedIndex = 24
    End With
    ' 変更
    With Me.UpDownMn
      .Items.Clear()
      ' This gives 121 entries from +60 to -60, and index 60 is 0.
      For i = 60 To -60 Step -1
        .Items.Add(i)
      Next
      .SelectedIndex = 60
    End With
    ' 変更
    With Me.UpDownS
      .Items.Clear()
      For i = 60 To -60 Step -1
        .Items.Add(i)
      Next
      .SelectedIndex = 60
    End With

    '   ' ***** コマンドライン引数チェック *****
    Dim Args() As String
    Dim workDir As String

    Args = System.Environment.GetCommandLineArgs()

    ' The loop starts at 1 because element 0 is the program path. A path to an existing file
    ' selects its folder; for example, C:\a\b.txt gives C:\a, and in drop mode b.txt becomes the
    ' mask. Any other argument is tried as a folder. Only existing folders are taken, so the last
    ' valid argument wins.
    For i = 1 To Args.GetLength(0) - 1
      ' フォルダ
      If System.IO.File.Exists(Args(i)) = True Then
        workDir = System.IO.Path.GetDirectoryName(Args(i))
        ' ドロップモード
        If appSettings.IsDropFileMode Then
          cmbMask.Text = System.IO.Path.GetFileName(Args(i))
        End If
      Else
        workDir = Args(i)
      End If
      If System.IO.Directory.Exists(workDir) = True Then
        WorkPath = workDir
        cmbPath.Text = WorkPath
      End If
    Next

    ' 置換除外拡張子
    chkEscapeExt(0) = Me.chkExt_0
    ' The array lets later code reach the twelve checkboxes by index.
    chkEscapeExt(1) = Me.chkExt_1
    chkEscapeExt(2) = Me.chkExt_2
    chkEscapeExt(3) = Me.chkExt_3
    chkEscapeExt(4) = Me.chkExt_4
    chkEscapeExt(5) = Me.chkExt_5
    chkEscapeExt(6) = Me.chkExt_6
    chkEscapeExt(7) = Me.chkExt_7
    chkEscapeExt(8) = Me.chkExt_8
    chkEscapeExt(9) = Me.chkExt_9
    chkEscapeExt(10) = Me.chkExt_10
    chkEscapeExt(11) = Me.chkExt_11

    Me.chkExtSave.Checked = appSettings.IsEscapeExtensionSet
    ' A saved extension replaces the checkbox caption only when it is not empty; otherwise the
    ' caption stays as designed.
    If appSettings.EscapeExtension0 <> "" Then
      chkEscapeExt(0).Text = appSettings.EscapeExtension0
    End If
    If appSettings.EscapeExtension1 <> "" Then
      chkEscapeExt(1).Text = appSettings.EscapeExtension1
    End If
    If appSettings.EscapeExtension2 <> "" Then
      chkEscapeExt(2).Text = appSettings.EscapeExtension2
    End If
    If appSettings.EscapeExtension3 <> "" Then
      chkEscapeExt(3).Text = appSettings.EscapeExtension3
    End If
    If appSettings.EscapeExtension4 <> "" Then
      chkEscapeExt(4).Text = appSettings.EscapeExtension4
    End If
    If appSettings.EscapeExtension5 <> "" Then
      chkEscapeExt(5).Text = appSettings.EscapeExtension5
    End If
    If appSettings.EscapeExtension6 <> "" Then
      chkEscapeExt(6).Text = appSettings.EscapeExtension6
    End If
    If appSettings.EscapeExtension7 <> "" Then
      chkEscapeExt(7).Text = appSettings.EscapeExtension7
    End If
    If appSettings.EscapeExtension8 <> "" Then
      chkEscapeExt(8).Text = appSettings.EscapeExtension8
    End If
    If appSettings.EscapeExtension9 <> "" Then
      chkEscapeExt(9).Text = appSettings.EscapeExtension9
    End If
    If appSettings.EscapeExtension10 <> "" Then
      chkEscapeExt(10).Text = appSettings.EscapeExtension10
    End If
    If appSettings.EscapeExtension11 <> "" Then
      chkEscapeExt(11).Text = appSettings.EscapeExtension11
    End If

    ' Each checkbox is enabled only when an extension is saved for its slot, whatever its caption
    ' says.
    chkExt_0.Enabled = (appSettings.EscapeExtension0 <> "")
    chkExt_1.Enabled = (appSettings.EscapeExtension1 <> "")
    chkExt_2.Enabled = (appSettings.EscapeExtension2 <> "")
    chkExt_3.Enabled = (appSettings.EscapeExtension3 <> "")
    chkExt_4.Enabled = (appSettings.EscapeExtension4 <> "")
    chkExt_5.Enabled = (appSettings.EscapeExtension5 <> "")
    chkExt_6.Enabled = (appSettings.EscapeExtension6 <> "")
    chkExt_7.Enabled = (appSettings.EscapeExtension7 <> "")
    chkExt_8.Enabled = (appSettings.EscapeExtension8 <> "")
    chkExt_9.Enabled = (appSettings.EscapeExtension9 <> "")
    chkExt_10.Enabled = (appSettings.EscapeExtension10 <> "")
    chkExt_11.Enabled = (appSettings.EscapeExtension11 <> "")
    GetEscapeExt()
    pctHelp.Image = pctHelp0.Image

    ToolTip1.SetToolTip(Me.cmbMask, _
      "区切文字 | で区切って複数指定できます *.exe|*.dll")
    ToolTip1.SetToolTip(Me.lblPathMask, "セットしたパスマスクを 10 個まで記憶")

    ' The list is filled while the form is still hidden, so it appears with its first listing
    ' already shown.
    GetFileList()

    '' 描画中
    Me.Show()

  End Sub

  ''' <summary>
  ''' 終了
  ''' </summary>
  Private Sub frmMain_Closing(sender As Object, e As CancelEventArgs) _
    Handles Me.Closing
    ' 直近閉じた時の状態保存
    appSettings.IsAdjustWidth = mItemSetWidth.Checked
    ' Each filter value is stored only when its remember flag is on; otherwise the earlier stored
    ' value is kept.
    If appSettings.IsFilterMemDay Then
      appSettings.FilterMemDayValue = DateFilter_Day.Value
    End If
    If appSettings.IsFilterMemInterval Then
      appSettings.FilterMemIntervalFromValue = DateFrom.Value
      appSettings.FilterMemIntervalToValue = DateTo.Value
    End If
    If appSettings.IsFilterMemTime Then
      appSettings.FilterMemTimeFromValue0 = TimeFrom.Value
      appSettings.FilterMemTimeToValue0 = TimeTo.Value
    End If
    ' フォームの表示位置
    appSettings.IsWindowPosition = mItemPos.Checked
    ' The position is saved only while the menu item is checked, which matches the check on load.
    If mItemPos.Checked Then
      SaveFormPosition()
    End If
    ' フィルタ日付、時間設定
    WriteFilterMemSet()
    ' 置換除外拡張子リスト
    WriteEscapeExt()

    ' フォルダヒストリー
    WriteFolderHistory()

    ' 設定ファイル保存
    clsConfig.SaveSettings()

  End Sub

  ''' <summary>
  ''' サブフォルダ取得
  ''' </summary>
  ''' <param name="folderName"></param>
  ''' <param name="subFolders"></param>
  Private Shared Sub GetSubfolders(ByVal folderName As String, ByRef subFolders As ArrayList)
    ' サブフォルダのリストを取得する。
    Dim sub_folder_name As String
    ' Depth first: each folder is added before its own subfolders. A folder that cannot be read
    ' adds no subfolders, and the walk goes on with the others.
    Try
      For Each sub_folder_name In Directory.GetDirectories(folderName)
        ' サブフォルダを追加する。
        subFolders.Add(sub_folder_name)

        ' サブフォルダのサブフォルダを再帰的に取得する。
        GetSubfolders(sub_folder_name, subFolders)
      Next sub_folder_name
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' ファイルリスト取得
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub GetFileList()

    '' 待
    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

    'ファイルリストビュー取得
    iCount = 0
    ' The counters are reset before the scan, because the scan adds to them.
    cCount = 0

    Dim LV As ListView

    LV = ListView1
    ' The old comparer is detached before the list is refilled, and a new one is attached only
    ' after all files are added.
    LV.ListViewItemSorter = Nothing
    LV.Items.Clear()
    LV.Font = New Font("ＭＳ ゴシック", 10.0!)
    LV = Nothing
    ' 対象ファイル取得
    GetFileNames(WorkPath, 0)

    ' サブフォルダ取得
    If Me.chkSubFolder.Checked = True Then
      ' The list is cleared so that folders from an earlier scan are not listed again.
      subFolders.Clear()
      GetSubfolders(WorkPath, subFolders)
      For Each subF As String In subFolders
        ' サブフォルダファイル取得
        GetFileNames(subF, iCount)
        ' The cancel flag is checked after each subfolder, so a cancel stops the remaining folders
        ' but keeps the files already added. Finally clears the flag afterwards.
        If IsCancel Then
          Exit For
        End If
      Next
    End If


    Try
      LV = ListView1

      ' アイテム並び替え
      Me.listViewItemSorter = New clsSort.ListViewItemComparer()
      ' There is one mode per column, in column order: name, subfolder and attribute compare as
      ' text, and the two date columns compare as DateTime.
      Me.listViewItemSorter.ColumnModes = New clsSort.ListViewItemComparer.ComparerMode() _
          {clsSort.ListViewItemComparer.ComparerMode.String, _
            clsSort.ListViewItemComparer.ComparerMode.String, _
            clsSort.ListViewItemComparer.ComparerMode.String, _
            clsSort.ListViewItemComparer.ComparerMode.DateTime, _
            clsSort.ListViewItemComparer.ComparerMode.DateTime}
      Me.ListView1.ListViewItemSorter = Me.listViewItemSorter
      LV.Sorting = System.Windows.Forms.SortOrder.Ascending

      ' 幅再調整
      If mItemSetWidth.Checked Then
        Dim col As ColumnHeader
        For Each col In LV.Columns
          ' A width of -2 sizes each column automatically to fit its header. This also unhides the
          ' subfolder column, so that column is set back to 0 when subfolders are not listed.
          col.Width = -2
        Next
        If Me.chkSubFolder.Checked = False Then
          ' サブフォルダチェックなしは非表示
          Me.ListView1.Columns(1).Width = 0
        End If
      End If

      ' すべて選択
      If appSettings.IsAllSelect Then
        btnAll.PerformClick()
      End If
      LV = Nothing

      ' The count is taken again from the items actually in the list, replacing what the scan
      ' accumulated.
      iCount = ListView1.Items.Count

      Dim Enab As Boolean
      ' With an empty list, the select-all, reset and apply buttons are disabled.
      Enab = (ListView1.Items.Count <> 0)
      btnAll.Enabled = Enab
      btnReset.Enabled = Enab
      btnRet.Enabled = Enab

      sbFiles.Text = iCount.ToString

      ' The first row is selected only when there is one, so an empty list never touches Items(0).
      If iCount <> 0 Then
        ListView1.Items(0).Selected = True
        ' ファイルのメニューは FocusedItem を使うので,選択した行にフォーカスも置く
        ListView1.Items(0).Focused = True
      End If

      ' フォルダヒストリー
      SaveFolderHistory()

      cmbPath.Text = WorkPath
      ' フォーカスセット
      ListView1.Select()

    Catch ex As Exception

    Finally
      ' Finally runs even when a step above throws, so the load flag, the cancel flags and the
      ' cursor are reset after every scan.
      IsLoaded = True
      IsCancel = False
      IsCancelTrue = False

      ''  通常
      System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Try

  End Sub


End Class
