' Adds or removes a folder right-click menu entry under HKEY_CLASSES_ROOT\Directory\shell, and
' handles small input and help behaviours on the options dialog. The two registry handlers ask for
' confirmation, which defaults to No, then write or delete the same key path and report failures
' with an administrator-rights hint. Extension text boxes select their contents on focus, the
' limit box accepts only digits, and the help icon swaps images while pressed and opens a help
' topic.
Imports Microsoft.Win32

Partial Public Class dlgOption
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The entry is written in two steps: the menu caption as the default value of the shTimeStamp
    ''' key, then the launch command in its command subkey.
    ''' </summary>
    Private Sub btnAddReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddReg.Click
        If MsgBox("フォルダのショートカットメニューに フレックスタイムスタンプ を登録しますか?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "フレックスタイムスタンプ") _
            = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            Const kItemText As String = "フレックスタイムスタンプ(&T)"
            regkey = Registry.ClassesRoot.CreateSubKey("Directory\shell\" + "shTimeStamp")
            regkey.SetValue("", kItemText)
            ' Reading the default value back checks that the caption was stored; if it does not
            ' match, no command is written and no success message appears.
            Dim bCaptionOK = (regkey.GetValue("").ToString = kItemText)
            regkey.Close()
            If bCaptionOK Then
                ' The command is the quoted executable path followed by a space and "%1", which
                ' the shell replaces with the right-clicked folder; the quotes keep paths with
                ' spaces as single arguments.
                Const kCommandString As String = " ""%1"""
                Console.WriteLine("""" + App.AppEXEFullPathName + """" + kCommandString)

                regkey = Registry.ClassesRoot.CreateSubKey("Directory\shell\" + "shTimeStamp\command")
                regkey.SetValue("", """" + App.AppEXEFullPathName + """" + kCommandString)
                regkey.Close()

                MsgBox("フォルダのショートカットメニューに フレックスタイムスタンプ を登録しました.", MsgBoxStyle.Information, "フレックスタイムスタンプ")
            End If
        Catch ex As Exception
            ' Any exception ends here, and Err.Number is shown with a request to run with
            ' administrator rights.
            MsgBox("フォルダのショートカットメニューに フレックスタイムスタンプ を登録できませんでした." + vbCrLf + "このコマンドを正しく実行するためには管理者権限が必要です." & "( " & Err.Number & " )" + vbCrLf + "(Windows Vista では起動時に本ツールのショートカットアイコンを右クリックして '管理者として実行する(A)...' を選択してください.)", MsgBoxStyle.Exclamation, _
"フレックスタイムスタンプ")

        End Try
    End Sub

    Private Sub btnDeleteReg_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles btnDeleteReg.Click
        If MsgBox("フォルダのショートカットメニューから フレックスタイムスタンプ を削除しますか?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "フレックスタイムスタンプ") _
            = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            ' DeleteSubKeyTree removes the entry and its command subkey together and throws if the
            ' key does not exist, so an unregistered menu leads to the error message.
            Registry.ClassesRoot.DeleteSubKeyTree("Directory\shell\" + "shTimeStamp")
            ' Reopening read-only and getting Nothing confirms the key is gone before success is
            ' reported.
            regkey = Registry.ClassesRoot.OpenSubKey("Directory\shell\" + "shTimeStamp", False)
            If regkey Is Nothing Then
                MsgBox("フォルダのショートカットメニューから フレックスタイムスタンプ を削除しました.", MsgBoxStyle.Information, "フレックスタイムスタンプ")
            End If
        Catch ex As Exception
            MsgBox("フォルダのショートカットメニューに フレックスタイムスタンプ を削除できませんでした." + vbCrLf + "このコマンドを正しく実行するためには管理者権限が必要です.( " & Err.Number & " )" + vbCrLf + "(Windows Vista では起動時に本ツールのショートカットアイコンを右クリックして '管理者として実行する(A)...' を選択してください.)", MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
        End Try
    End Sub

#Region " 除外拡張子を選択したときの処理 "
    Private Sub txtEscapeExt_0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtExt_0.Enter, txtExt_1.Enter, txtExt_2.Enter, txtExt_3.Enter, txtExt_4.Enter, _
        txtExt_5.Enter, txtExt_6.Enter, txtExt_7.Enter, txtExt_8.Enter, txtExt_9.Enter, _
        txtEscapeExt_0.Enter, txtEscapeExt_1.Enter, txtEscapeExt_2.Enter, txtEscapeExt_3.Enter, txtEscapeExt_4.Enter, _
        txtEscapeExt_5.Enter, txtEscapeExt_6.Enter, txtEscapeExt_7.Enter, txtEscapeExt_8.Enter, txtEscapeExt_9.Enter, _
        txtEscapeExt_10.Enter
        ' Selecting all on entry lets typing replace the whole extension at once.
        CType(sender, TextBox).SelectAll()
    End Sub
#End Region

#Region " 上限時間のキー入力を数値のみに制限する処理 "

    Private Sub txtLimit_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLimit.KeyPress
        ' Only 0 to 9 and Backspace get through; a key such as "-" or "." sets Handled, so the
        ' character is dropped.
        If ((e.KeyChar < "0"c Or _
              e.KeyChar > "9"c) And _
              e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub

#End Region

    Private Sub pctHelp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pctHelp.MouseDown
        ' pctHelp1 supplies the pressed image and pctHelp0 the released one.
        pctHelp.Image = pctHelp1.Image
    End Sub

    Private Sub pctHelp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pctHelp.MouseUp
        pctHelp.Image = pctHelp0.Image
    End Sub

    Private Sub mItemTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemTopic.Click
        HelpTopicOpen()
    End Sub

    ''' <summary>
    ''' The help file must exist before ShowHelp is called; otherwise a message is shown, and any
    ''' exception's message is also displayed.
    ''' </summary>
    Private Sub HelpTopicOpen()
        Try
            If IO.File.Exists(helpfile) Then
                ' The "::/" form points to a page inside the help file, here the options page at
                ' its "sub" anchor.
                Dim topic As String = helpfile + "::/_RESOURCE/option.html#sub"
                System.Windows.Forms.Help.ShowHelp(Me, helpfile, System.Windows.Forms.HelpNavigator.Topic, topic)
            Else
                MsgBox("ヘルプファイルがありません。", MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
        End Try
    End Sub

    ''' <summary>
    ''' The help icon and the Topic menu item both open the same topic.
    ''' </summary>
    Private Sub pctHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pctHelp.Click
        HelpTopicOpen()
    End Sub

End Class
