' Handles the main window's events. Folders reach WorkPath from the folder dialog, the path
' combo's history, or files and folders dropped on the list; a path that exists is then reloaded
' through GetFileList. Rows in ListView1 keep a subfolder in column 1, a source time in column 3
' and the edit time in column 4. SetAdjustTime, SetVersionTime, SetTday and SetFromFileTime
' rewrite column 4 from the shift boxes, file versions, the clock or the focused file. IsLoaded
' and IsClear gate those recalculations. The last part moves window position, folder history, row
' colors, filters and excluded extensions between the controls and appSettings, in orders the
' restore code depends on.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " ローカル変数定義 "

#End Region

#Region " 項目操作 "

    ''' <summary>
    ''' Sets Selected on every row, so the ListView raises SelectedIndexChanged as rows change and
    ''' the status bar and menu states below follow. An empty list changes nothing but still takes
    ''' the focus.
    ''' </summary>
    Private Sub SetAllItemsSelected(ByVal IsSelect As Boolean)
        '全部選択,解除
        Dim Item As ListViewItem

        For Each Item In ListView1.Items
            Item.Selected = IsSelect
        Next
        '最後にフォーカスセット
        ListView1.Select()
    End Sub

    ''' <summary>
    ''' The buttons and the two menu items below share SetAllItemsSelected, so selecting with a
    ''' button or a menu behaves the same.
    ''' </summary>
    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        SetAllItemsSelected(True)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        SetAllItemsSelected(False)
    End Sub

    Private Sub mItemAllSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemAllSelect.Click
        SetAllItemsSelected(True)
    End Sub

    Private Sub mItemReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemReset.Click
        SetAllItemsSelected(False)
    End Sub

    ''' <summary>
    ''' Opens the help file at its index page only when the file exists; otherwise it warns and
    ''' returns. Any error while showing help is reported with its Err number.
    ''' </summary>
    Private Sub HelpOpen()
        Try
            If System.IO.File.Exists(helpfile) Then
                ' The topic is the help file path, then ::/ and the page path inside the file, so
                ' the viewer opens Index1.html.
                Help.ShowHelp(Me, helpfile, HelpNavigator.Topic, helpfile & "::/_RESOURCE/Index1.html")
            Else
                MsgBox("ヘルプファイルがありません。", MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message & " (" & Err.Number & ")", MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
        End Try
    End Sub

    Private Sub mItemHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemHelp.Click
        HelpOpen()
    End Sub
    ''' <summary>
    ''' Help shows the index page through HelpOpen; Topic shows the manual page through
    ''' HelpTopicOpen.
    ''' </summary>
    Private Sub mItemTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemTopic.Click
        HelpTopicOpen()
    End Sub

    ''' <summary>
    ''' Forms shown with ShowDialog are not disposed when they close, so each dialog is disposed
    ''' here once it returns.
    ''' </summary>
    Private Sub mItemAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemAbout.Click
        ' バージョン情報は frmMain のアイコンを使うので Owner に frmMain を渡す
        With New frmAbout
            .ShowDialog(Me)
            .Dispose()
        End With
    End Sub

    Private Sub mItemOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemOption.Click
        ' 詳細設定は保存時に Owner の frmMain へ設定を反映する
        With New dlgOption
            .ShowDialog(Me)
            .Dispose()
        End With
    End Sub

    Private Sub mItemClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves both menu items and flips the check mark of whichever item raised the
    ''' click.
    ''' </summary>
    Private Sub mItemSetWidth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemSetWidth.Click, mItemPos.Click
        ' 列幅自動調節・ウィンドウ位置保存の切替.終了時に保存される
        CType(sender, MenuItem).Checked = Not CType(sender, MenuItem).Checked
    End Sub


#End Region

#Region " フォルダ操作 "

    ''' <summary>
    ''' Same as HelpOpen, but it opens manual.html and the error message leaves out the Err number.
    ''' </summary>
    Private Sub HelpTopicOpen()
        Try
            If System.IO.File.Exists(helpfile) Then
                Help.ShowHelp(Me, helpfile, HelpNavigator.Topic, helpfile & "::/_RESOURCE/manual.html")
            Else
                MsgBox("ヘルプファイルがありません。", MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
        End Try
    End Sub

    Private Sub pctHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pctHelp.Click
        HelpTopicOpen()
    End Sub

    ''' <summary>
    ''' Pressing shows pctHelp1's image and releasing restores pctHelp0's, so the picture looks like
    ''' a button being pressed.
    ''' </summary>
    Private Sub pctHelp_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pctHelp.MouseDown
        pctHelp.Image = pctHelp1.Image
    End Sub

    Private Sub pctHelp_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pctHelp.MouseUp
        pctHelp.Image = pctHelp0.Image
    End Sub

    ''' <summary>
    ''' The dialog starts at the current WorkPath. On OK the new path goes to WorkPath and the combo
    ''' text, and the list is read only if the folder exists. Cancel changes nothing.
    ''' </summary>
    Private Sub FolderOpen()
        Dim objFolderDlg As New FolderBrowserDialog

        objFolderDlg.SelectedPath = WorkPath
        objFolderDlg.ShowNewFolderButton = False
        objFolderDlg.Description = "フォルダを選択して下さい。"

        If objFolderDlg.ShowDialog() = DialogResult.OK Then
            WorkPath = objFolderDlg.SelectedPath

            '■フォルダ表示
            cmbPath.Text = WorkPath
            If System.IO.Directory.Exists(WorkPath) Then
                GetFileList()
            End If

        End If

    End Sub

    Private Sub btnPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPath.Click
        FolderOpen()
    End Sub

    Private Sub mItemOpenFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemOpenFolder.Click, mConItemFolderOpen.Click
        FolderOpen()
    End Sub

    ''' <summary>
    ''' The button, the main menu item and the context menu item all reload the list through this
    ''' one handler.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click, mItemRefresh.Click, mConItemRefresh.Click
        ' [F5] と同じくファイルリストを読み直す
        GetFileList()
    End Sub

    ''' <summary>
    ''' Index -1 arrives when the items are cleared or text is typed. A history entry whose folder
    ''' no longer exists is ignored and WorkPath keeps its value.
    ''' </summary>
    Private Sub cmbPath_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPath.SelectedIndexChanged
        ' 履歴の再構築や表示中のフォルダの再選択では読み直さない
        If cmbPath.SelectedIndex < 0 OrElse CStr(cmbPath.SelectedItem) = WorkPath Then Exit Sub

        If System.IO.Directory.Exists(CStr(cmbPath.SelectedItem)) Then
            WorkPath = CStr(cmbPath.SelectedItem)
            GetFileList()
        End If
    End Sub

    ''' <summary>
    ''' Column 1 holds the subfolder. A width of 0 hides it, and COLW_FOLDER shows it again. The
    ''' list is re-read in either case, so the rows match the new search depth.
    ''' </summary>
    Private Sub chkSubFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSubFolder.CheckedChanged
        ' サブフォルダ列はサブフォルダ検索時のみ表示
        If chkSubFolder.Checked Then
            ListView1.Columns(1).Width = COLW_FOLDER
        Else
            ListView1.Columns(1).Width = 0
        End If
        If System.IO.Directory.Exists(WorkPath) Then
            GetFileList()
        End If
    End Sub

    ''' <summary>
    ''' With the combo empty, WriteFolderHistory stores "" in all ten slots.
    ''' </summary>
    Private Sub mItemDeleteHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemDeleteHistory.Click
        ' 履歴を空にして保存する.表示中のフォルダ名は残す
        cmbPath.Items.Clear()
        cmbPath.Text = WorkPath
        WriteFolderHistory()
    End Sub

    ''' <summary>
    ''' Only the first dropped path is used. A file makes its parent folder the WorkPath; a folder
    ''' becomes the WorkPath itself. Both ListView1 and cmbPath accept drops through this handler.
    ''' </summary>
    Private Sub ListView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragDrop, cmbPath.DragDrop
        Dim DroppedData() As String

        DroppedData = e.Data.GetData(DataFormats.FileDrop, False)
        '↑ファイル検索用ドロップデータ


        If System.IO.Directory.Exists(DroppedData(0)) = False Then
            '選択され,ドロップされたアイテムが単一の場合

            WorkPath = System.IO.Path.GetDirectoryName(DroppedData(0))

            ' In drop-file mode the dropped file's name, extension included, becomes the mask, so
            ' the list is narrowed to that file.
            If appSettings.IsDropFileMode = True Then
                '①ドロップされたデータから,拡張子付ファイル名のみを抽出し,ファイル名の箇所に表示します。
                'ファイル表示形式設定が「ドロップされたファイルを表示する」の場合のみ表示します。
                cmbMask.Text = System.IO.Path.GetFileName(DroppedData(0))
            End If

        Else
            'フォルダの場合

            '②ドロップされたデータから,入包フォルダを読み込みます。
            WorkPath = DroppedData(0)

        End If

        '③対処フォルダ名(WorkPath)をフォーム上に表示します。
        cmbPath.Text = WorkPath

        '④ドロップされたフォルダ(WorkPath)をリスト表示します。
        If System.IO.Directory.Exists(WorkPath) Then
            GetFileList()

        End If

    End Sub

    ''' <summary>
    ''' Only file-drop data gets the Copy effect. Any other data gets None, so DragDrop never fires
    ''' for it.
    ''' </summary>
    Private Sub ListView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragEnter, cmbPath.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

#End Region

#Region " リストビュー操作 "

#Region " カラムソート "

    ''' <summary>
    ''' The clicked column's index is stored in listViewItemSorter before the list is asked to sort
    ''' again.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick

        listViewItemSorter.Column = e.Column

        ListView1.Sort()
    End Sub

#End Region

#End Region

#Region " ファイルリスト表示 "
    ''' <summary>
    ''' Changing the mask reloads the list only when immediate refresh is on and the form has
    ''' finished loading. A missing WorkPath leaves the list as it is.
    ''' </summary>
    Private Sub cmbMask_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMask.SelectedIndexChanged

        '即時再検索設定の場合 処理を行う
        If appSettings.IsMaskAndRefresh = False Then Exit Sub

        If System.IO.Directory.Exists(WorkPath) And IsLoaded = True Then
            GetFileList()
        End If

    End Sub

#End Region

#Region " ファイル編集操作 "

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        ItemEdit()
    End Sub

    ''' <summary>
    ''' cCount is the number of selected rows and iCount the total, so 3 selected out of 20 shows "3
    ''' / 20".
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        cCount = ListView1.SelectedItems.Count
        '選択されているアイテムの数を更新

        sbFiles.Text = cCount.ToString & " / " & iCount.ToString
        '（選択数)/(合計数)の形式で表示


        If cCount = 0 Then
            btnRet.Enabled = False '選択されていない場合は選択解除ボタンのEnabledをfalseに
        Else
            btnRet.Enabled = True
        End If

        'ファイル用のコンテキストメニューは選択中のみ有効
        mConItemEdit.Enabled = (cCount <> 0)
        ' Each file command works on the focused row, so these items are disabled while nothing is
        ' selected.
        mConItemKeyFile.Enabled = (cCount <> 0)
        mItemCopyName.Enabled = (cCount <> 0)
        mItemCopyPath.Enabled = (cCount <> 0)
        mItemFileOpen.Enabled = (cCount <> 0)
    End Sub

    Private Sub mConItemEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mConItemEdit.Click
        ItemEdit()
    End Sub

    ''' <summary>
    ''' Setting a tab or a radio button to the value it already has raises no change event. So when
    ''' tabDay is shown and optFromFile is checked, SetFromFileTime is called directly.
    ''' </summary>
    Private Sub mConItemKeyFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mConItemKeyFile.Click
        ' 選択ファイルの日時を同一日時の変更日時にする
        ' タブの切り替えか optFromFile のチェックで読まれないときだけここで読む
        If TabControl1.SelectedTab Is tabDay AndAlso optFromFile.Checked Then SetFromFileTime()
        TabControl1.SelectedTab = tabDay
        optFromFile.Checked = True
    End Sub

    ''' <summary>
    ''' Both items use the focused row. The path is WorkPath, then column 1, then a backslash and
    ''' the name. With WorkPath C:\Data and an empty column 1, a.txt gives C:\Data\a.txt.
    ''' </summary>
    Private Sub mItemCopyName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemCopyName.Click, mItemCopyPath.Click
        ' ファイル名またはフルパスをクリップボードへ
        If sender Is mItemCopyName Then
            Clipboard.SetText(ListView1.FocusedItem.Text)
        Else
            Clipboard.SetText(WorkPath & ListView1.FocusedItem.SubItems(1).Text & "\" & ListView1.FocusedItem.Text)
        End If
    End Sub

    ''' <summary>
    ''' Process.Start on a file path opens it with the application registered for its type. Any
    ''' failure, such as a file that is gone, is shown with its Err number.
    ''' </summary>
    Private Sub mItemFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemFileOpen.Click
        ' 既定のアプリケーションで開く
        Try
            Process.Start(WorkPath & ListView1.FocusedItem.SubItems(1).Text & "\" & ListView1.FocusedItem.Text)
        Catch ex As Exception
            MsgBox(ex.Message & " (" & Err.Number & ")", MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the focused row's folder into the shared WorkSubPath and checks that the file still
    ''' exists. It then hands the folder, the file name and the row index, as text, to dlgSub, shown
    ''' modally over this form. A file removed since the last listing only gives a message to
    ''' refresh.
    ''' </summary>
    Private Sub ItemEdit()
        Dim WorkPathItem As String

        If ListView1.SelectedItems.Count = 0 Then Exit Sub

        WorkSubPath = WorkPath & ListView1.FocusedItem.SubItems(1).Text
        WorkPathItem = ListView1.FocusedItem.Text
        If System.IO.File.Exists(WorkSubPath & "\" & WorkPathItem) Then

            Console.WriteLine(System.IO.File.GetLastAccessTime(WorkSubPath & "\" & WorkPathItem))

            With New dlgSub
                .lblPath.Text = WorkSubPath
                .txtFileName.Text = WorkPathItem
                .lblItemID.Text = ListView1.FocusedItem.Index.ToString
                .ShowDialog(Me)
                .Dispose()
            End With

        Else

            MsgBox("ファイルが見つかりませんでした.ファイルリストを更新してください.", MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
        End If
    End Sub
#End Region

#Region " ファイルテーブル関連 "

    Private Sub chkUseVersion_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseVersion.CheckedChanged
        'バージョン情報を使用するチェックが操作されたときに日付を修正します。(再取得せず再計算)
        '※起動時の初期設定では未チェック.また,チェックが操作されない場合は再計算を行わない。
        If System.IO.Directory.Exists(WorkPath) Then
            SetVersionTime()
        End If
    End Sub

    ''' <summary>
    ''' F5 reads the file list again, the same as the refresh button.
    ''' </summary>
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then
            GetFileList()
        End If
    End Sub

#End Region

#Region " __時刻間隔操作イベント "

    ''' <summary>
    ''' Recalculates only when the changed box holds a number, the form has loaded and IsClear is
    ''' not set. Focus then returns to the list after every change.
    ''' </summary>
    Private Sub UpDownH_SelectedItemChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                UpDownH.SelectedItemChanged, _
                UpDownM.SelectedItemChanged, _
                UpDownD.SelectedItemChanged, _
                UpDownY.SelectedItemChanged, _
                UpDownS.SelectedItemChanged, _
                UpDownMn.SelectedItemChanged

        '各UpDownのアイテム選択変更でSetAdjustTimeを実行
        If IsNumeric(CType(sender, DomainUpDown).Text) Then
            If IsLoaded = True And IsClear = False Then
                SetAdjustTime()
            End If
        End If

        ListView1.Select() 'フォーカス移動
    End Sub

    ''' <summary>
    ''' Unlike the handler above, this one covers only the year, month, day and hour boxes and does
    ''' not check IsClear.
    ''' </summary>
    Private Sub UpDownH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles UpDownY.TextChanged, UpDownM.TextChanged, UpDownD.TextChanged, UpDownH.TextChanged
        '各UpDownのテキスト変更でSetAdjustTimeを実行
        If IsNumeric(CType(sender, DomainUpDown).Text) Then
            If IsLoaded Then
                SetAdjustTime()
            End If
        End If

        ' While the user types in the box, it keeps the focus for the next digit.
        If Not CType(sender, DomainUpDown).ContainsFocus Then ListView1.Select() 'フォーカス移動
    End Sub

#End Region

#Region " 時刻・日付修正 "

    ''' <summary>
    ''' Each row's column 4 is rebuilt from its column 3 time by adding the six offsets in order:
    ''' year, month, day, hour, minute, second. Order matters because DateAdd clamps to the month's
    ''' last day: 2021/03/31 with month -1 and day -1 gives 2021/02/28, then 2021/02/27.
    ''' </summary>
    Public Sub SetAdjustTime()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor ' マウスカーソルを砂時計にする

        ' The calling handlers only check the box that changed. If parsing stops at a box that
        ' holds no number, that box and every later field stay 0, as in SetVersionTime.
        Dim ShiftValue(5) As Integer
        Try
            ShiftValue(0) = CInt(UpDownY.Text)
            ShiftValue(1) = CInt(UpDownM.Text)
            ShiftValue(2) = CInt(UpDownD.Text)
            ShiftValue(3) = CInt(UpDownH.Text)
            ShiftValue(4) = CInt(UpDownMn.Text)
            ShiftValue(5) = CInt(UpDownS.Text)
        Catch ex As Exception
        End Try

        Dim NewTime As DateTime
        Dim SourceDate As DateTime
        Dim ItemName As String
        Dim EditDate As DateTime

        With ListView1
            ' Rows are rewritten in place, so rows shown later are unaffected until the next
            ' recalculation.
            For Each Item As ListViewItem In ListView1.Items
                ItemName = Item.Text
                SourceDate = CDate(Item.SubItems(3).Text) '取得時刻
                EditDate = CDate(Item.SubItems(4).Text) '編集時刻

                'バージョン情報を付与するファイルの場合は編集時刻を維持
                If chkUseVersion.Checked And (LCase$(IO.Path.GetExtension(ItemName)) = ".exe" Or LCase$(IO.Path.GetExtension(ItemName)) = ".dll") Then
                    ' With version mode on, exe and dll rows keep the time that SetVersionTime
                    ' wrote.
                    NewTime = EditDate
                Else
                    '取得時刻を基に日付をずらす
                    NewTime = DateAdd(DateInterval.Year, ShiftValue(0), SourceDate)
                    NewTime = DateAdd(DateInterval.Month, ShiftValue(1), NewTime)
                    NewTime = DateAdd(DateInterval.Day, ShiftValue(2), NewTime)
                    NewTime = DateAdd(DateInterval.Hour, ShiftValue(3), NewTime)
                    NewTime = DateAdd(DateInterval.Minute, ShiftValue(4), NewTime)
                    NewTime = DateAdd(DateInterval.Second, ShiftValue(5), NewTime)
                End If

                ' Column 4 is written as text. The day-of-week abbreviation in parentheses follows
                ' the current culture.
                Item.SubItems(4).Text = Format(NewTime, "yyyy/MM/dd(ddd) HH:mm:ss") '編集時刻
            Next
        End With

        System.Windows.Forms.Cursor.Current = Cursors.Default ' カーソルを元に戻す
    End Sub
#End Region

#Region " 時刻・日付修正：バージョン情報モード "

    ''' <summary>
    ''' Only .exe and .dll rows are changed; every other row keeps its column 4. With chkUseVersion
    ''' checked, a row whose major:minor version is a valid time gets its source date at that time.
    ''' Otherwise it falls back to the fixed time or to the shifted source time.
    ''' </summary>
    Private Sub SetVersionTime()
        Dim ShiftValue(5) As Integer
        Dim NewTime As DateTime
        Dim WorkPathItem As String
        Dim SourceDate As DateTime

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor ' マウスカーソルを砂時計にする

        ' The offsets are read only in shift mode. In any mode other than 同一日時, zero offsets leave
        ' the source time unchanged.
        If UpdateMode = "シフト" Then
            Try
                ShiftValue(0) = CInt(UpDownY.Text)
                ShiftValue(1) = CInt(UpDownM.Text)
                ShiftValue(2) = CInt(UpDownD.Text)
                ShiftValue(3) = CInt(UpDownH.Text)
                ShiftValue(4) = CInt(UpDownMn.Text)
                ShiftValue(5) = CInt(UpDownS.Text)


            Catch ex As Exception

            End Try
        End If


        With ListView1
            For Each Item As ListViewItem In ListView1.Items

                'Itemループ
                WorkSubPath = WorkPath & Item.SubItems(1).Text
                WorkPathItem = WorkSubPath & "\" & Item.Text 'フルパス指定対策

                SourceDate = CDate(Item.SubItems(3).Text) '取得時刻

                'バージョン情報を付与するファイルの場合の処理
                Select Case LCase$(IO.Path.GetExtension(WorkPathItem))
                    ' Having no Case Else means rows of other types are skipped entirely, not
                    ' reset.
                    Case ".exe", ".dll"
                        'バージョン情報を付与するファイルの場合

                        If chkUseVersion.Checked Then  'バージョン情報取得オプション
                            'バージョン情報を取得するだけに留める
                            Try
                                vi = FileVersionInfo.GetVersionInfo(WorkPathItem)
                                Dim ver(1) As String

                                ver(0) = vi.FileMajorPart.ToString
                                ver(1) = vi.FileMinorPart.ToString

                                ' The text is the source date followed by major:minor:0. Version
                                ' 2.15 appends 2:15:0. IsDate rejects values such as minor 75,
                                ' which cannot be a minute, so the row keeps its fixed or shifted
                                ' time below.
                                If IsDate((Format(SourceDate, "yyyy/MM/dd") & " " & ver(0) & ":" & ver(1)) & ":0") Then
                                    NewTime = CDate((Format(SourceDate, "yyyy/MM/dd") & " " & ver(0) & ":" & ver(1)) & ":0")
                                    GoTo 継続
                                End If

                            Catch ex As Exception
                                ' A version that cannot be read is reported once for each failing
                                ' row. That row then takes the fixed time from dateNewTime_1.
                                MsgBox(ex.Message & " (" & Err.Number & ")", MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
                                NewTime = dateNewTime_1.Value
                                GoTo 継続
                            End Try
                        End If

                        ' Same-time mode gives every remaining exe and dll row the single value in
                        ' dateNewTime_1.
                        If UpdateMode = "同一日時" Then
                            NewTime = dateNewTime_1.Value

                        Else
                            'シフトモード
                            '取得時刻を基に日付をずらす
                            NewTime = DateAdd(DateInterval.Year, ShiftValue(0), SourceDate)
                            NewTime = DateAdd(DateInterval.Month, ShiftValue(1), NewTime)
                            NewTime = DateAdd(DateInterval.Day, ShiftValue(2), NewTime)
                            NewTime = DateAdd(DateInterval.Hour, ShiftValue(3), NewTime)
                            NewTime = DateAdd(DateInterval.Minute, ShiftValue(4), NewTime)
                            NewTime = DateAdd(DateInterval.Second, ShiftValue(5), NewTime)
                        End If

                        '更新時刻を代入
継続:
                        ' Both GoTo jumps land here, so a time from the version or from the error
                        ' fallback skips the mode choice above.
                        Item.SubItems(4).Text = Format(NewTime, "yyyy/MM/dd(ddd) HH:mm:ss") '編集時刻
                End Select
            Next
        End With

        System.Windows.Forms.Cursor.Current = Cursors.Default ' カーソルを元に戻す
    End Sub
#End Region

#Region " 取得日時へ戻す "

    ''' <summary>
    ''' Resets the three pickers to the current time. When the form has loaded and WorkPath exists,
    ''' it also sets every row's column 4 to now, except exe and dll rows in version mode, which
    ''' keep their column 4 time, reformatted.
    ''' </summary>
    Private Sub SetTday()
        Dim WorkDateTime As DateTime
        Dim ItemName As String

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor ' マウスカーソルを砂時計にする

        dateNewTime_0.Value = Now
        '入包日時の時・月・秒をサスペンドから動かす

        dateNewTime_1.Value = Now
        '更新日時の時・月・秒をサスペンドから動かす

        dateNewTime_2.Value = Now
        '作成日時の時・月・秒をサスペンドから動かす

        'ここからバージョン情報使用時考慮

        If IsLoaded = True And System.IO.Directory.Exists(WorkPath) Then

            With ListView1
                For Each Item As ListViewItem In ListView1.Items

                    '変数初期化
                    WorkDateTime = Now
                    ItemName = Item.Text

                    Dim SourceDate As DateTime
                    SourceDate = CDate(Item.SubItems(4).Text) '取得時刻

                    'バージョン情報を付与するファイルの場合の処理
                    If chkUseVersion.Checked And (LCase$(IO.Path.GetExtension(ItemName)) = ".exe" Or LCase$(IO.Path.GetExtension(ItemName)) = ".dll") Then

                        WorkDateTime = SourceDate

                    End If

                    '項目の時刻を復元
                    Item.SubItems(4).Text = Format(WorkDateTime, "yyyy/MM/dd(ddd) HH:mm:ss")

                Next
            End With
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default ' カーソルを元に戻す
    End Sub
#End Region

#Region " ファイルタイムへ戻す "

    ''' <summary>
    ''' Needs a selection. The focused file's creation, last-write and last-access times go into
    ''' pickers 0, 1 and 2. Then every row except exe and dll rows in version mode gets the
    ''' last-write time in column 4. If no row is selected, it warns and switches to optThisTime.
    ''' </summary>
    Private Sub SetFromFileTime()
        Dim BaseTime As DateTime
        Dim SourceDate As DateTime
        Dim ItemName As String
        Dim WorkPathItem As String

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor ' マウスカーソルを砂時計にする

        If ListView1.SelectedItems.Count >= 1 Then 'アイテムが選択されている場合

            'クリック項目名の取得
            ItemName = ListView1.FocusedItem.Text
            WorkSubPath = WorkPath & ListView1.FocusedItem.SubItems(1).Text
            ' The file path is built the same way as in ItemEdit and also updates the shared
            ' WorkSubPath.
            WorkPathItem = WorkSubPath & "\" & ItemName

            Try
                '作成日時
                dateNewTime_0.Value = System.IO.File.GetCreationTime(WorkPathItem)
                '更新日時
                dateNewTime_1.Value = System.IO.File.GetLastWriteTime(WorkPathItem)
                '取得日時
                dateNewTime_2.Value = System.IO.File.GetLastAccessTime(WorkPathItem)

            Catch ex As Exception
                MsgBox(ex.Message & " (" & Err.Number & ")", MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
                ' The early exit skips the cursor reset at the end, so the cursor is restored
                ' here. No row is changed when the file times cannot be read.
                System.Windows.Forms.Cursor.Current = Cursors.Default ' カーソルを元に戻す
                Exit Sub

            End Try

            Dim ItemName2 As String
            With ListView1
                For Each Item As ListViewItem In ListView1.Items
                    '変数初期化
                    BaseTime = dateNewTime_1.Value
                    ItemName2 = Item.Text
                    SourceDate = CDate(Item.SubItems(4).Text) '取得時刻

                    'バージョン情報を付与するファイルの場合の処理
                    If chkUseVersion.Checked And (LCase$(IO.Path.GetExtension(ItemName2)) = ".exe" Or LCase$(IO.Path.GetExtension(ItemName2)) = ".dll") Then

                        BaseTime = SourceDate

                    End If

                    '項目の時刻を復元
                    Item.SubItems(4).Text = Format(BaseTime, "yyyy/MM/dd(ddd) HH:mm:ss")
                Next
            End With

        Else
            MsgBox("ファイルが選択されていません.", MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
            optThisTime.Checked = True
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default ' カーソルを元に戻す
    End Sub
#End Region

#Region " 終了処理関連 "

#Region " 位置保存 "
    ''' <summary>
    ''' Parses "left,top,width,height," from the settings. InStr gives the 1-based comma position,
    ''' the text before it is one value, and the rest is parsed again. "100,50,800,600," gives 100,
    ''' 50, 800 and 600. Values that are missing stay 0.
    ''' </summary>
    Private Sub GetFormPosition()
        'フォーム位置
        On Error GoTo ErrExit

        Dim positions As String = ""
        Dim AryPos(3) As Integer
        Dim index As Integer
        Dim idx As Integer

        positions = appSettings.WindowPosition

        ' An empty setting raises error 6 so that control goes to ErrExit, which centers the form.
        If positions = "" Then
            Err.Raise(6)
        End If

        idx = 0
        Do
            index = InStr(positions, ",")
            If index = 0 Then Exit Do
            AryPos(idx) = CInt(positions.Substring(0, index - 1))
            positions = positions.Substring(index)

            idx += 1
            ' The loop stops after four values, so AryPos never goes past index 3. Text after a
            ' fourth comma is ignored.
            If idx > 3 Then Exit Do
        Loop


        ' Keeps the window inside the working area. With a working width of 1920 and a width of
        ' 800, a left of 1500 becomes 1120.
        If AryPos(0) > Screen.GetWorkingArea(Me).Width - AryPos(2) Then
            AryPos(0) = Screen.GetWorkingArea(Me).Width - AryPos(2)
        End If
        If AryPos(1) > Screen.GetWorkingArea(Me).Height - AryPos(3) Then
            AryPos(1) = Screen.GetWorkingArea(Me).Height - AryPos(3)
        End If
        ' Clamps negative positions to 0 last, so a window wider than the working area is placed
        ' at the left edge.
        If AryPos(0) < 0 Then AryPos(0) = 0
        If AryPos(1) < 0 Then AryPos(1) = 0

        Me.Location = New Point(AryPos(0), AryPos(1))
        Me.Width = AryPos(2)
        Me.Height = AryPos(3)

        Exit Sub
ErrExit:
        ' Reached on an empty setting or on text that CInt cannot convert. The form keeps its
        ' current size and is centered on the primary screen.
        Me.Location = New Point((Screen.PrimaryScreen.Bounds.Width - Me.Width) \ 2, (Screen.PrimaryScreen.Bounds.Height - Me.Height) \ 2)
        Exit Sub

    End Sub

    ''' <summary>
    ''' Writes the trailing comma that GetFormPosition needs to read the height. A minimized window
    ''' is never saved, so the last normal or maximized placement is kept.
    ''' </summary>
    Private Sub SaveFormPosition()
        Dim positions As String
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        positions = Me.Left & "," & Me.Top & "," & Me.Width & "," & Me.Height & ","

        appSettings.WindowPosition = positions
    End Sub

#End Region

#Region " フォルダ参照履歴操作 "

    ''' <summary>
    ''' Fills the combo from slots 0 to 9 in order and stops at the first empty slot. With slots A,
    ''' "", C, only A appears.
    ''' </summary>
    Private Sub SetFolderHistory()
        Dim objItemsCollection As ComboBox.ObjectCollection

        objItemsCollection = cmbPath.Items
        With objItemsCollection

            .Clear()
            If appSettings.OpenFolder0 = "" Then Exit Sub
            .Add(appSettings.OpenFolder0)
            If appSettings.OpenFolder1 = "" Then Exit Sub
            .Add(appSettings.OpenFolder1)
            If appSettings.OpenFolder2 = "" Then Exit Sub
            .Add(appSettings.OpenFolder2)
            If appSettings.OpenFolder3 = "" Then Exit Sub
            .Add(appSettings.OpenFolder3)
            If appSettings.OpenFolder4 = "" Then Exit Sub
            .Add(appSettings.OpenFolder4)
            If appSettings.OpenFolder5 = "" Then Exit Sub
            .Add(appSettings.OpenFolder5)
            If appSettings.OpenFolder6 = "" Then Exit Sub
            .Add(appSettings.OpenFolder6)
            If appSettings.OpenFolder7 = "" Then Exit Sub
            .Add(appSettings.OpenFolder7)
            If appSettings.OpenFolder8 = "" Then Exit Sub
            .Add(appSettings.OpenFolder8)
            If appSettings.OpenFolder9 = "" Then Exit Sub
            .Add(appSettings.OpenFolder9)
        End With
    End Sub

    Private Sub SaveFolderHistory()
        '最後に選択されたフォルダ名をユーザー設定レジストリに
        '保存 開いた履歴に含まれているかどうかを調査して含まれていなければ
        '一番上に設定

        Dim i As Integer
        ' cItem is the next free index in fFolder. It starts at 1 because index 0 is kept for the
        ' selection.
        Dim cItem As Integer

        Dim aHist() As String
        ' Indexes 1 to 10 hold all ten entries when none matches the selection. Only indexes 1 to
        ' 9 are copied back, so the tenth drops out.
        Dim fFolder(10) As String

        ReDim aHist(9)

        aHist(0) = appSettings.OpenFolder0
        aHist(1) = appSettings.OpenFolder1
        aHist(2) = appSettings.OpenFolder2
        aHist(3) = appSettings.OpenFolder3
        aHist(4) = appSettings.OpenFolder4
        aHist(5) = appSettings.OpenFolder5
        aHist(6) = appSettings.OpenFolder6
        aHist(7) = appSettings.OpenFolder7
        aHist(8) = appSettings.OpenFolder8
        aHist(9) = appSettings.OpenFolder9

        Try
            Dim sSelected As String = cmbPath.Text
            'フォルダが選択されない,もしくは初期化されていたら処理を行わない
            If aHist(0) <> sSelected And sSelected <> "" Then

                cItem = 1
                ' All ten slots are scanned and the first nine kept behind the selection, so with
                ' a full history the oldest slot drops out. Any entry equal to the selection is
                ' skipped, so it is not duplicated. For example, with A,B,C, choosing B gives
                ' B,A,C, and choosing D gives D,A,B,C.
                For i = 0 To 9
                    If sSelected <> aHist(i) Then
                        fFolder(cItem) = aHist(i)
                        cItem = cItem + 1
                    End If
                Next

                aHist(0) = sSelected '選択されたものを先頭へ
                ' If clearing the items raises SelectedIndexChanged, the handler above exits on
                ' index -1.
                cmbPath.Items.Clear()
                cmbPath.Items.Add(aHist(0))
                For i = 1 To 9 '要素2から10へ配置
                    ' The first empty entry ends the copy. Slots after it keep the values loaded
                    ' from the settings.
                    If fFolder(i) = "" Then Exit For
                    aHist(i) = fFolder(i)
                    cmbPath.Items.Add(aHist(i))
                Next
                '先頭以外に現在のフォルダと一致する履歴があればその1つを
                '除去し,残りを格納
            End If
        Catch ex As Exception
            MsgBox(ex.Message & " (" & Err.Number & ")", MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
        End Try
        '↓0~9の10要素を保存
        appSettings.OpenFolder0 = aHist(0)
        appSettings.OpenFolder1 = aHist(1)
        appSettings.OpenFolder2 = aHist(2)
        appSettings.OpenFolder3 = aHist(3)
        appSettings.OpenFolder4 = aHist(4)
        appSettings.OpenFolder5 = aHist(5)
        appSettings.OpenFolder6 = aHist(6)
        appSettings.OpenFolder7 = aHist(7)
        appSettings.OpenFolder8 = aHist(8)
        appSettings.OpenFolder9 = aHist(9)

    End Sub

    Private Sub WriteFolderHistory()
        ' コンボに表示されている履歴をそのまま 0~9 に保存する
        ' 空きは "" で保存し,次回起動時に既定のフォルダが戻らないようにする
        Dim aHist(9) As String
        Dim i As Integer

        ' Only the first ten combo items are saved. With three items, slots 0 to 2 get them and
        ' slots 3 to 9 get "".
        For i = 0 To 9
            aHist(i) = ""
            If i < cmbPath.Items.Count Then aHist(i) = CStr(cmbPath.Items(i))
        Next
        appSettings.OpenFolder0 = aHist(0)
        appSettings.OpenFolder1 = aHist(1)
        appSettings.OpenFolder2 = aHist(2)
        appSettings.OpenFolder3 = aHist(3)
        appSettings.OpenFolder4 = aHist(4)
        appSettings.OpenFolder5 = aHist(5)
        appSettings.OpenFolder6 = aHist(6)
        appSettings.OpenFolder7 = aHist(7)
        appSettings.OpenFolder8 = aHist(8)
        appSettings.OpenFolder9 = aHist(9)
    End Sub

#End Region

#Region " 設定ファイル関連 "

    ''' <summary>
    ''' Writes the manifest beside the executable as &lt;exe name&gt;.exe.manifest, joined with CRLF
    ''' and overwriting any earlier file. Encoding.UTF8 makes WriteAllText start the file with a
    ''' byte-order mark.
    ''' </summary>
    Private Sub MakeManifestFile()
        ' ビジュアルスタイル(コモンコントロール Version 6)を使うためのマニフェスト
        Dim strManifest() As String = { _
            "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>", _
            "<assembly xmlns=""urn:schemas-microsoft-com:asm.v1"" manifestVersion=""1.0"">", _
            "  <assemblyIdentity version=""1.0.0.0"" processorArchitecture=""*"" name=""" & App.AppEXEName & """ type=""win32"" />", _
            "  <description>" & APP_TITLE & "</description>", _
            "  <dependency>", _
            "    <dependentAssembly>", _
            "      <assemblyIdentity type=""win32"" name=""Microsoft.Windows.Common-Controls"" version=""6.0.0.0"" processorArchitecture=""*"" publicKeyToken=""6595b64144ccf1df"" language=""*"" />", _
            "    </dependentAssembly>", _
            "  </dependency>", _
            "</assembly>"}

        System.IO.File.WriteAllText(App.AppPath & "\" & App.AppEXEName & ".exe.manifest", _
                                    Join(strManifest, vbCrLf), System.Text.Encoding.UTF8)
    End Sub

    ''' <summary>
    ''' With that formula, 255 is pure red and 65280 (255 × 256) is pure green. The ten settings
    ''' fill cRowColor indexes 0 to 9 in order.
    ''' </summary>
    Private Sub GetColors()
        ' 詳細設定で RGB() 値 (R + G*256 + B*65536) として保存された色を行の色に戻す
        cRowColor(0) = ColorTranslator.FromWin32(appSettings.SetColor0)
        cRowColor(1) = ColorTranslator.FromWin32(appSettings.SetColor1)
        cRowColor(2) = ColorTranslator.FromWin32(appSettings.SetColor2)
        cRowColor(3) = ColorTranslator.FromWin32(appSettings.SetColor3)
        cRowColor(4) = ColorTranslator.FromWin32(appSettings.SetColor4)
        cRowColor(5) = ColorTranslator.FromWin32(appSettings.SetColor5)
        cRowColor(6) = ColorTranslator.FromWin32(appSettings.SetColor6)
        cRowColor(7) = ColorTranslator.FromWin32(appSettings.SetColor7)
        cRowColor(8) = ColorTranslator.FromWin32(appSettings.SetColor8)
        cRowColor(9) = ColorTranslator.FromWin32(appSettings.SetColor9)
    End Sub

    ''' <summary>
    ''' The date and time values are always restored. The time-span index and the five filter
    ''' checkboxes are restored only when saving filters is enabled.
    ''' </summary>
    Private Sub GetFilterMemSet()
        ' 時間帯の選択を先に戻す.選択で自・至が書き換わるので,記憶した時刻はその後に戻す
        chkFilterSave.Checked = appSettings.IsFilterMemSet
        If appSettings.IsFilterMemSet Then
            cmbTimeSpan.SelectedIndex = appSettings.intFilterTimeIndex
        End If
        DateFilter_Day.Value = appSettings.FilterMemDayValue
        DateFrom.Value = appSettings.FilterMemIntervalFromValue
        DateTo.Value = appSettings.FilterMemIntervalToValue
        TimeFrom.Value = appSettings.FilterMemTimeFromValue0
        TimeTo.Value = appSettings.FilterMemTimeToValue0
        ' 設定を保存しない場合はフィルタなしで起動する
        ' 自以前・自以降は期間の後に戻す (期間の記憶フラグを期間のチェックから書き直すため)
        If appSettings.IsFilterMemSet Then
            ' Checking these boxes can apply the filters right away, so they are set only after
            ' the time values above.
            chkDay.Checked = appSettings.IsFilterMemDay
            chkKikan.Checked = appSettings.IsFilterMemInterval
            chkTimeSpan.Checked = appSettings.IsFilterMemTime
            chkBefore.Checked = appSettings.IsFilterIntervalA
            chkAfter.Checked = appSettings.IsFilterIntervalB
        End If
    End Sub

    ''' <summary>
    ''' chkBefore, chkAfter and the time-span index are saved even when filter saving is off, but
    ''' with saving off the three memory flags are cleared.
    ''' </summary>
    Private Sub WriteFilterMemSet()
        ' 各フィルタの記憶フラグはチェック時に更新済み.保存しない場合はすべて解除する
        appSettings.IsFilterMemSet = chkFilterSave.Checked
        If chkFilterSave.Checked = False Then
            appSettings.IsFilterMemDay = False
            appSettings.IsFilterMemInterval = False
            appSettings.IsFilterMemTime = False
        End If
        appSettings.IsFilterIntervalA = chkBefore.Checked
        appSettings.IsFilterIntervalB = chkAfter.Checked
        appSettings.intFilterTimeIndex = cmbTimeSpan.SelectedIndex
    End Sub

    ''' <summary>
    ''' Each of the twelve boxes is checked only when its exact text appears in the saved list.
    ''' Saved "exe" and "dll" check only those two boxes and uncheck the rest. With the option off
    ''' or nothing saved, the boxes stay as they are.
    ''' </summary>
    Private Sub GetEscapeExt()
        ' 保存された除外拡張子と同じ名前のチェックボックスをチェックする
        ' ステータスバーはチェックボックスの CheckedChanged で更新される
        Dim strEscapeExt() As String
        Dim i As Integer

        If appSettings.IsEscapeExtensionSet And appSettings.EscapeExtensionSet <> "" Then
            strEscapeExt = Split(appSettings.EscapeExtensionSet, DMT)
            For i = 0 To 11
                chkEscapeExt(i).Checked = (Array.IndexOf(strEscapeExt, chkEscapeExt(i).Text) >= 0)
            Next
        End If
    End Sub

    ''' <summary>
    ''' With chkExtSave unchecked the list stays empty and "" is saved. Checked boxes for exe and
    ''' tmp save exe, DMT, tmp.
    ''' </summary>
    Private Sub WriteEscapeExt()
        ' チェックされている除外拡張子を区切文字でつないで保存する
        Dim strEscapeExt As New List(Of String)
        Dim i As Integer

        appSettings.IsEscapeExtensionSet = chkExtSave.Checked
        If chkExtSave.Checked Then
            For i = 0 To 11
                If chkEscapeExt(i).Checked Then strEscapeExt.Add(chkEscapeExt(i).Text)
            Next
        End If
        appSettings.EscapeExtensionSet = Join(strEscapeExt.ToArray, DMT)
    End Sub

#End Region

#End Region


End Class
