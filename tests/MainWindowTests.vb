Imports System.Linq

''' <summary>
''' 起動,設定ファイル,フォルダ・更新・サブフォルダ・履歴・除外拡張子
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Starts on a folder that holds one normal file and one read-only file, then checks the
    ''' attribute column, the date column, and the manifest that sits beside the settings file.
    ''' </summary>
    <Fact>
    Public Sub StartListsTheFolder()
        ' NewFolder takes name and write-time pairs, so a.txt gets 2024-03-05 10:20:30 and b.log
        ' gets 2023-01-02 22:00:00.
        Dim dir As String = NewFolder("a.txt", #3/5/2024 10:20:30 AM#, "b.log", #1/2/2023 10:00:00 PM#)
        ' The read-only flag is set before Start so that the first listing already sees it.
        IO.File.SetAttributes(Path.Combine(dir, "b.log"), FileAttributes.ReadOnly)
        Dim f As frmMain = Start(dir)
        Assert.Equal({"a.txt", "b.log"}, Names(f))
        ' The rows are sorted by name because the list order is not what is being checked, so
        ' index 0 is a.txt and index 1 is b.log.
        Dim rows = f.ListView1.Items.Cast(Of ListViewItem).OrderBy(Function(i) i.Text).ToArray()
        ' SubItems(2) is the four-character attribute field; a file with no flags shows four
        ' dashes.
        Assert.Equal("----", rows(0).SubItems(2).Text)
        Assert.Equal("R---", rows(1).SubItems(2).Text)
        ' SubItems(3) is the write time with a weekday in brackets and a 24-hour clock, so 10 PM
        ' on b.log below shows as 22:00:00.
        Assert.Equal("2024/03/05(火) 10:20:30", rows(0).SubItems(3).Text)
        Assert.Equal("2023/01/02(月) 22:00:00", rows(1).SubItems(3).Text)
        ' Path.ChangeExtension replaces only the trailing ".config", so "<name>.config" becomes
        ' "<name>.exe.manifest" in the same folder.
        Assert.Contains("Microsoft.Windows.Common-Controls", IO.File.ReadAllText(Path.ChangeExtension(ConfigFile(), ".exe.manifest")))
        f.Close()
    End Sub

    ''' <summary>
    ''' Changes the window position, history, current folder and a saved day filter, restarts from
    ''' the settings file, and expects all of them back.
    ''' </summary>
    <Fact>
    Public Sub HistoryAndFilterComeBackFromTheSettingsFile()
        Dim dirA As String = NewFolder("a.txt", #3/5/2024 10:20:30 AM#)
        Dim dirB As String = NewFolder("b.txt", #3/6/2024 10:20:30 AM#, "c.txt", #3/5/2024 8:00:00 AM#)
        Dim f As frmMain = Start(dirA)
        ' The form is put in the normal state before SetBounds, so these bounds are the ones that
        ' the saved position must start with.
        f.WindowState = FormWindowState.Normal
        f.mItemPos.PerformClick()
        f.SetBounds(30, 40, 700, 500)
        ' Both the combo text and the shared WorkPath point at dirB before the refresh, so the
        ' refresh lists dirB.
        f.cmbPath.Text = dirB
        WorkPath = dirB
        f.mItemRefresh.PerformClick()
        f.chkFilterSave.Checked = True
        ' A day filter of 2024-03-05 keeps c.txt (08:00 that day) and drops b.txt (the next day).
        f.DateFilter_Day.Value = #3/5/2024#
        f.chkDay.Checked = True
        Assert.Equal({"c.txt"}, Names(f))

        ' Restart closes the form, which writes the settings file, and then builds a new form that
        ' reads that file.
        f = Restart(f)
        Assert.True(IO.File.Exists(ConfigFile()))
        ' The history lists the most recently used folder first: dirB, then dirA.
        Assert.Equal({dirB, dirA}, f.cmbPath.Items.Cast(Of String).ToArray())
        Assert.Equal(dirB, f.cmbPath.Text)
        Assert.True(f.chkDay.Checked)
        ' Only the date part is compared, since the picker value may carry a time of day.
        Assert.Equal(#3/5/2024#, f.DateFilter_Day.Value.Date)
        Assert.Equal({"c.txt"}, Names(f))
        Assert.True(f.mItemPos.Checked)
        ' Mono は Load の後で CenterScreen を当てるので,保存された位置を確かめる
        Assert.StartsWith("30,40,700,500,", appSettings.WindowPosition)
        f.Close()
    End Sub

    ''' <summary>
    ''' Checks that a file created after startup appears only after an explicit refresh.
    ''' </summary>
    <Fact>
    Public Sub RefreshPicksUpANewFile()
        Dim dir As String = NewFolder("a.txt", Now)
        Dim f As frmMain = Start(dir)
        IO.File.WriteAllText(Path.Combine(dir, "new.txt"), "")
        ' The list is not updated on its own when the folder changes.
        Assert.Equal({"a.txt"}, Names(f))
        f.btnRefresh.PerformClick()
        Assert.Equal({"a.txt", "new.txt"}, Names(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub OpenFolderMenuListsTheChosenFolder()
        Dim dir As String = NewFolder("a.txt", Now)
        Dim f As frmMain = Start(dir)
        IO.File.WriteAllText(Path.Combine(dir, "new.txt"), "")
        ' フォルダの選択画面は表示中のフォルダを選んで開く
        Assert.Equal(1, Answering(Sub() f.mItemOpenFolder.PerformClick(), Ok))
        Assert.Equal({"a.txt", "new.txt"}, Names(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub HistoryPickListsThatFolder()
        Dim dirA As String = NewFolder("a.txt", Now)
        Dim dirB As String = NewFolder("b.txt", Now)
        ' OpenFolder1 seeds a second history entry, so dirB is in the combo before it is ever
        ' opened.
        Dim f As frmMain = Start(dirA, Sub(c) c.OpenFolder1 = dirB)
        Assert.Equal({"a.txt"}, Names(f))
        ' Selecting a history entry loads that folder at once, with no separate refresh.
        f.cmbPath.SelectedIndex = f.cmbPath.Items.IndexOf(dirB)
        Assert.Equal({"b.txt"}, Names(f))
        ' The chosen folder moves to the top of the history.
        Assert.Equal(dirB, f.cmbPath.Items(0))
        f.Close()
    End Sub

    <Fact>
    Public Sub DropOnThePathComboListsTheFolder()
        Dim dirA As String = NewFolder("a.txt", Now)
        Dim dirB As String = NewFolder("b.txt", Now, "c.log", Now)
        ' IsDropFileMode is set before the form is built, so that the combo accepts dropped items.
        Dim f As frmMain = Start(dirA, Sub(c) c.IsDropFileMode = True)
        Drop(f.cmbPath, dirB)
        Assert.Equal({"b.txt", "c.log"}, Names(f))
        ' Dropping a file rather than a folder puts its name into the mask and narrows the list to
        ' that one file.
        Drop(f.cmbPath, Path.Combine(dirB, "c.log"))
        Assert.Equal("c.log", f.cmbMask.Text)
        Assert.Equal({"c.log"}, Names(f))
        f.Close()
    End Sub

    ''' <summary>
    ''' Simulates a drag and drop of one path by raising the control's protected drag methods, since
    ''' there is no public way to raise them.
    ''' </summary>
    Private Sub Drop(target As Control, file As String)
        Dim data As New DataObject(DataFormats.FileDrop, New String() {file})
        ' The arguments are the data, key state, x, y, allowed effects (Copy) and current effect
        ' (None), so a Copy effect after OnDragEnter proves that the handler accepted the drop.
        Dim e As New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        ' The methods are protected members of Control, so they are found with NonPublic Or
        ' Instance; the same argument object is passed to both calls.
        Dim raise = Function(name As String) GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
        raise("OnDragEnter")
        Assert.Equal(DragDropEffects.Copy, e.Effect)
        raise("OnDragDrop")
    End Sub

    <Fact>
    Public Sub SubfoldersOnAndOff()
        ' A name containing "/" makes NewFolder create the sub folder first.
        Dim dir As String = NewFolder("a.txt", Now, "sub/c.txt", Now)
        Dim f As frmMain = Start(dir)
        Assert.Equal({"a.txt"}, Names(f))
        f.chkSubFolder.Checked = True
        Assert.Equal({"a.txt", "c.txt"}, Names(f))
        ' Column 1 holds each file's folder; it is given a width only while sub folders are
        ' included.
        Assert.True(f.ListView1.Columns(1).Width > 0)
        Assert.Contains(f.ListView1.Items.Cast(Of ListViewItem), Function(i) i.Text = "c.txt" AndAlso i.SubItems(1).Text.EndsWith("sub"))
        f.chkSubFolder.Checked = False
        Assert.Equal({"a.txt"}, Names(f))
        Assert.Equal(0, f.ListView1.Columns(1).Width)
        ' 読めなくなったフォルダでも一覧は終わる
        f.chkSubFolder.Checked = True
        ' The folder is deleted while sub folder mode is on, so the next refresh must cope with a
        ' path that no longer exists.
        Directory.Delete(dir, True)
        f.mItemRefresh.PerformClick()
        Assert.Empty(Names(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub ClearedHistoryStaysEmptyAfterRestart()
        Dim dirA As String = NewFolder("a.txt", Now)
        Dim dirB As String = NewFolder("b.txt", Now)
        Dim f As frmMain = Start(dirA, Sub(c) c.OpenFolder1 = dirB)
        ' The two entries come from OpenFolder0 (set by Start) and OpenFolder1.
        Assert.Equal(2, f.cmbPath.Items.Count)
        f.mItemDeleteHistory.PerformClick()
        Assert.Equal(0, f.cmbPath.Items.Count)
        f = Restart(f)
        ' After clearing, the saved history must not bring either folder back.
        Assert.DoesNotContain(dirA, f.cmbPath.Items.Cast(Of String))
        Assert.DoesNotContain(dirB, f.cmbPath.Items.Cast(Of String))
        f.Close()
    End Sub

    <Fact>
    Public Sub CheckedExtensionIsLeftOutAndNamed()
        Dim dir As String = NewFolder("a.txt", Now, "b.log", Now, "c.bak", Now)
        Dim f As frmMain = Start(dir, Sub(c)
                                          ' EscapeExtension0 and EscapeExtension1 become the
                                          ' labels of the checkboxes chkExt_0 and chkExt_1.
                                          c.EscapeExtension0 = ".log"
                                          c.EscapeExtension1 = ".bak"
                                      End Sub)
        ' The status bar shows "なし" while no excluded extension is checked.
        Assert.Equal("なし", f.sbEscapeExt1.Text)
        f.chkExt_0.Checked = True
        f.chkExt_1.Checked = True
        ' The checked extensions are joined with a single space, in checkbox order.
        Assert.Equal(".log .bak", f.sbEscapeExt1.Text)
        ' The exclusion is checked only after a refresh, which re-reads the folder.
        f.mItemRefresh.PerformClick()
        Assert.Equal({"a.txt"}, Names(f))
        ' 設定を保存する: 次回もチェックされる
        f.chkExt_1.Checked = False
        ' chkExtSave makes the checkbox states part of the saved settings, so the unchecked .bak
        ' must stay unchecked after the restart.
        f.chkExtSave.Checked = True
        f = Restart(f)
        Assert.True(f.chkExt_0.Checked)
        Assert.False(f.chkExt_1.Checked)
        Assert.Equal(".log", f.sbEscapeExt1.Text)
        ' Only .log is still excluded after the restart, so c.bak reappears.
        Assert.Equal({"a.txt", "c.bak"}, Names(f))
        f.Close()
    End Sub

End Class
