Imports System.Linq
Imports Microsoft.Win32

''' <summary>
''' メニュー,コンテキストメニューと,そこから開く詳細設定・ファイル別の変更・バージョン情報
''' </summary>
Public Class MenuTests

    ''' <summary>
    ''' xUnit creates a new instance of the test class for each test, so every test gets its own
    ''' fresh folder holding a.txt and b.log.
    ''' </summary>
    Private ReadOnly dir As String = NewFolder("a.txt", #3/5/2024 10:20:30 AM#, "b.log", #3/5/2024 10:20:30 AM#)

    ''' <summary>
    ''' Opens the options dialog and answers each new modal window in turn: the dialog itself gets
    ''' the edit action, then Yes, then Ok. The return value is how many windows were answered.
    ''' </summary>
    Private Function Options(f As frmMain, edit As Action(Of dlgOption)) As Integer
        Return Answering(Sub() f.mItemOption.PerformClick(), Sub(d) edit(CType(d, dlgOption)), Yes, Ok)
    End Function

    <Fact>
    Public Sub OptionsSaveMaskAndExcludedExtensions()
        Dim f As frmMain = Start(dir, Sub(c)
                                          ' Entries 10 and 11 are seeded to check that saving
                                          ' other fields leaves them untouched.
                                          c.EscapeExtension10 = ".e11"
                                          c.EscapeExtension11 = ".e12"
                                      End Sub)
        Options(f, Sub(d)
                       d.txtMask_0.Text = "*.txt"
                       ' "LOG" is typed without a dot and in upper case; the test expects ".log"
                       ' to come back.
                       d.txtEscapeExt_0.Text = "LOG"
                       d.btnRet.PerformClick()
                   End Sub)
        ' The mask typed in the dialog is added to the main window's mask list.
        Assert.Contains("*.txt", f.cmbMask.Items.Cast(Of String))
        Assert.Equal(".log", f.chkExt_0.Text)
        Assert.True(f.chkExt_0.Enabled)
        Assert.Equal({".e11", ".e12"}, {appSettings.EscapeExtension10, appSettings.EscapeExtension11})
        Assert.Equal({".e11", ".e12"}, {f.chkExt_10.Text, f.chkExt_11.Text})
        ' 12 番目だけを変えても保存できる
        Dim canSave As Boolean
        Options(f, Sub(d)
                       ' Only the twelfth box changes; "e13" is expected to be stored as ".e13".
                       d.txtEscapeExt_11.Text = "e13"
                       ' Enabled is read before the click, to prove that the OK button allows
                       ' saving when only this box differs.
                       canSave = d.btnRet.Enabled
                       d.btnRet.PerformClick()
                       ' Close ensures that the dialog ends even if the click left it open.
                       d.Close()
                   End Sub)
        Assert.True(canSave)
        Assert.Equal(".e13", f.chkExt_11.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ExtensionColourColoursItsRows()
        Dim f As frmMain = Start(dir)
        Options(f, Sub(d)
                       d.txtExt_0.Text = "TXT"
                       ' The colour is set through the label's BackColor, which stands in for
                       ' picking it in a colour dialog.
                       d.lblColor_0.BackColor = Color.FromArgb(255, 0, 0)
                       d.btnRet.PerformClick()
                   End Sub)
        f.mItemRefresh.PerformClick()
        ' Colours are compared with ToArgb, because Color equality also compares whether a colour
        ' is named.
        Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb, SelectOnly(f, "a.txt").ForeColor.ToArgb)
        ' 行の色は共有なので,起動し直した本体が設定ファイルから読むことを確かめるために戻しておく
        cRowColor(0) = Color.Black
        f = Restart(f)
        Dim rows = f.ListView1.Items.Cast(Of ListViewItem).OrderBy(Function(i) i.Text).ToArray()
        ' After the restart, a.txt must be red as read from the settings file, while b.log, which
        ' has no rule, stays black.
        Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb, rows(0).ForeColor.ToArgb)
        Assert.Equal(Color.Black.ToArgb, rows(1).ForeColor.ToArgb)
        f.Close()
    End Sub

    <Fact>
    Public Sub FolderContextMenuIsRegisteredAndRemoved()
        Dim f As frmMain = Start(dir)
        ' A count of 3 means the options dialog was followed by two more modal windows, answered
        ' with Yes and then Ok.
        Assert.Equal(3, Options(f, Sub(d)
                                       d.btnAddReg.PerformClick()
                                       d.Close()
                                   End Sub))
        ' Registration adds a shell verb for folders under HKEY_CLASSES_ROOT; the default value of
        ' its command key holds the command line.
        Dim key As RegistryKey = Registry.ClassesRoot.OpenSubKey("Directory\shell\shTimeStamp\command")
        ' The command line must contain the full path of the running exe.
        Assert.Contains(App.AppEXEFullPathName, CStr(key.GetValue("")))
        key.Close()
        Assert.Equal(3, Options(f, Sub(d)
                                       d.btnDeleteReg.PerformClick()
                                       d.Close()
                                   End Sub))
        ' Removal deletes the whole verb key, so opening it returns Nothing.
        Assert.Null(Registry.ClassesRoot.OpenSubKey("Directory\shell\shTimeStamp"))
        f.Close()
    End Sub

    <Fact>
    Public Sub FileDialogRenamesAndSetsTheWriteTime()
        Dim f As frmMain = Start(dir)
        Dim row As ListViewItem = SelectOnly(f, "a.txt")
        ' Two windows are expected: the per-file dialog and then a Yes confirmation.
        Assert.Equal(2, Answering(Sub() f.mConItemEdit.PerformClick(),
                                  Sub(d)
                                      With CType(d, dlgSub)
                                          .txtFileName.Text = "renamed.txt"
                                          ' chkUpdate_1 selects the write time as the time to
                                          ' change.
                                          .chkUpdate_1.Checked = True
                                          .DateTimePicker3.Value = #1/2/2020 3:04:05 AM#
                                          .btnRet.PerformClick()
                                      End With
                                  End Sub, Yes))
        Assert.False(IO.File.Exists(Path.Combine(dir, "a.txt")))
        Assert.Equal(#1/2/2020 3:04:05 AM#, IO.File.GetLastWriteTime(Path.Combine(dir, "renamed.txt")))
        ' The row captured before the edit is updated in place, not replaced.
        Assert.Equal("renamed.txt", row.Text)
        Assert.Equal("2020/01/02(木) 03:04:05", row.SubItems(3).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub CopyNameAndPath()
        Dim f As frmMain = Start(dir)
        ' 読み直した一覧では本体が選んだ最初の行が対象になる
        f.mItemRefresh.PerformClick()
        f.mItemCopyName.PerformClick()
        Assert.Equal("a.txt", Clipboard.GetText())
        SelectOnly(f, "b.log")
        f.mItemCopyName.PerformClick()
        Assert.Equal("b.log", Clipboard.GetText())
        f.mItemCopyPath.PerformClick()
        ' The copied path is the folder and the name joined by a backslash.
        Assert.Equal(dir & "\b.log", Clipboard.GetText())
        f.Close()
    End Sub

    <Fact>
    Public Sub FileItemsFollowTheSelection()
        Dim f As frmMain = Start(dir)
        ' These five commands act on a single file, so they must follow the selection state.
        Dim items As MenuItem() = {f.mConItemEdit, f.mConItemKeyFile, f.mItemCopyName, f.mItemCopyPath, f.mItemFileOpen}
        ' The reset clears the selection, which must disable all five commands.
        f.mItemReset.PerformClick()
        Assert.All(items, Sub(i) Assert.False(i.Enabled))
        SelectOnly(f, "a.txt")
        Assert.All(items, Sub(i) Assert.True(i.Enabled))
        ' このホストは既定のアプリケーションでの起動を断るので,そのメッセージが出る
        Assert.Equal(1, Answering(Sub() f.mItemFileOpen.PerformClick(), Ok))
        f.Close()
    End Sub

    <Fact>
    Public Sub AboutBoxIsOwnedByTheMainWindow()
        Dim f As frmMain = Start(dir)
        Dim owner As Form = Nothing
        Dim version As String = Nothing
        Answering(Sub() f.mItemAbout.PerformClick(),
                  Sub(d)
                      ' The owner and the label are read inside the answer, while the dialog is
                      ' still open, before it is closed.
                      owner = d.Owner
                      version = CType(d, frmAbout).lblMyVersion.Text
                      d.Close()
                  End Sub)
        Assert.Same(f, owner)
        ' The label is "Version " followed by the version info, a dot and the build number.
        Assert.Equal("Version " & App.AppVersionInfo & "." & App.AppBuildNo, version)
        f.Close()
    End Sub

    <Fact>
    Public Sub WindowMenusSwitchAndCloseSaves()
        Dim f As frmMain = Start(dir)
        f.mItemSetWidth.PerformClick()
        Assert.True(f.mItemSetWidth.Checked)
        ' Closing through the menu disposes the form and saves the settings.
        f.mItemClose.PerformClick()
        Assert.True(f.IsDisposed)
        ' Clearing the shared configuration makes the next form load from the settings file, as
        ' Restart does.
        clsConfig.Instance = Nothing
        f = New frmMain
        f.Show()
        Assert.True(f.mItemSetWidth.Checked)
        f.mItemSetWidth.PerformClick()
        ' The menu item toggles, so a second click turns the saved setting off again.
        Assert.False(f.mItemSetWidth.Checked)
        f.Close()
    End Sub

End Class
