' Fills the options dialog from the shared appSettings object when the form loads. Stored flags,
' time values, path masks, the read limit, extension colours, escape extensions and captions are
' copied into the matching controls. The numbered colour labels and buttons are gathered into the
' lblColors and btnColors arrays, and each label is painted from cRowColor. Cancel closes without
' calling UpdateSetting. Update calls UpdateSetting and keeps the form open, while return calls
' UpdateSetting and then closes. Both of those buttons start disabled each time the form loads.
Partial Public Class dlgOption
    Inherits System.Windows.Forms.Form

    Private Sub dlgOption_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each setting is copied straight into its control with no checks, so the values shown are
        ' exactly the stored ones.
        chkAllSelect.Checked = appSettings.IsAllSelect
        chkVersionToTime.Checked = appSettings.IsVersionToTime
        chkMaskRefresh.Checked = appSettings.IsMaskAndRefresh
        chkReadOnly.Checked = appSettings.IsReadOnlyUpdate
        chkLimit.Checked = appSettings.IsReadLimit
        chkUseMinute.Checked = appSettings.IsUseMinute
        chkDropFileMode.Checked = appSettings.IsDropFileMode
        TimeSetFrom1.Value = appSettings.FilterMemTimeFromValue1
        TimeSetFrom2.Value = appSettings.FilterMemTimeFromValue2
        TimeSetFrom3.Value = appSettings.FilterMemTimeFromValue3
        TimeSetTo1.Value = appSettings.FilterMemTimeToValue1
        TimeSetTo2.Value = appSettings.FilterMemTimeToValue2
        TimeSetTo3.Value = appSettings.FilterMemTimeToValue3

        ' Both arrays must be filled before the colour loop below reads lblColors, and each needs
        ' at least ten slots, 0 to 9, or these assignments throw.
        lblColors(0) = lblColor_0
        lblColors(1) = lblColor_1
        lblColors(2) = lblColor_2
        lblColors(3) = lblColor_3
        lblColors(4) = lblColor_4
        lblColors(5) = lblColor_5
        lblColors(6) = lblColor_6
        lblColors(7) = lblColor_7
        lblColors(8) = lblColor_8
        lblColors(9) = lblColor_9
        btnColors(0) = btnSelColor_0
        btnColors(1) = btnSelColor_1
        btnColors(2) = btnSelColor_2
        btnColors(3) = btnSelColor_3
        btnColors(4) = btnSelColor_4
        btnColors(5) = btnSelColor_5
        btnColors(6) = btnSelColor_6
        btnColors(7) = btnSelColor_7
        btnColors(8) = btnSelColor_8
        btnColors(9) = btnSelColor_9

        'マスク除外設定
        txtMask_0.Text = appSettings.PathMask0
        ' The ten mask boxes, 0 to 9, map one-to-one onto PathMask0 to PathMask9.
        txtMask_1.Text = appSettings.PathMask1
        txtMask_2.Text = appSettings.PathMask2
        txtMask_3.Text = appSettings.PathMask3
        txtMask_4.Text = appSettings.PathMask4
        txtMask_5.Text = appSettings.PathMask5
        txtMask_6.Text = appSettings.PathMask6
        txtMask_7.Text = appSettings.PathMask7
        txtMask_8.Text = appSettings.PathMask8
        txtMask_9.Text = appSettings.PathMask9

        'ファイル制限
        txtLimit.Text = appSettings.ReadLimit.ToString

        '拡張子色
        txtExt_0.Text = appSettings.ExtensionColor0
        txtExt_1.Text = appSettings.ExtensionColor1
        txtExt_2.Text = appSettings.ExtensionColor2
        txtExt_3.Text = appSettings.ExtensionColor3
        txtExt_4.Text = appSettings.ExtensionColor4
        txtExt_5.Text = appSettings.ExtensionColor5
        txtExt_6.Text = appSettings.ExtensionColor6
        txtExt_7.Text = appSettings.ExtensionColor7
        txtExt_8.Text = appSettings.ExtensionColor8
        txtExt_9.Text = appSettings.ExtensionColor9

        '除外拡張子
        txtEscapeExt_0.Text = appSettings.EscapeExtension0
        txtEscapeExt_1.Text = appSettings.EscapeExtension1
        txtEscapeExt_2.Text = appSettings.EscapeExtension2
        txtEscapeExt_3.Text = appSettings.EscapeExtension3
        txtEscapeExt_4.Text = appSettings.EscapeExtension4
        txtEscapeExt_5.Text = appSettings.EscapeExtension5
        txtEscapeExt_6.Text = appSettings.EscapeExtension6
        txtEscapeExt_7.Text = appSettings.EscapeExtension7
        txtEscapeExt_8.Text = appSettings.EscapeExtension8
        txtEscapeExt_9.Text = appSettings.EscapeExtension9
        ' Escape extensions have twelve slots, 0 to 11, while masks and extension colours have
        ' ten.
        txtEscapeExt_10.Text = appSettings.EscapeExtension10
        txtEscapeExt_11.Text = appSettings.EscapeExtension11


        'タイムスタンプ保存日時タイトル表示
        txtCaption_0.Text = appSettings.FilterMemTimeText0
        ' Only three caption boxes, 0 to 2, are loaded.
        txtCaption_1.Text = appSettings.FilterMemTimeText1
        txtCaption_2.Text = appSettings.FilterMemTimeText2

        Dim idx As Integer
        ' The loop runs over indexes 0 to 9, so cRowColor needs at least ten entries. For example,
        ' idx 3 sets the back colour of lblColor_3 from cRowColor(3).
        For idx = 0 To 9
            lblColors(idx).BackColor = cRowColor(idx)
        Next

        'ボタン禁止
        btnUpdate.Enabled = False
        btnRet.Enabled = False

        lblUsage2.Text = "ここで拡張子を登録すると本体の除外拡張子タブに拡張子が表示されます. " & vbCrLf _
                    & "本体の除外拡張子タブで拡張子にチェックを入れると除外が有効になります."

        ' The help picture starts with pctHelp0's image on each load.
        pctHelp.Image = pctHelp0.Image
    End Sub

    ''' <summary>
    ''' Closes without calling UpdateSetting.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'フォーム閉じる
        Close()
    End Sub

    ''' <summary>
    ''' Calls UpdateSetting and leaves the dialog open for more edits.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        UpdateSetting()
    End Sub

    Private Sub btnRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRet.Click
        ' UpdateSetting runs before Close, while the form's controls are still open.
        UpdateSetting()
        'フォーム閉じる
        Close()
    End Sub
End Class
