' Code-behind for the main form's window-size menu items and its option tabs: attribute changes,
' update mode, date filters and excluded extensions. Checkbox handlers enable or disable their
' dependent controls and then rewrite the tab captions and status-bar panels, so the status bar
' stays in step with the options. Switching tabs or the time source recomputes the target times
' through SetAdjustTime, SetFromFileTime or SetTday. Filter changes are saved into appSettings.
' Only the day filter reloads the file list at once.
Imports Microsoft.VisualBasic.FileIO
Imports VB = Microsoft.VisualBasic

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves both menu items. The Static array keeps left, top, width and height
    ''' between calls. The first item saves the bounds, moves the form to the top and stretches it
    ''' to the working-area height, then enables the second item. The second item restores the saved
    ''' bounds and disables itself.
    ''' </summary>
    Private Sub mItemWindow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItemWindow.Click, mItemWindwOrg.Click
        Static orgBounds As Integer() = New Integer(3) {}
        If (sender Is mItemWindow) Then
            orgBounds(0) = Me.Left
            orgBounds(1) = Me.Top
            orgBounds(2) = Me.Width
            orgBounds(3) = Me.Height
            Me.Top = 0 : Me.Height = Screen.GetWorkingArea(New Point(0, 0)).Height
            mItemWindwOrg.Enabled = True
        Else
            Me.Location = New Point(orgBounds(0), orgBounds(1))
            Me.Width = orgBounds(2)
            Me.Height = orgBounds(3)
            mItemWindwOrg.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' A resize that leaves the height different from the working area disables the restore item.
    ''' After the user resizes the stretched window by hand, restoring is no longer offered.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Not Me.IsLoaded Then Exit Sub
        If Me.Height <> Screen.GetWorkingArea(Me).Height Then
            mItemWindwOrg.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unchecking clears the four attribute checkboxes and selects each "off" option. This fires
    ''' the chkProp_n handlers, which disable the inner controls. The four group boxes then follow
    ''' the master checkbox.
    ''' </summary>
    Private Sub chkProperty_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProperty.CheckedChanged
        If Me.chkProperty.Checked Then
            Me.tabProperty.Text = "属性変更 <ON>"
            Me.sbProp.Text = "属性変更"
        Else
            Me.tabProperty.Text = "属性変更 <OFF>"
            Me.sbProp.Text = "変更なし"
            Me.chkProp_0.Checked = False : Me.chkProp_1.Checked = False : Me.chkProp_2.Checked = False : Me.chkProp_3.Checked = False
            Me.chkReadOnly_off.Checked = True : Me.chkArchive_off.Checked = True : Me.chkSystem_off.Checked = True : Me.chkHidden_off.Checked = True
        End If
        Me.boxProp_0.Enabled = Me.chkProperty.Checked : Me.boxProp_1.Enabled = Me.chkProperty.Checked : Me.boxProp_2.Enabled = Me.chkProperty.Checked : Me.boxProp_3.Enabled = Me.chkProperty.Checked
    End Sub

    ''' <summary>
    ''' Each of the four handlers works the same way: unchecking forces the "off" choice for that
    ''' attribute, then both choices follow the checkbox's enabled state.
    ''' </summary>
    Private Sub chkProp_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProp_0.CheckedChanged
        If Not Me.chkProp_0.Checked Then Me.chkReadOnly_off.Checked = True
        Me.chkReadOnly.Enabled = Me.chkProp_0.Checked : Me.chkReadOnly_off.Enabled = Me.chkProp_0.Checked
    End Sub

    Private Sub chkProp_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProp_1.CheckedChanged
        If Not Me.chkProp_1.Checked Then Me.chkArchive_off.Checked = True
        Me.chkArchive.Enabled = Me.chkProp_1.Checked : Me.chkArchive_off.Enabled = Me.chkProp_1.Checked
    End Sub

    Private Sub chkProp_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProp_2.CheckedChanged
        If Not Me.chkProp_2.Checked Then Me.chkSystem_off.Checked = True
        Me.chkSystem.Enabled = Me.chkProp_2.Checked : Me.chkSystem_off.Enabled = Me.chkProp_2.Checked
    End Sub

    Private Sub chkProp_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProp_3.CheckedChanged
        If Not Me.chkProp_3.Checked Then Me.chkHidden_off.Checked = True
        Me.chkHidden.Enabled = Me.chkProp_3.Checked : Me.chkHidden_off.Enabled = Me.chkProp_3.Checked
    End Sub

    ''' <summary>
    ''' IsClear stays True while the six fields are zeroed and SetAdjustTime recomputes. It is reset
    ''' afterwards, so code that reads it during these updates can tell a clear from a user edit.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Me.IsClear = True
        UpDownY.Text = "0" : UpDownM.Text = "0" : UpDownD.Text = "0"
        UpDownH.Text = "0" : UpDownMn.Text = "0" : UpDownS.Text = "0"
        SetAdjustTime()
        Me.IsClear = False
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' 同一日時・シフトのタブだけがモードを切り替える
        If Not (TabControl1.SelectedTab Is tabDay Or TabControl1.SelectedTab Is tabShift) Then Exit Sub
        ' The tab's Tag holds the mode name. SetModeText and the branch below compare it against
        ' the literal mode strings.
        UpdateMode = CStr(TabControl1.SelectedTab.Tag)
        SetModeText()
        ' 変更後の列をモードに合わせて計算し直す
        If UpdateMode = "シフト" Then
            SetAdjustTime()
        ElseIf optFromFile.Checked Then
            SetFromFileTime()
        Else
            SetTday()
        End If
    End Sub

    ''' <summary>
    ''' Picks which checkbox trio counts for the current mode. If any of the three is checked, the
    ''' status bar shows the "changed" suffix; otherwise it shows the "no change" suffix.
    ''' </summary>
    Private Sub SetModeText()
        Dim bChecked As Boolean
        If UpdateMode = "同一日時" Then
            bChecked = chkIdt_0.Checked Or chkIdt_1.Checked Or chkIdt_2.Checked
        Else
            bChecked = chkUpdate_0.Checked Or chkUpdate_1.Checked Or chkUpdate_2.Checked
        End If
        If bChecked Then
            Me.sbMode.Text = UpdateMode & "/変更あり"
        Else
            Me.sbMode.Text = UpdateMode & "/変更なし"
        End If
    End Sub

    ''' <summary>
    ''' Shared by all six update checkboxes. The middle date picker follows only its own checkbox.
    ''' The other two are also disabled while optAwase_1 is selected.
    ''' </summary>
    Private Sub chkIdt_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        chkIdt_0.CheckedChanged, chkIdt_1.CheckedChanged, chkIdt_2.CheckedChanged, _
        chkUpdate_0.CheckedChanged, chkUpdate_1.CheckedChanged, chkUpdate_2.CheckedChanged
        ' 更新日時に合わせる場合は作成日時とアクセス日時の日時は使わない
        Me.dateNewTime_0.Enabled = Me.chkIdt_0.Checked And Not Me.optAwase_1.Checked
        Me.dateNewTime_1.Enabled = Me.chkIdt_1.Checked
        Me.dateNewTime_2.Enabled = Me.chkIdt_2.Checked And Not Me.optAwase_1.Checked
        SetModeText()
    End Sub

    Private Sub optAwase_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAwase_1.CheckedChanged
        ' 更新日時に合わせる場合は 3 つとも変更し,更新日時の日時だけを入力する
        Me.chkIdt_0.Checked = Me.optAwase_1.Checked : Me.chkIdt_1.Checked = Me.optAwase_1.Checked : Me.chkIdt_2.Checked = Me.optAwase_1.Checked
        Me.chkIdt_0.Enabled = Not Me.optAwase_1.Checked : Me.chkIdt_1.Enabled = Not Me.optAwase_1.Checked : Me.chkIdt_2.Enabled = Not Me.optAwase_1.Checked
    End Sub

    Private Sub optThisTime_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optThisTime.CheckedChanged
        If Me.optThisTime.Checked Then SetTday()
    End Sub

    Private Sub optFromFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFromFile.CheckedChanged, optFromFile.Click
        ' チェックされたとき,またチェック済みでもクリックのたびに選択ファイルから取り直す
        If Me.optFromFile.Checked Then SetFromFileTime()
    End Sub

    Private Sub SetFilterText()
        If Me.chkDay.Checked Or Me.chkKikan.Checked Or Me.chkTimeSpan.Checked Then
            Me.tabFilter.Text = "フィルタ <ON>"
            Me.sbFilter1.Text = "フィルタあり"
        Else
            Me.tabFilter.Text = "フィルタ <OFF>"
            Me.sbFilter1.Text = "フィルタなし"
        End If
    End Sub

    ''' <summary>
    ''' IsLoaded keeps the list from being reloaded while the form is still initialising.
    ''' </summary>
    Private Sub chkDay_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDay.CheckedChanged
        ' 日付フィルタは即時に読み直す
        Me.DateFilter_Day.Enabled = Me.chkDay.Checked
        appSettings.IsFilterMemDay = Me.chkDay.Checked
        SetFilterText()
        If IsLoaded Then GetFileList()
    End Sub

    Private Sub DateFilter_Day_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateFilter_Day.ValueChanged
        ' Changing the date only reloads when the day filter is active.
        If IsLoaded And Me.chkDay.Checked Then GetFileList()
    End Sub

    ''' <summary>
    ''' Checking Before or After unchecks the other. That re-enters this handler with the other box
    ''' unchecked, so the exclusion stops after one step. DateTo is used only for a plain range,
    ''' when neither box is checked.
    ''' </summary>
    Private Sub chkKikan_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        chkKikan.CheckedChanged, chkBefore.CheckedChanged, chkAfter.CheckedChanged
        ' 自以前と自以降は排他.どちらかの場合は至を使わない.変更後に [F5]
        If sender Is Me.chkBefore And Me.chkBefore.Checked Then Me.chkAfter.Checked = False
        If sender Is Me.chkAfter And Me.chkAfter.Checked Then Me.chkBefore.Checked = False
        Me.DateFrom.Enabled = Me.chkKikan.Checked
        Me.chkBefore.Enabled = Me.chkKikan.Checked : Me.chkAfter.Enabled = Me.chkKikan.Checked
        Me.DateTo.Enabled = Me.chkKikan.Checked And Not (Me.chkBefore.Checked Or Me.chkAfter.Checked)
        appSettings.IsFilterMemInterval = Me.chkKikan.Checked
        SetFilterText()
    End Sub

    Private Sub chkTimeSpan_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTimeSpan.CheckedChanged
        ' 変更後に [F5]
        Me.cmbTimeSpan.Enabled = Me.chkTimeSpan.Checked
        Me.TimeFrom.Enabled = Me.chkTimeSpan.Checked : Me.TimeTo.Enabled = Me.chkTimeSpan.Checked
        appSettings.IsFilterMemTime = Me.chkTimeSpan.Checked
        SetFilterText()
    End Sub

    ''' <summary>
    ''' Index 0 sets 00:00:00 to 11:59:59 today, and 1 sets 12:00:00 to 23:59:59. Indexes 2 to 4
    ''' load the three saved presets. Any other index, such as -1, leaves both pickers unchanged.
    ''' </summary>
    Private Sub cmbTimeSpan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTimeSpan.SelectedIndexChanged
        ' AM, PM と詳細設定の時間帯 1~3 (設定1 は FilterMemTimeFromValue1 と組)
        Select Case Me.cmbTimeSpan.SelectedIndex
            Case 0
                Me.TimeFrom.Value = Today : Me.TimeTo.Value = Today.Add(New TimeSpan(11, 59, 59))
            Case 1
                Me.TimeFrom.Value = Today.AddHours(12) : Me.TimeTo.Value = Today.Add(New TimeSpan(23, 59, 59))
            Case 2
                Me.TimeFrom.Value = appSettings.FilterMemTimeFromValue1 : Me.TimeTo.Value = appSettings.FilterMemTimeToValue1
            Case 3
                Me.TimeFrom.Value = appSettings.FilterMemTimeFromValue2 : Me.TimeTo.Value = appSettings.FilterMemTimeToValue2
            Case 4
                Me.TimeFrom.Value = appSettings.FilterMemTimeFromValue3 : Me.TimeTo.Value = appSettings.FilterMemTimeToValue3
        End Select
    End Sub

    Private Sub chkExt_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        chkExt_0.CheckedChanged, chkExt_1.CheckedChanged, chkExt_2.CheckedChanged, chkExt_3.CheckedChanged, _
        chkExt_4.CheckedChanged, chkExt_5.CheckedChanged, chkExt_6.CheckedChanged, chkExt_7.CheckedChanged, _
        chkExt_8.CheckedChanged, chkExt_9.CheckedChanged, chkExt_10.CheckedChanged, chkExt_11.CheckedChanged
        ' チェックされた除外拡張子をステータスバーに表示.チェック後にファイルリストを更新する
        Dim strEscapeExt As String = ""
        ' Builds a space-separated list of the checked extension labels. For example, two checked
        ' boxes labelled .bak and .tmp give ".bak .tmp ", and Trim removes the trailing space.
        For Each chk As CheckBox In chkEscapeExt
            If chk.Checked Then strEscapeExt = strEscapeExt & chk.Text & " "
        Next
        ' With nothing checked the panel shows the "none" text instead of an empty string.
        If strEscapeExt = "" Then strEscapeExt = "なし"
        Me.sbEscapeExt1.Text = Trim(strEscapeExt)
    End Sub
End Class
