' Copies the option dialog's controls into the shared appSettings object, then pushes the new
' values onto the owning main form by rebuilding its time-span list, its mask list and its
' extension checkboxes. UpdateSetting always writes a group of settings before it refreshes the
' main form from appSettings, so the main form reads the new values rather than stale ones. The
' other handlers either edit a color swatch through a ColorDialog or mark the dialog as edited by
' enabling btnUpdate and btnRet when a checkbox, time picker, text box or swatch color changes.
' The dialog must be owned by a frmMain, because every refresh casts Owner to that type.
Partial Public Class dlgOption
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Works in sections, and each section reads from appSettings rather than from this dialog.
	''' Plain flags and texts are stored first, then the time-span combo is refreshed. Next the
	''' masks are stored and the mask combo is rebuilt. Then the extensions are normalised, the
	''' swatch colors are packed, and the escape-extension checkboxes are refreshed last.
	''' </summary>
	Private Sub UpdateSetting()
		appSettings.IsAllSelect = Me.chkAllSelect.Checked
		appSettings.IsVersionToTime = Me.chkVersionToTime.Checked
		appSettings.IsMaskAndRefresh = Me.chkMaskRefresh.Checked
		appSettings.IsReadOnlyUpdate = Me.chkReadOnly.Checked
		appSettings.IsDropFileMode = Me.chkDropFileMode.Checked
		appSettings.IsReadLimit = Me.chkLimit.Checked
		' Text that IsNumeric rejects, including an empty box, falls back to 1000. For example
		' "abc" gives 1000 and "250" gives 250. IsNumeric also accepts decimals, which CInt
		' rounds, so "12.6" is stored as 13.
		If IsNumeric(Me.txtLimit.Text) Then
			appSettings.ReadLimit = CInt(Me.txtLimit.Text)
		Else
			appSettings.ReadLimit = 1000
		End If
		appSettings.IsUseMinute = Me.chkUseMinute.Checked
		appSettings.FilterMemTimeText0 = Me.txtCaption_0.Text
		appSettings.FilterMemTimeText1 = Me.txtCaption_1.Text
		appSettings.FilterMemTimeText2 = Me.txtCaption_2.Text
		appSettings.FilterMemTimeFromValue1 = Me.TimeSetFrom1.Value
		appSettings.FilterMemTimeFromValue2 = Me.TimeSetFrom2.Value
		appSettings.FilterMemTimeFromValue3 = Me.TimeSetFrom3.Value
		appSettings.FilterMemTimeToValue1 = Me.TimeSetTo1.Value
		appSettings.FilterMemTimeToValue2 = Me.TimeSetTo2.Value
		appSettings.FilterMemTimeToValue3 = Me.TimeSetTo3.Value
		' Owner must be a frmMain. With no owner, the cast yields Nothing and the first member
		' access in the With block throws.
		With CType(Me.Owner, frmMain)
			.chkUseVersion.Visible = appSettings.IsVersionToTime
			.UpDownMn.Enabled = appSettings.IsUseMinute
			.UpDownS.Enabled = appSettings.IsUseMinute
			' Clearing the items drops the selection, so the index is saved here. It is restored
			' after the list is rebuilt, and the same slot then shows the edited caption text.
			Dim nIndex As Integer = .cmbTimeSpan.SelectedIndex
			.cmbTimeSpan.Items.Clear()
			' AM and PM always take indices 0 and 1, and the three captions take 2 to 4. The
			' restore below relies on this fixed layout.
			.cmbTimeSpan.Items.Add("AM")
			.cmbTimeSpan.Items.Add("PM")
			.cmbTimeSpan.Items.Add(appSettings.FilterMemTimeText0)
			.cmbTimeSpan.Items.Add(appSettings.FilterMemTimeText1)
			.cmbTimeSpan.Items.Add(appSettings.FilterMemTimeText2)
			' A saved index of -1 (nothing selected) is valid to assign and leaves the combo
			' empty.
			.cmbTimeSpan.SelectedIndex = nIndex
			' Indices 2 to 4, the three captions, reload TimeFrom and TimeTo here. The range is
			' chosen by matching text, so if two captions are equal, the first matching Case wins.
			If .cmbTimeSpan.SelectedIndex > 1 Then
				Dim strSelectText As String = .cmbTimeSpan.Text
				Dim dtms(1) As Date
				Select Case strSelectText
					Case appSettings.FilterMemTimeText0
						dtms(0) = appSettings.FilterMemTimeFromValue1
						dtms(1) = appSettings.FilterMemTimeToValue1
					Case appSettings.FilterMemTimeText1
						dtms(0) = appSettings.FilterMemTimeFromValue2
						dtms(1) = appSettings.FilterMemTimeToValue2
					Case appSettings.FilterMemTimeText2
						dtms(0) = appSettings.FilterMemTimeFromValue3
						dtms(1) = appSettings.FilterMemTimeToValue3
				End Select
				' The selected text was just rebuilt from the captions, so one Case matches and
				' the main form's range pickers take the newly saved From and To values.
				.TimeFrom.Value = dtms(0)
				.TimeTo.Value = dtms(1)
			End If
			' With minutes turned off, the up-down boxes are both disabled and reset to "0". A
			' value left in them can therefore no longer count.
			If appSettings.IsUseMinute = False Then
				.UpDownMn.Text = "0"
				.UpDownS.Text = "0"
			End If
		End With
		appSettings.PathMask0 = Me.txtMask_0.Text
		appSettings.PathMask1 = Me.txtMask_1.Text
		appSettings.PathMask2 = Me.txtMask_2.Text
		appSettings.PathMask3 = Me.txtMask_3.Text
		appSettings.PathMask4 = Me.txtMask_4.Text
		appSettings.PathMask5 = Me.txtMask_5.Text
		appSettings.PathMask6 = Me.txtMask_6.Text
		appSettings.PathMask7 = Me.txtMask_7.Text
		appSettings.PathMask8 = Me.txtMask_8.Text
		appSettings.PathMask9 = Me.txtMask_9.Text
		With CType(Me.Owner, frmMain).cmbMask
			' The user's current mask text is kept across Items.Clear and put back afterwards,
			' even if it is not one of the rebuilt items.
			Dim strText As String = .Text
			.Items.Clear()
			' "*.*" is always the first entry. Empty masks are skipped, so later masks move up.
			' For example, if only PathMask2 and PathMask7 are set, the list is "*.*", PathMask2,
			' PathMask7.
			.Items.Add("*.*")
			If appSettings.PathMask0 <> "" Then
				.Items.Add(appSettings.PathMask0)
			End If
			If appSettings.PathMask1 <> "" Then
				.Items.Add(appSettings.PathMask1)
			End If
			If appSettings.PathMask2 <> "" Then
				.Items.Add(appSettings.PathMask2)
			End If
			If appSettings.PathMask3 <> "" Then
				.Items.Add(appSettings.PathMask3)
			End If
			If appSettings.PathMask4 <> "" Then
				.Items.Add(appSettings.PathMask4)
			End If
			If appSettings.PathMask5 <> "" Then
				.Items.Add(appSettings.PathMask5)
			End If
			If appSettings.PathMask6 <> "" Then
				.Items.Add(appSettings.PathMask6)
			End If
			If appSettings.PathMask7 <> "" Then
				.Items.Add(appSettings.PathMask7)
			End If
			If appSettings.PathMask8 <> "" Then
				.Items.Add(appSettings.PathMask8)
			End If
			If appSettings.PathMask9 <> "" Then
				.Items.Add(appSettings.PathMask9)
			End If
			.Text = strText
		End With
		' Extensions are lowercased before the dot check below, so "TXT" becomes ".txt" and ".Log"
		' becomes ".log".
		appSettings.ExtensionColor0 = LCase(Me.txtExt_0.Text)
		appSettings.ExtensionColor1 = LCase(Me.txtExt_1.Text)
		appSettings.ExtensionColor2 = LCase(Me.txtExt_2.Text)
		appSettings.ExtensionColor3 = LCase(Me.txtExt_3.Text)
		appSettings.ExtensionColor4 = LCase(Me.txtExt_4.Text)
		appSettings.ExtensionColor5 = LCase(Me.txtExt_5.Text)
		appSettings.ExtensionColor6 = LCase(Me.txtExt_6.Text)
		appSettings.ExtensionColor7 = LCase(Me.txtExt_7.Text)
		appSettings.ExtensionColor8 = LCase(Me.txtExt_8.Text)
		appSettings.ExtensionColor9 = LCase(Me.txtExt_9.Text)
		appSettings.EscapeExtension0 = LCase(Me.txtEscapeExt_0.Text)
		appSettings.EscapeExtension1 = LCase(Me.txtEscapeExt_1.Text)
		appSettings.EscapeExtension2 = LCase(Me.txtEscapeExt_2.Text)
		appSettings.EscapeExtension3 = LCase(Me.txtEscapeExt_3.Text)
		appSettings.EscapeExtension4 = LCase(Me.txtEscapeExt_4.Text)
		appSettings.EscapeExtension5 = LCase(Me.txtEscapeExt_5.Text)
		appSettings.EscapeExtension6 = LCase(Me.txtEscapeExt_6.Text)
		appSettings.EscapeExtension7 = LCase(Me.txtEscapeExt_7.Text)
		appSettings.EscapeExtension8 = LCase(Me.txtEscapeExt_8.Text)
		appSettings.EscapeExtension9 = LCase(Me.txtEscapeExt_9.Text)
		appSettings.EscapeExtension10 = LCase(Me.txtEscapeExt_10.Text)
		appSettings.EscapeExtension11 = LCase(Me.txtEscapeExt_11.Text)
		' The empty check must come first, because Substring(0, 1) throws on an empty string.
		' Empty entries stay empty and mean an unused slot.
		If appSettings.ExtensionColor0 <> "" Then
			If appSettings.ExtensionColor0.Substring(0, 1) <> "." Then
				appSettings.ExtensionColor0 = "." + appSettings.ExtensionColor0
			End If
		End If
		If appSettings.ExtensionColor1 <> "" Then
			If appSettings.ExtensionColor1.Substring(0, 1) <> "." Then
				appSettings.ExtensionColor1 = "." + appSettings.ExtensionColor1
			End If
		End If
		If appSettings.ExtensionColor2 <> "" Then
			If appSettings.ExtensionColor2.Substring(0, 1) <> "." Then
				appSettings.ExtensionColor2 = "." + appSettings.ExtensionColor2
			End If
		End If
		If appSettings.ExtensionColor3 <> "" Then
			If appSettings.ExtensionColor3.Substring(0, 1) <> "." Then
				appSettings.ExtensionColor3 = "." + appSettings.ExtensionColor3
			End If
		End If
		If appSettings.ExtensionColor4 <> "" Then
			If appSettings.ExtensionColor4.Substring(0, 1) <> "." Then
				appSettings.ExtensionColor4 = "." + appSettings.ExtensionColor4
			End If
		End If
		If appSettings.ExtensionColor5 <> "" Then
			If appSettings.ExtensionColor5.Substring(0, 1) <> "." Then
				appSettings.ExtensionColor5 = "." + appSettings.ExtensionColor5
			End If
		End If
		If appSettings.ExtensionColor6 <> "" Then
			If appSettings.ExtensionColor6.Substring(0, 1) <> "." Then
				appSettings.ExtensionColor6 = "." + appSettings.ExtensionColor6
			End If
		End If
		If appSettings.ExtensionColor7 <> "" Then
			If appSettings.ExtensionColor7.Substring(0, 1) <> "." Then
				appSettings.ExtensionColor7 = "." + appSettings.ExtensionColor7
			End If
		End If
		If appSettings.ExtensionColor8 <> "" Then
			If appSettings.ExtensionColor8.Substring(0, 1) <> "." Then
				appSettings.ExtensionColor8 = "." + appSettings.ExtensionColor8
			End If
		End If
		If appSettings.ExtensionColor9 <> "" Then
			If appSettings.ExtensionColor9.Substring(0, 1) <> "." Then
				appSettings.ExtensionColor9 = "." + appSettings.ExtensionColor9
			End If
		End If
		If appSettings.EscapeExtension0 <> "" Then
			If appSettings.EscapeExtension0.Substring(0, 1) <> "." Then
				appSettings.EscapeExtension0 = "." + appSettings.EscapeExtension0
			End If
		End If
		If appSettings.EscapeExtension1 <> "" Then
			If appSettings.EscapeExtension1.Substring(0, 1) <> "." Then
				appSettings.EscapeExtension1 = "." + appSettings.EscapeExtension1
			End If
		End If
		If appSettings.EscapeExtension2 <> "" Then
			If appSettings.EscapeExtension2.Substring(0, 1) <> "." Then
				appSettings.EscapeExtension2 = "." + appSettings.EscapeExtension2
			End If
		End If
		If appSettings.EscapeExtension3 <> "" Then
			If appSettings.EscapeExtension3.Substring(0, 1) <> "." Then
				appSettings.EscapeExtension3 = "." + appSettings.EscapeExtension3
			End If
		End If
		If appSettings.EscapeExtension4 <> "" Then
			If appSettings.EscapeExtension4.Substring(0, 1) <> "." Then
				appSettings.EscapeExtension4 = "." + appSettings.EscapeExtension4
			End If
		End If
		If appSettings.EscapeExtension5 <> "" Then
			If appSettings.EscapeExtension5.Substring(0, 1) <> "." Then
				appSettings.EscapeExtension5 = "." + appSettings.EscapeExtension5
			End If
		End If
		If appSettings.EscapeExtension6 <> "" Then
			If appSettings.EscapeExtension6.Substring(0, 1) <> "." Then
				appSettings.EscapeExtension6 = "." + appSettings.EscapeExtension6
			End If
		End If
		If appSettings.EscapeExtension7 <> "" Then
			If appSettings.EscapeExtension7.Substring(0, 1) <> "." Then
				appSettings.EscapeExtension7 = "." + appSettings.EscapeExtension7
			End If
		End If
		If appSettings.EscapeExtension8 <> "" Then
			If appSettings.EscapeExtension8.Substring(0, 1) <> "." Then
				appSettings.EscapeExtension8 = "." + appSettings.EscapeExtension8
			End If
		End If
		If appSettings.EscapeExtension9 <> "" Then
			If appSettings.EscapeExtension9.Substring(0, 1) <> "." Then
				appSettings.EscapeExtension9 = "." + appSettings.EscapeExtension9
			End If
		End If
		If appSettings.EscapeExtension10 <> "" Then
			If appSettings.EscapeExtension10.Substring(0, 1) <> "." Then
				appSettings.EscapeExtension10 = "." + appSettings.EscapeExtension10
			End If
		End If
		If appSettings.EscapeExtension11 <> "" Then
			If appSettings.EscapeExtension11.Substring(0, 1) <> "." Then
				appSettings.EscapeExtension11 = "." + appSettings.EscapeExtension11
			End If
		End If
		' Ten swatches map one-to-one onto cRowColor and SetColor0 to SetColor9, so the loops run
		' 0 to 9 and must change if the swatch count changes.
		Dim i As Integer
		For i = 0 To 9
			' cRowColor keeps the swatch colors as Color values, and the loop below packs the same
			' colors into integers for appSettings.
			cRowColor(i) = lblColors(i).BackColor
		Next i
		Dim lColor(9) As Integer
		For i = 0 To 9
			' RGB packs the channels as R + G * 256 + B * 65536, and alpha is dropped. For example
			' pure red (255, 0, 0) gives 255 and pure blue (0, 0, 255) gives 16711680.
			lColor(i) = RGB(cRowColor(i).R, cRowColor(i).G, cRowColor(i).B)
		Next i
		appSettings.SetColor0 = lColor(0)
		appSettings.SetColor1 = lColor(1)
		appSettings.SetColor2 = lColor(2)
		appSettings.SetColor3 = lColor(3)
		appSettings.SetColor4 = lColor(4)
		appSettings.SetColor5 = lColor(5)
		appSettings.SetColor6 = lColor(6)
		appSettings.SetColor7 = lColor(7)
		appSettings.SetColor8 = lColor(8)
		appSettings.SetColor9 = lColor(9)
		With CType(Me.Owner, frmMain)
			' A set escape extension labels its checkbox and keeps the current checked state. An
			' empty slot gets a numbered placeholder caption, such as "拡張子1" for slot 0, and is
			' unchecked.
			If appSettings.EscapeExtension0 <> "" Then
				.chkExt_0.Text = appSettings.EscapeExtension0
			Else
				.chkExt_0.Text = "拡張子1"
				.chkExt_0.Checked = False
			End If
			If appSettings.EscapeExtension1 <> "" Then
				.chkExt_1.Text = appSettings.EscapeExtension1
			Else
				.chkExt_1.Text = "拡張子2"
				.chkExt_1.Checked = False
			End If
			If appSettings.EscapeExtension2 <> "" Then
				.chkExt_2.Text = appSettings.EscapeExtension2
			Else
				.chkExt_2.Text = "拡張子3"
				.chkExt_2.Checked = False
			End If
			If appSettings.EscapeExtension3 <> "" Then
				.chkExt_3.Text = appSettings.EscapeExtension3
			Else
				.chkExt_3.Text = "拡張子4"
				.chkExt_3.Checked = False
			End If
			If appSettings.EscapeExtension4 <> "" Then
				.chkExt_4.Text = appSettings.EscapeExtension4
			Else
				.chkExt_4.Text = "拡張子5"
				.chkExt_4.Checked = False
			End If
			If appSettings.EscapeExtension5 <> "" Then
				.chkExt_5.Text = appSettings.EscapeExtension5
			Else
				.chkExt_5.Text = "拡張子6"
				.chkExt_5.Checked = False
			End If
			If appSettings.EscapeExtension6 <> "" Then
				.chkExt_6.Text = appSettings.EscapeExtension6
			Else
				.chkExt_6.Text = "拡張子7"
				.chkExt_6.Checked = False
			End If
			If appSettings.EscapeExtension7 <> "" Then
				.chkExt_7.Text = appSettings.EscapeExtension7
			Else
				.chkExt_7.Text = "拡張子8"
				.chkExt_7.Checked = False
			End If
			If appSettings.EscapeExtension8 <> "" Then
				.chkExt_8.Text = appSettings.EscapeExtension8
			Else
				.chkExt_8.Text = "拡張子9"
				.chkExt_8.Checked = False
			End If
			If appSettings.EscapeExtension9 <> "" Then
				.chkExt_9.Text = appSettings.EscapeExtension9
			Else
				.chkExt_9.Text = "拡張子10"
				.chkExt_9.Checked = False
			End If
			If appSettings.EscapeExtension10 <> "" Then
				.chkExt_10.Text = appSettings.EscapeExtension10
			Else
				.chkExt_10.Text = "拡張子11"
				.chkExt_10.Checked = False
			End If
			If appSettings.EscapeExtension11 <> "" Then
				.chkExt_11.Text = appSettings.EscapeExtension11
			Else
				.chkExt_11.Text = "拡張子12"
				.chkExt_11.Checked = False
			End If
			' Enabled follows the same emptiness test. An empty slot is therefore unchecked and
			' disabled together, and cannot stay checked while it is hidden behind its placeholder
			' caption.
			.chkExt_0.Enabled = appSettings.EscapeExtension0 <> ""
			.chkExt_1.Enabled = appSettings.EscapeExtension1 <> ""
			.chkExt_2.Enabled = appSettings.EscapeExtension2 <> ""
			.chkExt_3.Enabled = appSettings.EscapeExtension3 <> ""
			.chkExt_4.Enabled = appSettings.EscapeExtension4 <> ""
			.chkExt_5.Enabled = appSettings.EscapeExtension5 <> ""
			.chkExt_6.Enabled = appSettings.EscapeExtension6 <> ""
			.chkExt_7.Enabled = appSettings.EscapeExtension7 <> ""
			.chkExt_8.Enabled = appSettings.EscapeExtension8 <> ""
			.chkExt_9.Enabled = appSettings.EscapeExtension9 <> ""
			.chkExt_10.Enabled = appSettings.EscapeExtension10 <> ""
			.chkExt_11.Enabled = appSettings.EscapeExtension11 <> ""
		End With
	End Sub

	Private Sub btnSelColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelColor_0.Click, btnSelColor_1.Click, btnSelColor_2.Click, btnSelColor_3.Click, btnSelColor_4.Click, btnSelColor_5.Click, btnSelColor_6.Click, btnSelColor_7.Click, btnSelColor_8.Click, btnSelColor_9.Click
		' 色見本の色はボタンごとにこの方法で変える (ループの中では変わらない)
		Dim di As New ColorDialog()
		' Each color button's Tag must hold its swatch index, 0 to 9, as text or a number that
		' CInt accepts. That index picks the matching entry in lblColors.
		Dim i As Integer = CInt(CType(sender, Button).Tag)
		di.AllowFullOpen = True
		di.ShowHelp = True
		' The dialog opens on the swatch's current color, so pressing OK without picking a new one
		' leaves the color unchanged.
		di.Color = lblColors(i).BackColor
		' On Cancel the swatch is not touched. Only a new BackColor raises BackColorChanged, which
		' in turn marks the dialog as edited.
		If di.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			lblColors(i).BackColor = di.Color
		End If
	End Sub

	''' <summary>
	''' Shared handler for the seven option checkboxes. Any toggle marks the dialog as edited, and
	''' this file only ever enables btnUpdate and btnRet.
	''' </summary>
	Private Sub chkAllSelect_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
		chkAllSelect.CheckedChanged, chkDropFileMode.CheckedChanged, chkMaskRefresh.CheckedChanged, chkReadOnly.CheckedChanged, chkVersionToTime.CheckedChanged, chkLimit.CheckedChanged, chkUseMinute.CheckedChanged
		btnUpdate.Enabled = True
		btnRet.Enabled = True
	End Sub

	''' <summary>
	''' Shared handler for the six range pickers, three From and three To. Each change marks the
	''' dialog as edited in the same way as the checkboxes.
	''' </summary>
	Private Sub TimeSetFrom1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
		TimeSetFrom1.ValueChanged, TimeSetFrom2.ValueChanged, TimeSetFrom3.ValueChanged, TimeSetTo1.ValueChanged, TimeSetTo2.ValueChanged, TimeSetTo3.ValueChanged
		btnUpdate.Enabled = True
		btnRet.Enabled = True
	End Sub

	''' <summary>
	''' Shared handler for all text boxes read by UpdateSetting: the escape and color extensions,
	''' the captions, the read limit and the masks. Any keystroke enables both buttons, even when
	''' the text ends up as it was.
	''' </summary>
	Private Sub txtExt_0_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
		txtEscapeExt_0.TextChanged, txtEscapeExt_1.TextChanged, txtEscapeExt_2.TextChanged, txtEscapeExt_3.TextChanged, txtEscapeExt_4.TextChanged, txtEscapeExt_5.TextChanged, txtEscapeExt_6.TextChanged, txtEscapeExt_7.TextChanged, txtEscapeExt_8.TextChanged, txtEscapeExt_9.TextChanged, txtEscapeExt_10.TextChanged, txtEscapeExt_11.TextChanged, txtExt_0.TextChanged, txtExt_1.TextChanged, txtExt_2.TextChanged, txtExt_3.TextChanged, txtExt_4.TextChanged, txtExt_5.TextChanged, txtExt_6.TextChanged, txtExt_7.TextChanged, txtExt_8.TextChanged, txtExt_9.TextChanged, txtCaption_0.TextChanged, txtCaption_1.TextChanged, txtCaption_2.TextChanged, txtLimit.TextChanged, txtMask_0.TextChanged, txtMask_1.TextChanged, txtMask_2.TextChanged, txtMask_3.TextChanged, txtMask_4.TextChanged, txtMask_5.TextChanged, txtMask_6.TextChanged, txtMask_7.TextChanged, txtMask_8.TextChanged, txtMask_9.TextChanged
		btnUpdate.Enabled = True
		btnRet.Enabled = True
	End Sub

	''' <summary>
	''' Swatch colors change only through btnSelColor_Click here, so this handler fires after a
	''' color is picked and confirmed with OK.
	''' </summary>
	Private Sub lblColor_0_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
		lblColor_0.BackColorChanged, lblColor_1.BackColorChanged, lblColor_2.BackColorChanged, lblColor_3.BackColorChanged, lblColor_4.BackColorChanged, lblColor_5.BackColorChanged, lblColor_6.BackColorChanged, lblColor_7.BackColorChanged, lblColor_8.BackColorChanged, lblColor_9.BackColorChanged
		btnUpdate.Enabled = True
		btnRet.Enabled = True
	End Sub
End Class
