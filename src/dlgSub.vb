' Dialog for changing one file's name, creation, modification and access times and its read-only,
' archive, system and hidden attributes, then copying the result into the matching row of the
' owner's list. The load handler reads the folder, file name and row index from the form's own
' label and text box. It then fills the pickers and check boxes from the file on disk. UpdateFiles
' clears read-only, renames, writes times and attributes, refreshes the row, and restores
' read-only last. The owner must be a frmMain, because the update and close handlers cast it to
' that type.
Option Explicit On

Imports System.IO

''' <summary>
''' ファイル名・日時・属性を変更する子画面
''' </summary>
''' <remarks></remarks>
Public Class dlgSub
    ''' <summary>
    ''' Full path of the target file; UpdateFiles rebuilds it after a rename so that later writes
    ''' reach the renamed file.
    ''' </summary>
    Dim SourceFile As String    'ファイルフルパス
    Dim strPathName As String   'パス名
    Dim strFileName As String   'ファイル名
    Dim exeVersion As String    'ファイルバージョン情報
    ''' <summary>
    ''' Assigned only for .exe and .dll files in the load handler; btnVersion_Click reads its major
    ''' and minor parts.
    ''' </summary>
    Dim vi As FileVersionInfo     'バージョン情報
    ''' <summary>
    ''' Row in the owner's ListView1 that belongs to this file, parsed from lblItemID when the form
    ''' loads.
    ''' </summary>
    Dim ListIndex As Integer    'リストのインデックス

    Private Sub dlgSub_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim FileAttrib As FileAttributes

        ' The path and name must already be in lblPath and txtFileName when Load runs, since every
        ' other value here is derived from them.
        strPathName = Me.lblPath.Text
        strFileName = Me.txtFileName.Text
        Me.Text = "-> " & strPathName & "\" & strFileName
        '前提条件としてファイルは存在している => シートの時刻情報がセットされている
        SourceFile = strPathName & "\" & strFileName  '対象ファイル名
        ' Pickers 0, 2 and 4 show the current times, and pickers 1, 3 and 5 start as editable
        ' copies of them; only the copies are read when the changes are applied.
        Me.DateTimePicker0.Value = IO.File.GetCreationTime(SourceFile)  '現在の作成日時
        Me.DateTimePicker1.Value = Me.DateTimePicker0.Value
        Me.DateTimePicker2.Value = IO.File.GetLastWriteTime(SourceFile)    '更新日時
        Me.DateTimePicker3.Value = Me.DateTimePicker2.Value
        Me.DateTimePicker4.Value = IO.File.GetLastAccessTime(SourceFile)
        Me.DateTimePicker5.Value = Me.DateTimePicker4.Value
        If LCase(Path.GetExtension(strFileName)) = ".exe" Or LCase(Path.GetExtension(strFileName)) = ".dll" Then
            vi = FileVersionInfo.GetVersionInfo(SourceFile)
            Me.btnVersion.Text = "バージョン番号 '" & vi.FileVersion & "' を更新時刻に変換する(&V)"
            Me.btnVersion.Enabled = True
        End If
        FileAttrib = IO.File.GetAttributes(SourceFile)
        ' The masked value is a FileAttributes number; assigning it to Checked turns any nonzero
        ' result into True.
        Me.chkReadOnly.Checked = FileAttrib And FileAttributes.ReadOnly
        Me.chkArchive.Checked = FileAttrib And FileAttributes.Archive
        Me.chkSystem.Checked = FileAttrib And FileAttributes.System
        Me.chkHidden.Checked = FileAttrib And FileAttributes.Hidden
        ' CInt throws if lblItemID does not hold a number, which would stop the load.
        ListIndex = CInt(Me.lblItemID.Text)
        'バージョン情報ボタンの設定
        Me.btnVersion.Visible = appSettings.IsVersionToTime
        Me.pctHelp.Image = Me.pctHelp0.Image
    End Sub

    ''' <summary>
    ''' ファイル名、日時関連の変更を行なう
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateFiles()

        Dim lngFactor As Integer    '時計合わせ時間
        Dim blnErr As Boolean       '属性変更エラー時はCloseしない
        Dim bNameChange As Boolean  '名前変更の場合
        Dim EditTime As Date        '更新時刻
        Dim ListV As ListView       '変更確認用
        Dim fa As FileAttributes      '属性
        Dim attrStr As String
        Dim chg_message As String
        Dim chg_item As Boolean

        blnErr = False
        ' A rename is detected only by comparing the loaded name with the text box, so typing the
        ' same name again counts as no change.
        bNameChange = (strFileName <> txtFileName.Text)
        chg_item = False

        ' chg_item is True if any of the three time boxes is ticked; the chain below picks the
        ' confirmation wording from the rename, time and attribute flags, and it returns early
        ' when none of them is set.
        If Me.chkUpdate_0.Checked Then chg_item = True
        If Me.chkUpdate_1.Checked Then chg_item = True
        If Me.chkUpdate_2.Checked Then chg_item = True

        ' 各種変更項目のチェック
        If bNameChange And chg_item And chkProperty.Checked Then
            chg_message = "名前とタイムスタンプと属性"
        ElseIf bNameChange And chg_item Then
            chg_message = "名前とタイムスタンプ"
        ElseIf bNameChange And chkProperty.Checked Then
            chg_message = "名前と属性"
        ElseIf bNameChange Then
            chg_message = "名前"
        ElseIf chg_item And chkProperty.Checked Then
            chg_message = "タイムスタンプと属性"
        ElseIf chg_item Then
            chg_message = "タイムスタンプ"
        ElseIf chkProperty.Checked Then
            chg_message = "属性"
        Else
            chg_message = "変更する日時または属性がチェックされていません."
            MsgBox(chg_message, MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
            Exit Sub
        End If
        '確認メッセージ窓表示
        If MsgBox("'" & strFileName & "' の" & chg_message & "を更新しますか？", _
        MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "フレックスタイムスタンプ") = MsgBoxResult.No Then
            Exit Sub
        End If
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The modification picker supplies the time for "match to modification time" mode, the
        ' modification-time write and the list columns.
        EditTime = DateTimePicker3.Value
        ' This is the hour offset from the main window. With EditTime at 10:00 and a value of 9,
        ' column 4 shows 19:00.
        ' A box that holds no number gives no offset.
        Try
            ' If the parse throws, lngFactor keeps its default of 0.
            lngFactor = CInt(CType(Owner, frmMain).UpDownH.Text)
        Catch ex As Exception
        End Try

        '以降ファイルが存在する場合のみ
        '属性がREADの場合CloseするまでREADだから
        If File.Exists(SourceFile) Then
            fa = IO.File.GetAttributes(SourceFile)
            '属性がReadONLYの場合いったんはずしてセット
            Try
                ' Read-only is cleared before the rename and the time writes, and it is put back
                ' in Finally. If the user declines the prompt, the Exit Sub still runs Finally,
                ' which rewrites fa with its read-only bit still set.
                If (fa And FileAttributes.ReadOnly) > 0 Then
                    If appSettings.IsReadOnlyUpdate = False Then
                        chg_message = "' " & strFileName & " ' は読み取り専用ファイルです.変更しますか?"
                        If MsgBox(chg_message, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, _
                                "フレックスタイムスタンプ") = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                    fa = fa And Not FileAttributes.ReadOnly
                    IO.File.SetAttributes(SourceFile, fa)
                End If
                '名前を合わせる
                If bNameChange Then
                    ' Move throws if the new name already exists or is invalid; the Catch then
                    ' keeps the dialog open. SourceFile is updated only after a successful move.
                    IO.File.Move(SourceFile, strPathName & "\" & txtFileName.Text)
                    strFileName = txtFileName.Text
                    SourceFile = strPathName & "\" & strFileName
                End If

                '時刻を設定する
                If optAwase_1.Checked Then  '更新日時に合わせる場合
                    IO.File.SetCreationTime(SourceFile, EditTime)
                    IO.File.SetLastWriteTime(SourceFile, EditTime)
                    IO.File.SetLastAccessTime(SourceFile, EditTime)
                Else
                    If chkUpdate_0.Checked Then
                        IO.File.SetCreationTime(SourceFile, DateTimePicker1.Value)
                    End If
                    If chkUpdate_1.Checked Then
                        IO.File.SetLastWriteTime(SourceFile, EditTime)
                    End If
                    If chkUpdate_2.Checked Then
                        IO.File.SetLastAccessTime(SourceFile, DateTimePicker5.Value)
                    End If
                End If

                '属性の設定
                If chkProperty.Checked Then
                    If chkArchive.Checked Then
                        fa = fa Or FileAttributes.Archive
                        IO.File.SetAttributes(SourceFile, fa)
                    Else
                        fa = fa And Not FileAttributes.Archive
                        IO.File.SetAttributes(SourceFile, fa)
                    End If
                    If chkSystem.Checked Then
                        fa = fa Or FileAttributes.System
                        IO.File.SetAttributes(SourceFile, fa)
                    Else
                        fa = fa And Not FileAttributes.System
                        IO.File.SetAttributes(SourceFile, fa)
                    End If
                    If chkHidden.Checked Then
                        fa = fa Or FileAttributes.Hidden
                        IO.File.SetAttributes(SourceFile, fa)
                    Else
                        fa = fa And Not FileAttributes.Hidden
                        IO.File.SetAttributes(SourceFile, fa)
                    End If
                End If

                ' Columns 2, 3 and 4 of the owner's row hold the attributes, modification time and
                ' offset time. The times change only when the modification time was written.
                ListV = CType(Owner, frmMain).ListView1
                ' The row text is refreshed even when no rename happened, which simply writes the
                ' same name back.
                ListV.Items(ListIndex).Text = strFileName
                If optAwase_1.Checked Or chkUpdate_1.Checked Then
                    ListV.Items(ListIndex).SubItems(3).Text = Format(EditTime, "yyyy/MM/dd(ddd) HH:mm:ss")
                    ' The offset is added in whole hours and may cross a day: with EditTime 01:00
                    ' and an offset of -3, column 4 shows 22:00 on the previous day.
                    ListV.Items(ListIndex).SubItems(4).Text = Format(DateAdd(DateInterval.Hour, lngFactor, EditTime), "yyyy/MM/dd(ddd) HH:mm:ss")
                End If
                ' The code is built as four characters in R, A, S, H order with "-" for each
                ' cleared flag; read-only and hidden alone give "R--H".
                If chkProperty.Checked Then
                    If chkReadOnly.Checked Then
                        attrStr = "R"
                    Else
                        attrStr = "-"
                    End If
                    If chkArchive.Checked Then
                        attrStr = attrStr & "A"
                    Else
                        attrStr = attrStr & "-"
                    End If
                    If chkSystem.Checked Then
                        attrStr = attrStr & "S"
                    Else
                        attrStr = attrStr & "-"
                    End If
                    If chkHidden.Checked Then
                        attrStr = attrStr & "H"
                    Else
                        attrStr = attrStr & "-"
                    End If
                    ListV.Items(ListIndex).SubItems(2).Text = attrStr
                End If
                ListV = Nothing
            Catch ex As Exception
                ' A failure at any step leaves the earlier writes in place, and blnErr keeps the
                ' dialog open so the user can retry.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                blnErr = True
            Finally
                ' This runs whether or not chkProperty is ticked. Because the box was loaded from
                ' the file, an untouched file keeps its read-only state, while unticking it
                ' removes read-only even if attributes were not chosen for change.
                If chkReadOnly.Checked Then
                    fa = fa Or FileAttributes.ReadOnly
                    IO.File.SetAttributes(SourceFile, fa)
                End If
            End Try
        End If
        Cursor.Current = System.Windows.Forms.Cursors.Default
        ' On success the form closes, and dlgSub_Closed then reselects the row in the owner.
        If Not blnErr Then Me.Close()
    End Sub

    ''' <summary>
    ''' 実行ボタン動作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRet.Click
        UpdateFiles()
    End Sub
    ''' <summary>
    ''' キャンセルボタン動作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' バージョンから実行ファイルの更新日時を設定する
    ''' 実行ファイルのみ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>

    Private Sub btnVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVersion.Click

        Dim ver() As String '分解した数字を入れる
        Dim fileDate As String  '変換に使う日付
        Dim fileTime As String  '変換に使う時刻

        ' The file version's major and minor parts become the hour and minute on the date already
        ' in the modification picker. Version 12.34 gives 12:34:00, while a major part of 25 or a
        ' minor part of 60 fails IsDate and shows the message.
        fileDate = Format(Me.DateTimePicker3.Value, "yyyy/MM/dd")
        ver = New String() {vi.FileMajorPart.ToString, vi.FileMinorPart.ToString}
        ' vi is set only for .exe and .dll files, so this handler depends on that.
        fileTime = fileDate & " " & ver(0) & ":" & ver(1)
        If IsDate(fileTime & ":0") Then
            Me.DateTimePicker3.Value = CDate(fileTime & ":0")
        Else
            MsgBox("時刻に変換できません.", MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
        End If
    End Sub
    ''' <summary>
    ''' Form閉鎖
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dlgSub_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Dim frm As frmMain
        ' Runs after both a successful update and a cancel, so focus always returns to the same
        ' row in the owner's list.
        frm = CType(Owner, frmMain)
        frm.ListView1.Items.Item(ListIndex).Selected = True
        frm.ListView1.Select()
    End Sub
    ''' <summary>
    ''' 作成日時変更選択
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkUpdate_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUpdate_0.CheckedChanged
        ' Each time check box enables its own picker and its "now" button. Match mode below also
        ' changes these flags through the same handlers.
        Me.DateTimePicker1.Enabled = chkUpdate_0.Checked
        Me.btnToday0.Enabled = chkUpdate_0.Checked
    End Sub
    ''' <summary>
    ''' 更新日時変更選択
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkUpdate_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUpdate_1.CheckedChanged
        Me.DateTimePicker3.Enabled = chkUpdate_1.Checked
        Me.btnToday1.Enabled = chkUpdate_1.Checked
    End Sub
    ''' <summary>
    ''' アクセス日時変更選択
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkUpdate_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUpdate_2.CheckedChanged
        Me.DateTimePicker5.Enabled = chkUpdate_2.Checked
        Me.btnToday2.Enabled = chkUpdate_2.Checked
    End Sub
    ''' <summary>
    ''' 日時を合わせる変更時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub optAwase_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAwase_1.CheckedChanged
        ' The tick state comes from optAwase_0 and the enabled state from optAwase_1. Setting
        ' Checked raises the three handlers above, which enable every picker. That is why the If
        ' block runs afterwards, to disable the creation and access pickers and their buttons in
        ' match mode.
        Me.chkUpdate_0.Checked = Not Me.optAwase_0.Checked
        Me.chkUpdate_1.Checked = Not Me.optAwase_0.Checked
        Me.chkUpdate_2.Checked = Not Me.optAwase_0.Checked
        Me.chkUpdate_0.Enabled = Not Me.optAwase_1.Checked
        Me.chkUpdate_1.Enabled = Not Me.optAwase_1.Checked
        Me.chkUpdate_2.Enabled = Not Me.optAwase_1.Checked
        If Me.optAwase_1.Checked Then
            Me.DateTimePicker1.Enabled = False
            Me.DateTimePicker3.Enabled = True
            Me.DateTimePicker5.Enabled = False
            Me.btnToday0.Enabled = False
            Me.btnToday2.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' 属性変更選択時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkProperty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProperty.CheckedChanged
        ' The attribute check boxes sit inside boxProperty, so they can be edited only while
        ' attribute changes are chosen.
        Me.boxProperty.Enabled = chkProperty.Checked
    End Sub
    ''' <summary>
    ''' 現在時更新
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnToday0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToday0.Click, btnToday1.Click, btnToday2.Click
        Dim selectedNum As Byte

        ' The three "now" buttons share this handler; each Tag must hold 0, 1 or 2, because CByte
        ' throws on anything that is not a number, and any other number is ignored.
        selectedNum = CByte(CType(sender, System.Windows.Forms.Button).Tag)
        Select Case selectedNum
            Case 0  '作成日時
                ' Select moves focus to the changed picker so the user can adjust the new time
                ' straight away.
                Me.DateTimePicker1.Value = Now
                Me.DateTimePicker1.Select()
            Case 1  '更新日時
                Me.DateTimePicker3.Value = Now
                Me.DateTimePicker3.Select()
            Case 2
                Me.DateTimePicker5.Value = Now
                Me.DateTimePicker5.Select()
        End Select
    End Sub

    Private Sub pctHelp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pctHelp.MouseDown
        ' Swapping between the pctHelp1 and pctHelp0 images while the mouse is held down gives the
        ' help icon a pressed look.
        Me.pctHelp.Image = Me.pctHelp1.Image
    End Sub
    Private Sub pctHelp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pctHelp.MouseUp
        Me.pctHelp.Image = Me.pctHelp0.Image
    End Sub

    ''' <summary>
    ''' ヘルプトピックメニュー
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mItemTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemTopic.Click
        HelpTopicOpen()
    End Sub
    ''' <summary>
    ''' ヘルプトピックオープン
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub HelpTopicOpen()
        Try
            ' The file's existence is checked first, so the user gets a message and not a failed
            ' help call. Any other error from ShowHelp is caught and shown as well.
            If File.Exists(helpfile) Then
                ' The topic path jumps to the "sub" anchor of the manual page inside the help
                ' file.
                Help.ShowHelp(Me, helpfile, HelpNavigator.Topic, helpfile & "::/_RESOURCE/manual.html#sub")
            Else
                MsgBox("ヘルプファイルがありません。", _
                    MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
        End Try
    End Sub
    ''' <summary>
    ''' ヘルプファイル起動
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pctHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pctHelp.Click
        ' Clicking the help icon opens the same topic as the menu item.
        HelpTopicOpen()
    End Sub
End Class
