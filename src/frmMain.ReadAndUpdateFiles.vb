' Lists files for a timestamp and attribute editor, then rewrites the timestamps and attributes of
' the rows the user selects. GetFileNames reads one directory per call against each "|"-separated
' mask and drops files by excluded extension, date and time-of-day filters. For each kept file it
' appends a ListView row holding the name, the directory relative to WorkPath, a four-character
' RASH attribute string, the current last-write time and a previewed new time. Calls share the
' running count iCount and the array strTargetFiles, and rows are addressed by that running index.
' UpdateFiles later rebuilds each selected file's path from WorkPath and the directory column,
' applies either fixed picker values or a year-to-second shift to the chosen timestamps, updates
' the chosen attributes, and edits the row's columns to match.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Runtime.InteropServices ' DLLImportAttribute.にアクセスするために必要

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Adds the files of strSearchPath that pass the filters as rows starting at index Index, and
	''' stores the next free index back in iCount. Index must equal the current row count, because
	''' each new row is afterwards reached as .Items(lngCount). In bFileMatch, True means the file
	''' is left out.
	''' </summary>
	Private Sub GetFileNames(ByVal strSearchPath As String, ByVal Index As Integer)
		'ファイルを列挙する
		Dim strBuffer As String '属性表示用
		Dim strWorkPath As String
		Dim strFileName As String 'File Nmae
		Dim strExt As String 'File Extension
		Dim strEscapeExt(11) As String
		Dim strAssyVerSp() As String
		Dim lngCount As Integer 'カウント用
		Dim idxEscapeExt As Integer
		Dim idxToken As Integer
		Dim intShift() As Integer 'シフト用
		Dim MaskType As String
		Dim strToken() As String 'トークン
		Dim idxWorkPath As Integer
		Dim dtmLastWriteTime As Date 'ファイルの最終更新日時
		Dim dtmNewTime As Date 'ファイルの新しい日時
		Dim bFileMatch As Boolean 'ファイルが条件付きの場合,マッチしている
		Dim dtmAssyVer As Date 'AssemblyVersion
		Dim lngAttributes As FileAttributes 'プロパティ
		Dim liLastWriteTime As Integer '施行時刻 "hhmmss"を数値化
		Dim liTimeFrom As Integer '開始時刻 "hhmmss"を数値化
		Dim liTimeTo As Integer '終了時刻 "hhmmss"を数値化

		'リストビューにファイルを追加
		If IsCancelTrue = False And appSettings.IsReadLimit = True Then
			' The limit is checked against iCount from earlier calls, before this directory is
			' read. IsCancelTrue is set first so the prompt appears only once; answering No sets
			' IsCancel for the caller and returns without changing iCount.
			If iCount > appSettings.ReadLimit Then
				IsCancelTrue = True
				If MsgBox("ファイル数が設定数を超えました.続行しますか?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "フレックスタイムスタンプ") = MsgBoxResult.No Then
					IsCancel = True
					Return
				End If
			End If
		End If
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' Only checked extension boxes fill a slot; unchecked slots stay empty and are skipped by
		' the comparison below. Their text is matched against the lowercased extension with its
		' dot, so it must be written that way to exclude anything.
		For idxEscapeExt = 0 To 11
			If chkEscapeExt(idxEscapeExt).Checked = True Then
				strEscapeExt(idxEscapeExt) = chkEscapeExt(idxEscapeExt).Text
			End If
		Next idxEscapeExt
		If cmbMask.Text = "" Then cmbMask.Text = PATHMASK
		lngCount = Index
		ReDim strTargetFiles(lngCount)
		ReDim intShift(5)
		If UpdateMode = "シフト" Then
			Try
				' A non-numeric field throws, which ends parsing, so that field and the ones after
				' it keep 0. In any other mode all six offsets stay 0, so the shift branch below
				' previews the unchanged last-write time.
				intShift(0) = CInt(Me.UpDownY.Text)
				intShift(1) = CInt(Me.UpDownM.Text)
				intShift(2) = CInt(Me.UpDownD.Text)
				intShift(3) = CInt(Me.UpDownH.Text)
				intShift(4) = CInt(Me.UpDownMn.Text)
				intShift(5) = CInt(Me.UpDownS.Text)
			Catch oExcept As Exception
			End Try
		End If
		strToken = Split(cmbMask.Text, "|") 'フィルタをSplitで分解して、一件ずつ処理する
		' Removing the comparer keeps rows in insertion order, so the index lookups below reach
		' the row just added.
		Me.ListView1.ListViewItemSorter = Nothing
		' Length of WorkPath, used to cut it off the search path. With WorkPath C:\data and search
		' path C:\data\sub the directory column gets \sub, and UpdateFiles prepends WorkPath to it
		' again.
		idxWorkPath = Len(WorkPath)
		Try
			With Me.ListView1
				For idxToken = 0 To UBound(strToken)

					' A mask containing any character from IsPathMaskCheck's list is skipped
					' without notice, so "*.txt|file?.log" lists only the *.txt files because the
					' second mask contains ?.
					MaskType = IsPathMaskCheck(strToken(idxToken))
					If MaskType = "" Then
						For Each strFileName In IO.Directory.GetFiles(strSearchPath, strToken(idxToken))
							'全てのファイルを列挙する
							bFileMatch = False
							strWorkPath = strFileName
							strExt = LCase(Path.GetExtension(strWorkPath))
							'拡張子判定
							For idxEscapeExt = 0 To 11
								' The first excluded extension equal to strExt ends the loop with
								' bFileMatch True; later empty slots cannot reset it because the
								' loop has already exited.
								If strEscapeExt(idxEscapeExt) <> "" Then
									bFileMatch = (strExt = strEscapeExt(idxEscapeExt))
								End If
								If bFileMatch = True Then
									Exit For
								End If
							Next idxEscapeExt
							' Files that pass the extension check get their last-write time, which
							' drives the date and time filters and the previewed new time.
							If bFileMatch = False Then
								'対象ファイルの場合は
								dtmLastWriteTime = File.GetLastWriteTime(strWorkPath)
								' The day filter takes precedence over the range filter and
								' compares only the yyyy/MM/dd text. The range modes compare full
								' date-time values, so the time of day held in DateFrom and DateTo
								' also counts.
								If chkDay.Checked Then
									'日付指定だった場合
									If Format(dtmLastWriteTime, "yyyy/MM/dd") <> Format(DateFilter_Day.Value, "yyyy/MM/dd") Then
										'日付が一致しない場合
										bFileMatch = True
									End If
								ElseIf chkKikan.Checked Then
									'期間指定だった場合
									If chkBefore.Checked Then
										'以前モードの場合
										If dtmLastWriteTime > DateFrom.Value Then
											'日付が終了日より大きい(新しい)
											bFileMatch = True
										End If
									ElseIf chkAfter.Checked Then
										'固定以降モードの場合
										If dtmLastWriteTime < DateFrom.Value Then
											'日付が開始日より小さい(古い)
											bFileMatch = True
										End If
									Else
										' With neither before nor after mode, a file is kept only
										' when DateFrom <= time <= DateTo, both ends included.
										If dtmLastWriteTime < DateFrom.Value Or dtmLastWriteTime > DateTo.Value Then
											bFileMatch = True
										End If
									End If
								End If
								If chkTimeSpan.Checked And bFileMatch = False Then
									'時刻フィルタの設定がある場合
									liLastWriteTime = CInt(Format(dtmLastWriteTime, "HHmmss"))
									liTimeFrom = CInt(Format(TimeFrom.Value, "HHmmss"))
									liTimeTo = CInt(Format(TimeTo.Value, "HHmmss"))
									' When From is not above To, this is an ordinary range and
									' both ends are kept. Equal From and To keep only that exact
									' second.
									If liTimeFrom <= liTimeTo Then
										'通常の条件式
										If liLastWriteTime < liTimeFrom Or liLastWriteTime > liTimeTo Then
											''時間範囲外の場合
											bFileMatch = True
										End If
									Else
										' Otherwise the range wraps past midnight. From 220000 and
										' To 30000 keep 22:00:00–23:59:59 and 00:00:00–03:00:00
										' and drop 12:00:00.
										If liLastWriteTime < liTimeFrom And liLastWriteTime > liTimeTo Then
											''時間範囲外の場合
											bFileMatch = True
										End If
									End If
								End If
								If bFileMatch = False Then
									' The array grows by one per kept file, and each row's index
									' equals its slot in strTargetFiles.
									ReDim Preserve strTargetFiles(lngCount)
									strTargetFiles(lngCount) = Path.GetFileName(strFileName)
									.Items.Add(strTargetFiles(lngCount), lngCount)
									.Items(lngCount).SubItems.Add(strSearchPath.Substring(idxWorkPath))
									'属性を取得
									lngAttributes = IO.File.GetAttributes(strWorkPath)
									' Builds the attribute column in fixed order R, A, S, H, with
									' - for a cleared flag, so a read-only archived file shows
									' RA--. UpdateFiles edits this text by character position, so
									' the order must not change.
									If (lngAttributes And FileAttributes.ReadOnly) <> 0 Then
										strBuffer = "R"
									Else
										strBuffer = "-"
									End If
									If (lngAttributes And FileAttributes.Archive) <> 0 Then
										strBuffer = strBuffer & "A"
									Else
										strBuffer = strBuffer & "-"
									End If
									If (lngAttributes And FileAttributes.System) <> 0 Then
										strBuffer = strBuffer & "S"
									Else
										strBuffer = strBuffer & "-"
									End If
									If (lngAttributes And FileAttributes.Hidden) <> 0 Then
										strBuffer = strBuffer & "H"
									Else
										strBuffer = strBuffer & "-"
									End If
									.Items(lngCount).SubItems.Add(strBuffer)
									'作成日時を設定
									If UpdateMode = "同一日時" Then
										'別ファイルから時刻を取得する場合
										dtmNewTime = dateNewTime_1.Value
									Else
										' Offsets are applied from the largest unit to the
										' smallest. DateAdd clamps the day when a month is
										' shorter, so day 31 plus one month lands on that month's
										' last day before the day offset is added. Minute and
										' second offsets count only when IsUseMinute is on.
										dtmNewTime = DateAdd(DateInterval.Year, intShift(0), dtmLastWriteTime)
										dtmNewTime = DateAdd(DateInterval.Month, intShift(1), dtmNewTime)
										dtmNewTime = DateAdd(DateInterval.Day, intShift(2), dtmNewTime)
										dtmNewTime = DateAdd(DateInterval.Hour, intShift(3), dtmNewTime)
										If appSettings.IsUseMinute = True Then
											dtmNewTime = DateAdd(DateInterval.Minute, intShift(4), dtmNewTime)
											dtmNewTime = DateAdd(DateInterval.Second, intShift(5), dtmNewTime)
										End If
									End If
									' For .exe and .dll files, the file version's major and minor
									' numbers become hour and minute on the last-write date, so
									' version 14.30 previews 14:30:00 that day. If they cannot
									' form a valid time, such as major 25, IsDate fails and the
									' earlier value stays. This applies in both update modes.
									If chkUseVersion.Checked = True AndAlso (strExt = ".exe" Or strExt = ".dll") Then
										vi = FileVersionInfo.GetVersionInfo(strWorkPath)
										ReDim strAssyVerSp(1)
										strAssyVerSp(0) = vi.FileMajorPart.ToString
										strAssyVerSp(1) = vi.FileMinorPart.ToString
										If IsDate(Format(dtmLastWriteTime, "yyyy/MM/dd") & " " & strAssyVerSp(0) & ":" & strAssyVerSp(1) & ":0") = True Then
											dtmAssyVer = CDate(Format(dtmLastWriteTime, "yyyy/MM/dd") & " " & strAssyVerSp(0) & ":" & strAssyVerSp(1) & ":0")
											dtmNewTime = dtmAssyVer
										End If
									End If
									.Items(lngCount).SubItems.Add(Format(dtmLastWriteTime, "yyyy/MM/dd(ddd) HH:mm:ss")) '最終更新日時
									.Items(lngCount).SubItems.Add(Format(dtmNewTime, "yyyy/MM/dd(ddd) HH:mm:ss")) '(更新後)

									' Select Case takes the first setting equal to the extension,
									' so when two color settings hold the same extension the
									' lower-numbered color wins. An extension matching none keeps
									' the default color.
									Select Case strExt
										Case appSettings.ExtensionColor0
											.Items(lngCount).ForeColor = cRowColor(0)
										Case appSettings.ExtensionColor1
											.Items(lngCount).ForeColor = cRowColor(1)
										Case appSettings.ExtensionColor2
											.Items(lngCount).ForeColor = cRowColor(2)
										Case appSettings.ExtensionColor3
											.Items(lngCount).ForeColor = cRowColor(3)
										Case appSettings.ExtensionColor4
											.Items(lngCount).ForeColor = cRowColor(4)
										Case appSettings.ExtensionColor5
											.Items(lngCount).ForeColor = cRowColor(5)
										Case appSettings.ExtensionColor6
											.Items(lngCount).ForeColor = cRowColor(6)
										Case appSettings.ExtensionColor7
											.Items(lngCount).ForeColor = cRowColor(7)
										Case appSettings.ExtensionColor8
											.Items(lngCount).ForeColor = cRowColor(8)
										Case appSettings.ExtensionColor9
											.Items(lngCount).ForeColor = cRowColor(9)
									End Select
									' Advanced only for added rows, so it stays equal to the row
									' count.
									lngCount = lngCount + 1
								End If
							End If
						Next strFileName
					End If
				Next idxToken
			End With
		Catch oExcept As Exception
		End Try
		' Any exception, such as an inaccessible directory, silently ends this directory's
		' listing; rows added before it are kept and counted here.
		iCount = lngCount
	End Sub

	''' <summary>
	''' Returns the first character from its list that occurs in the mask, checked in list order
	''' rather than by position in the mask, or "" when none occurs. For "a/b?c" it returns /
	''' because / comes before ? in the list. The caller only tests for "".
	''' </summary>
	Private Function IsPathMaskCheck(ByVal strCheckString As String) As String
		Dim strInvalidChars() As String
		Dim strInvalidChr As String
		strInvalidChars = New String() {"\", ",", "/", ";", ":", "?", "<", ">", Chr(34), "|"}
		For Each strInvalidChr In strInvalidChars
			If InStr(strCheckString, strInvalidChr) <> 0 Then
				Return strInvalidChr
			End If
		Next strInvalidChr
		Return ""
	End Function

	''' <summary>
	''' Closes the form; after an update run UpdateFiles relabels this button as a close button.
	''' </summary>
	Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
	    Me.Close()
    End Sub

    ''' <summary>
    ''' Applies the checked timestamp and attribute changes to each selected row's file and updates
    ''' that row's text. Timestamps are written only when IsWrite is True; attribute changes and the
    ''' temporary clearing of read-only do not depend on it. Per-file errors are collected and
    ''' reported together after the loop.
    ''' </summary>
    Private Sub UpdateFiles(ByVal IsWrite As Boolean)
        Dim bChecked As Boolean '更新チェック
        Dim bPropStamp As Boolean '属性を更新する
        Dim bReadOnly As Boolean
        Dim bWriteOK As Boolean
        Dim strErrors As String
        Dim intShift() As Integer
        Dim oItem As ListViewItem
        Dim strFileName As String
        Dim strFileDir As String
        Dim strRead As String
        Dim lngAttributes As FileAttributes 'プロパティ
        Dim dtmLastWriteTime As Date
        Dim dtmWorkDate() As Date
        Dim dtmUpdateTime As Date
        Dim lngCount As Integer
        Dim lngIndex As Integer
        Dim strText As String
        Dim bError As Boolean 'エラーフラグ
		Dim strAssyVerSp() As String
		Dim dtmAssyVer As Date 'AssemblyVersion
        Dim strProp As String 'ファイルプロパティ

        ' 一度前回のエラーを初期化する。
        strErrors = ""
        '処理チェック
        bChecked = False

        'タイムスタンプを更新する場合
        If UpdateMode = "同一日時" Then
            ' bChecked is True when at least one timestamp is to be written in the current mode;
            ' the boxes with suffix 0, 1 and 2 stand for creation, last write and last access.
            If chkIdt_0.Checked Then bChecked = True
            If chkIdt_1.Checked Then bChecked = True
            If chkIdt_2.Checked Then bChecked = True
        Else
			If chkUpdate_0.Checked Then bChecked = True
			If chkUpdate_1.Checked Then bChecked = True
			If chkUpdate_2.Checked Then bChecked = True
		End If

		If bChecked And chkProperty.Checked Then
			'タイムスタンプと属性更新の場合
			strText = "タイムスタンプと属性"
		ElseIf bChecked And chkProperty.Checked = False Then
			'タイムスタンプ更新の場合
			strText = "タイムスタンプ"
		ElseIf bChecked = False And chkProperty.Checked = True Then
			'属性更新の場合
			strText = "属性"
		Else
			'どれもチェックされていない場合
			strText = "変更する日時または属性がチェックされていません."
			' Nothing to change, so the code warns and returns before any confirmation or file
			' access.
			MsgBox(strText, MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
			Exit Sub
		End If

        '確認
        If MsgBox(CStr(cCount) & " 個のファイルの" & strText & "を更新しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "フレックスタイムスタンプ") = MsgBoxResult.No Then
            ' Declining returns focus to the list with no file changed and the buttons untouched.
            Me.ListView1.Select()
            Exit Sub
        End If

        ' The buttons stay disabled for the run and are re-enabled after the loop; failures for
        ' single files are caught inside it.
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        'コントロール制御
        btnAll.Enabled = False
        btnCancel.Enabled = False
        btnReset.Enabled = False
        btnRet.Enabled = False
        bError = False
        ' dtmWorkDate holds the new creation, last-write and last-access times at indexes 0, 1 and
        ' 2.
        ReDim dtmWorkDate(2)

        'シフト
        ReDim intShift(5)
        ' Minute and second offsets stay 0 unless IsUseMinute is on. As in GetFileNames, a
        ' non-numeric field ends parsing, so it and the fields after it stay 0.
        Try
            intShift(0) = CInt(Me.UpDownY.Text)
            intShift(1) = CInt(Me.UpDownM.Text)
            intShift(2) = CInt(Me.UpDownD.Text)
            intShift(3) = CInt(Me.UpDownH.Text)
            If appSettings.IsUseMinute = True Then
                intShift(4) = CInt(Me.UpDownMn.Text)
                intShift(5) = CInt(Me.UpDownS.Text)
            End If
        Catch oExcept As Exception
        End Try

        lngCount = 0
        '読み取り専用を無視する
        bWriteOK = chkProperty.Checked And (chkReadOnly.Checked = False)

        '選択された項目に対して処理を行う
        If Me.ListView1.SelectedItems.Count - 1 >= 0 Then
            ' Only selected rows are processed, and a row whose file no longer exists is skipped
            ' with no message.
            For Each oItem In ListView1.SelectedItems
                lngIndex = oItem.Index
                strFileName = oItem.SubItems(0).Text
                ' Rebuilds the full path from WorkPath and the relative directory column written
                ' by GetFileNames; column 0 holds the file name.
                strFileDir = WorkPath & oItem.SubItems(1).Text
                strRead = strFileDir & "\" & strFileName
                'ファイル存在チェック
                If File.Exists(strRead) = True Then
                    lngAttributes = File.GetAttributes(strRead)
                    Try
                        'ファイル属性設定
                        bReadOnly = False
                        bPropStamp = False
                        ' A read-only file is made writable first when IsReadOnlyUpdate is on, or
                        ' when attribute updating is on with the read-only checkbox off, and
                        ' bReadOnly asks the Finally block to set it back. Otherwise, if
                        ' timestamps were requested, the file is reported, and bPropStamp skips
                        ' its timestamp step and the restore.
                        If (lngAttributes And FileAttributes.ReadOnly) > 0 Then
                            If appSettings.IsReadOnlyUpdate Or bWriteOK Then
                                lngAttributes = lngAttributes And Not FileAttributes.ReadOnly
                                File.SetAttributes(strRead, lngAttributes)
                                bReadOnly = True
                            ElseIf bChecked Then
                                bError = True
                                ' 読み取り専用許可にチェックされていないと調整できなかったファイルを記録します。
                                bPropStamp = True
                                lngCount = lngCount + 1
                                strErrors = strErrors & strFileName & "(読み取り専用属性)" & vbCrLf
                            End If
                        End If
                        '作成日時設定
                        If bChecked AndAlso bPropStamp = False Then
                            ' bAssemblyV records that a version-derived time replaced all three
                            ' targets, which stops the shift branch below from recomputing them.
                            Dim bAssemblyV As Boolean = False
                            dtmLastWriteTime = File.GetLastWriteTime(strRead)
                            ' In the fixed mode the three pickers supply the targets. In the shift
                            ' mode only the last-write target is computed here, from the file's
                            ' current last-write time.
                            If UpdateMode = "同一日時" Then
                                'ファイルから時刻を取得する場合
                                dtmWorkDate(0) = dateNewTime_0.Value
                                dtmWorkDate(1) = dateNewTime_1.Value
                                dtmWorkDate(2) = dateNewTime_2.Value
                            Else
                                dtmWorkDate(1) = DateAdd(DateInterval.Year, intShift(0), dtmLastWriteTime)
                                dtmWorkDate(1) = DateAdd(DateInterval.Month, intShift(1), dtmWorkDate(1))
                                dtmWorkDate(1) = DateAdd(DateInterval.Day, intShift(2), dtmWorkDate(1))
                                dtmWorkDate(1) = DateAdd(DateInterval.Hour, intShift(3), dtmWorkDate(1))
                                If appSettings.IsUseMinute = True Then
                                    dtmWorkDate(1) = DateAdd(DateInterval.Minute, intShift(4), dtmWorkDate(1))
                                    dtmWorkDate(1) = DateAdd(DateInterval.Second, intShift(5), dtmWorkDate(1))
                                End If
                            End If
                            If chkUseVersion.Checked = True AndAlso (LCase(Path.GetExtension(strRead)) = ".exe" Or LCase(Path.GetExtension(strRead)) = ".dll") Then
                                vi = FileVersionInfo.GetVersionInfo(strRead)
                                ReDim strAssyVerSp(1)
                                strAssyVerSp(0) = vi.FileMajorPart.ToString
                                strAssyVerSp(1) = vi.FileMinorPart.ToString
                                ' Same version-to-time rule as in GetFileNames; when it yields a
                                ' valid time, all three targets get it.
                                If IsDate(Format(dtmLastWriteTime, "yyyy/MM/dd") & " " & strAssyVerSp(0) & ":" & strAssyVerSp(1) & ":0") = True Then
                                    dtmAssyVer = CDate(Format(dtmLastWriteTime, "yyyy/MM/dd") & " " & strAssyVerSp(0) & ":" & strAssyVerSp(1) & ":0")
                                    'バージョンに時刻を設定する場合は内部を退避
                                    For cnt As Integer = 0 To 2
                                        dtmWorkDate(cnt) = dtmAssyVer
                                    Next
                                    bAssemblyV = True
                                End If
                            End If

                            ' With IsWrite False the targets are computed but no timestamp is
                            ' written.
                            If IsWrite Then
                                '#########################################################################################
                                '印可ボタンクリック時
                                ' ファイル作成日時設定
                                ' ファイル最終更新日時設定
                                ' ファイル最終アクセス日時設定
                                'タイムスタンプを更新する場合
                                If UpdateMode = "同一日時" Then
                                    If chkIdt_0.Checked Then
                                        ' optAwase_1 makes creation and last access reuse the
                                        ' last-write picker value instead of their own pickers.
                                        If optAwase_1.Checked Then
                                            File.SetCreationTime(strRead, dtmWorkDate(1))
                                        Else
                                            File.SetCreationTime(strRead, dtmWorkDate(0))
                                        End If
                                    End If
                                    If chkIdt_1.Checked Then
                                        File.SetLastWriteTime(strRead, dtmWorkDate(1))
                                        oItem.SubItems(3).Text = Format(dtmWorkDate(1), "yyyy/MM/dd(ddd) HH:mm:ss")
                                    End If
                                    If chkIdt_2.Checked Then
                                        If optAwase_1.Checked Then
                                            File.SetLastAccessTime(strRead, dtmWorkDate(1))
                                        Else
                                            File.SetLastAccessTime(strRead, dtmWorkDate(2))
                                        End If
                                    End If
                                Else
                                    ' Creation is derived from the file's current last-write time,
                                    ' read here before the last-write time is rewritten just
                                    ' below, so this order matters.
                                    If chkUpdate_0.Checked Then
                                        If bAssemblyV = False Then
                                            dtmWorkDate(0) = File.GetLastWriteTime(strRead)
                                            dtmWorkDate(0) = DateAdd(DateInterval.Year, intShift(0), dtmWorkDate(0))
                                            dtmWorkDate(0) = DateAdd(DateInterval.Month, intShift(1), dtmWorkDate(0))
                                            dtmWorkDate(0) = DateAdd(DateInterval.Day, intShift(2), dtmWorkDate(0))
                                            dtmWorkDate(0) = DateAdd(DateInterval.Hour, intShift(3), dtmWorkDate(0))
                                            If appSettings.IsUseMinute = True Then
                                                dtmWorkDate(0) = DateAdd(DateInterval.Minute, intShift(4), dtmWorkDate(0))
                                                dtmWorkDate(0) = DateAdd(DateInterval.Second, intShift(5), dtmWorkDate(0))
                                            End If
                                        End If
                                        File.SetCreationTime(strRead, dtmWorkDate(0))
                                    End If
                                    If chkUpdate_1.Checked Then
                                        File.SetLastWriteTime(strRead, dtmWorkDate(1))
                                        oItem.SubItems(3).Text = Format(dtmWorkDate(1), "yyyy/MM/dd(ddd) HH:mm:ss")
                                        ' Column 3 now shows the time just written. Column 4 is
                                        ' read back and shifted again by the same offsets, so
                                        ' after a write it previews a further shift; with a
                                        ' version-derived time it keeps the value read.
                                        dtmUpdateTime = CDate(oItem.SubItems(4).Text)
                                        If bAssemblyV = False Then
                                            dtmUpdateTime = DateAdd(DateInterval.Year, intShift(0), dtmUpdateTime)
                                            dtmUpdateTime = DateAdd(DateInterval.Month, intShift(1), dtmUpdateTime)
                                            dtmUpdateTime = DateAdd(DateInterval.Day, intShift(2), dtmUpdateTime)
                                            dtmUpdateTime = DateAdd(DateInterval.Hour, intShift(3), dtmUpdateTime)
                                            If appSettings.IsUseMinute = True Then
                                                dtmUpdateTime = DateAdd(DateInterval.Minute, intShift(4), dtmUpdateTime)
                                                dtmUpdateTime = DateAdd(DateInterval.Second, intShift(5), dtmUpdateTime)
                                            End If
                                        End If
                                        oItem.SubItems.Item(4).Text = Format(dtmUpdateTime, "yyyy/MM/dd(ddd) HH:mm:ss")
                                    End If
                                    ' Last access is shifted from the file's own current
                                    ' last-access time.
                                    If chkUpdate_2.Checked Then
                                        If bAssemblyV = False Then
                                            dtmWorkDate(2) = File.GetLastAccessTime(strRead)
                                            dtmWorkDate(2) = DateAdd(DateInterval.Year, intShift(0), dtmWorkDate(2))
                                            dtmWorkDate(2) = DateAdd(DateInterval.Month, intShift(1), dtmWorkDate(2))
                                            dtmWorkDate(2) = DateAdd(DateInterval.Day, intShift(2), dtmWorkDate(2))
                                            dtmWorkDate(2) = DateAdd(DateInterval.Hour, intShift(3), dtmWorkDate(2))
                                            If appSettings.IsUseMinute = True Then
                                                dtmWorkDate(2) = DateAdd(DateInterval.Minute, intShift(4), dtmWorkDate(2))
                                                dtmWorkDate(2) = DateAdd(DateInterval.Second, intShift(5), dtmWorkDate(2))
                                            End If
                                        End If
                                        File.SetLastAccessTime(strRead, dtmWorkDate(2))
                                    End If
                                End If
                                '#########################################################################################
                            End If

                        End If

                        ' Attribute updates run whenever attribute updating is on, even if no
                        ' timestamp was written. Each chkProp_n decides whether a flag changes and
                        ' its paired checkbox gives the new state. lngAttributes accumulates, so
                        ' each SetAttributes call writes every change so far, and strProp is
                        ' edited at the same character positions GetFileNames used.
                        If chkProperty.Checked Then
                            '属性更新の場合
                            strProp = oItem.SubItems(2).Text
                            If chkProp_0.Checked Then
                                If chkReadOnly.Checked Then
                                    lngAttributes = lngAttributes Or FileAttributes.ReadOnly
                                    File.SetAttributes(strRead, lngAttributes)
                                    strProp = "R" & strProp.Substring(1)
                                Else
                                    lngAttributes = lngAttributes And Not FileAttributes.ReadOnly
                                    File.SetAttributes(strRead, lngAttributes)
                                    strProp = "-" & strProp.Substring(1)
                                End If
                                ' An explicit read-only choice replaces the original state, so the
                                ' Finally block must not restore read-only over it.
                                bReadOnly = False
                            End If
                            If chkProp_1.Checked Then
                                If chkArchive.Checked Then
                                    lngAttributes = lngAttributes Or FileAttributes.Archive
                                    File.SetAttributes(strRead, lngAttributes)
                                    strProp = strProp.Substring(0, 1) & "A" & strProp.Substring(2)
                                Else
                                    lngAttributes = lngAttributes And Not FileAttributes.Archive
                                    File.SetAttributes(strRead, lngAttributes)
                                    strProp = strProp.Substring(0, 1) & "-" & strProp.Substring(2)
                                End If
                            End If
                            If chkProp_2.Checked Then
                                If chkSystem.Checked Then
                                    lngAttributes = lngAttributes Or FileAttributes.System
                                    File.SetAttributes(strRead, lngAttributes)
                                    strProp = strProp.Substring(0, 2) & "S" & strProp.Substring(3)
                                Else
                                    lngAttributes = lngAttributes And Not FileAttributes.System
                                    File.SetAttributes(strRead, lngAttributes)
                                    strProp = strProp.Substring(0, 2) & "-" & strProp.Substring(3)
                                End If
                            End If
                            If chkProp_3.Checked Then
                                If chkHidden.Checked Then
                                    lngAttributes = lngAttributes Or FileAttributes.Hidden
                                    File.SetAttributes(strRead, lngAttributes)
                                    strProp = strProp.Substring(0, 3) & "H" & strProp.Substring(4)
                                Else
                                    lngAttributes = lngAttributes And Not FileAttributes.Hidden
                                    File.SetAttributes(strRead, lngAttributes)
                                    strProp = strProp.Substring(0, 3) & "-" & strProp.Substring(4)
                                End If
                            End If
                            oItem.SubItems(2).Text = strProp
                        End If

                    Catch oExcept As Exception
                        ' A failure for this file is shown at once and the name is added to the
                        ' summary; the loop then goes on with the next selected row.
                        MsgBox(oExcept.Message & " (" & Err.Number & ")", MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
                        strErrors = strErrors & strFileName & vbCrLf
                        bError = True
                    Finally
                        '読み取り専用属性を設定
                        If bPropStamp = False Then
                            ' Restores read-only on a file that was unlocked only for writing,
                            ' even when an exception broke off the steps above. lngAttributes
                            ' still holds any attribute changes already made, so they are written
                            ' again with read-only added.
                            If bReadOnly Then
                                lngAttributes = lngAttributes Or FileAttributes.ReadOnly
                                File.SetAttributes(strRead, lngAttributes)
                            End If
                        End If
                    End Try
                End If
            Next
            ' One summary lists every file that failed, including read-only files skipped for
            ' timestamps.
            If bError Then ' 何かエラーが記録されていたら
                MsgBox("次のファイルを更新できませんでした。" & vbCrLf & strErrors & "実行中のファイルは終了させてから実行ボタンをクリックして下さい。", MsgBoxStyle.Information, "フレックスタイムスタンプ")
            End If
        End If
        'フォーム閉じるボタン変更
        btnAll.Enabled = True
        btnReset.Enabled = True
        ' The write button is enabled only while rows remain selected.
        btnRet.Enabled = Not (ListView1.SelectedItems.Count = 0) '選択ファイル数確認
        btnCancel.Enabled = True
        btnCancel.Text = "閉じる(&C)"
        Cursor.Current = System.Windows.Forms.Cursors.Default
        Me.ListView1.Select()
    End Sub

    Private Sub btnRet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRet.Click
        ' Runs the update with writing enabled.
        Call UpdateFiles(True)
    End Sub

End Class
