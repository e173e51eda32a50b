''' <summary>
''' 同一日時・シフトのモード,日時の取得,実行 (btnRet) による書き込み
''' </summary>
Public Class UpdateTests

    ''' <summary>
    ''' Each test gets a fresh folder: u1 at 2024-03-05 10:20:30 and u2 at 2022-07-08 09:10:11.
    ''' </summary>
    Private ReadOnly dir As String = NewFolder("u1.txt", #3/5/2024 10:20:30 AM#, "u2.txt", #7/8/2022 9:10:11 AM#)
    Private ReadOnly u1 As String = Path.Combine(dir, "u1.txt")
    Private ReadOnly u2 As String = Path.Combine(dir, "u2.txt")

    ''' <summary>
    ''' Clicking btnRet applies the change; the answers respond to the confirmation and any message
    ''' that follows.
    ''' </summary>
    Private Function Run(f As frmMain, ParamArray answers() As Action(Of Form)) As Integer
        Return Answering(Sub() f.btnRet.PerformClick(), answers)
    End Function

    <Fact>
    Public Sub SameDateWritesTheSelectedFilesOnly()
        Dim f As frmMain = Start(dir)
        Assert.Equal("同一日時/変更なし", f.sbMode.Text)
        ' Checking the second same-date box enables only its time picker and changes the mode text
        ' in the status bar.
        f.chkIdt_1.Checked = True
        Assert.True(f.dateNewTime_1.Enabled)
        Assert.False(f.dateNewTime_0.Enabled)
        Assert.Equal("同一日時/変更あり", f.sbMode.Text)
        f.dateNewTime_1.Value = #1/2/2020 3:04:05 AM#
        SelectOnly(f, "u1.txt")
        ' One window, the Yes confirmation, is expected; only the selected u1 is written, so u2
        ' keeps its time.
        Assert.Equal(1, Run(f, Yes))
        Assert.Equal(#1/2/2020 3:04:05 AM#, IO.File.GetLastWriteTime(u1))
        Assert.Equal(#7/8/2022 9:10:11 AM#, IO.File.GetLastWriteTime(u2))
        Assert.Equal("2020/01/02(木) 03:04:05", SelectOnly(f, "u1.txt").SubItems(3).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ShiftMovesTheWriteTimeAsPreviewed()
        Dim f As frmMain = Start(dir)
        f.TabControl1.SelectedTab = f.tabShift
        Assert.Equal("シフト/変更なし", f.sbMode.Text)
        f.chkUpdate_1.Checked = True
        Assert.Equal("シフト/変更あり", f.sbMode.Text)
        ' The boxes hold integers, so IndexOf(1) selects +1 day and IndexOf(-2) selects -2 hours.
        f.UpDownD.SelectedIndex = f.UpDownD.Items.IndexOf(1)
        f.UpDownH.SelectedIndex = f.UpDownH.Items.IndexOf(-2)
        Dim row As ListViewItem = SelectOnly(f, "u1.txt")
        ' The preview column SubItems(4) shows 2024-03-05 10:20:30 + 1 day - 2 hours = 2024-03-06
        ' 08:20:30.
        Assert.Equal("2024/03/06(水) 08:20:30", row.SubItems(4).Text)
        Assert.Equal(1, Run(f, Yes))
        Assert.Equal(#3/6/2024 8:20:30 AM#, IO.File.GetLastWriteTime(u1))
        Assert.Equal(#7/8/2022 9:10:11 AM#, IO.File.GetLastWriteTime(u2))
        ' 数字のないボックスから後はずらさない
        f.UpDownY.Text = ""
        ' With the year box blank, changing the day to 2 has no effect: the preview stays 08:20:30
        ' and the run leaves the file as it was.
        f.UpDownD.SelectedIndex = f.UpDownD.Items.IndexOf(2)
        Assert.Equal("2024/03/06(水) 08:20:30", row.SubItems(4).Text)
        Assert.Equal(1, Run(f, Yes))
        Assert.Equal(#3/6/2024 8:20:30 AM#, IO.File.GetLastWriteTime(u1))
        ' 同一日時に戻すと変更後の列は同一日時の値になる
        f.TabControl1.SelectedTab = f.tabDay
        Assert.Equal("同一日時/変更なし", f.sbMode.Text)
        ' On the same-date tab, the preview column shows the second picker's value formatted with
        ' DATE_FORMAT.
        Assert.Equal(Format(f.dateNewTime_1.Value, DATE_FORMAT), row.SubItems(4).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub MinutesShiftOnlyWithTheMinuteOption()
        For Each useMinute As Boolean In {False, True}
            ' The first pass may move u1, so its time is reset before each pass.
            IO.File.SetLastWriteTime(u1, #3/5/2024 10:20:30 AM#)
            Dim f As frmMain = Start(dir, Sub(c) c.IsUseMinute = useMinute)
            ' The minute box is enabled only when IsUseMinute is on.
            Assert.Equal(useMinute, f.UpDownMn.Enabled)
            f.TabControl1.SelectedTab = f.tabShift
            f.chkUpdate_1.Checked = True
            f.UpDownMn.SelectedIndex = f.UpDownMn.Items.IndexOf(5)
            SelectOnly(f, "u1.txt")
            Run(f, Yes)
            ' With the option on, 10:20:30 + 5 minutes = 10:25:30; with it off, the minute box is
            ' ignored and u1 keeps 10:20:30.
            Assert.Equal(If(useMinute, #3/5/2024 10:25:30 AM#, #3/5/2024 10:20:30 AM#), IO.File.GetLastWriteTime(u1))
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub TimesComeFromTheSelectedFileOrNow()
        Dim f As frmMain = Start(dir)
        SelectOnly(f, "u2.txt")
        ' Clicking optFromFile copies the selected u2's write time into the second picker and the
        ' preview column.
        f.optFromFile.PerformClick()
        Assert.Equal(#7/8/2022 9:10:11 AM#, f.dateNewTime_1.Value)
        Assert.Equal("2022/07/08(金) 09:10:11", f.ListView1.Items(0).SubItems(4).Text)
        SelectOnly(f, "u1.txt")
        ' The key-file context command both selects optFromFile and takes the time from the newly
        ' selected u1.
        f.mConItemKeyFile.PerformClick()
        Assert.True(f.optFromFile.Checked)
        Assert.Equal(#3/5/2024 10:20:30 AM#, f.dateNewTime_1.Value)
        f.optThisTime.Checked = True
        ' Switching to the current time sets the picker to a value within the last minute.
        Assert.InRange(f.dateNewTime_1.Value, Now.AddMinutes(-1), Now)
        ' クリック以外でチェックされても選択ファイルから取る
        SelectOnly(f, "u2.txt")
        f.optFromFile.Checked = True
        Assert.Equal(#7/8/2022 9:10:11 AM#, f.dateNewTime_1.Value)
        ' 選択がなければメッセージは 1 回だけ出て,現在時刻に戻る
        f.mItemReset.PerformClick()
        f.optThisTime.Checked = True
        ' Two Ok answers are offered but only one window appears, and the option falls back to
        ' optThisTime.
        Assert.Equal(1, Answering(Sub() f.optFromFile.PerformClick(), Ok, Ok))
        Assert.True(f.optThisTime.Checked)
        f.Close()
    End Sub

    <Fact>
    Public Sub VersionBecomesTheTimeOnTheFilesOwnDate()
        ' 4.6 は 04:06:00 になり,17.1300 は時刻にならないので同一日時の日時のまま
        Dim vdir As String = NewFolder()
        Dim v As String = Path.Combine(vdir, "v.dll")
        Dim w As String = Path.Combine(vdir, "w.dll")
        IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "System.Buffers.dll"), v)
        IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Microsoft.TestPlatform.CoreUtilities.dll"), w)
        ' Only v.dll's date matters: its version is placed on its own date, 2024-03-05.
        IO.File.SetLastWriteTime(v, #3/5/2024 10:20:30 AM#)
        Dim f As frmMain = Start(vdir, Sub(c) c.IsVersionToTime = True)
        f.chkIdt_1.Checked = True
        f.dateNewTime_1.Value = #1/2/2020 3:04:05 AM#
        f.chkUseVersion.Checked = True
        Assert.Equal("2024/03/05(火) 04:06:00", SelectOnly(f, "v.dll").SubItems(4).Text)
        ' w.dll has no version that maps to a time, so it gets the picker's 2020-01-02 03:04:05.
        Assert.Equal("2020/01/02(木) 03:04:05", SelectOnly(f, "w.dll").SubItems(4).Text)
        ' 一覧の読み直しでも同じ
        f.mItemRefresh.PerformClick()
        Assert.Equal("2024/03/05(火) 04:06:00", SelectOnly(f, "v.dll").SubItems(4).Text)
        ' btnAll selects every row, so one confirmation writes both files.
        f.btnAll.PerformClick()
        Assert.Equal(1, Run(f, Yes))
        Assert.Equal(#3/5/2024 4:06:00 AM#, IO.File.GetLastWriteTime(v))
        Assert.Equal(#1/2/2020 3:04:05 AM#, IO.File.GetLastWriteTime(w))
        f.Close()
    End Sub

    <Fact>
    Public Sub NothingCheckedTouchesNoFile()
        Dim f As frmMain = Start(dir)
        f.dateNewTime_1.Value = #1/2/2020#
        SelectOnly(f, "u1.txt")
        ' With no change option checked, the single window is a message answered with Ok, and u1
        ' keeps its time.
        Assert.Equal(1, Run(f, Ok))
        Assert.Equal(#3/5/2024 10:20:30 AM#, IO.File.GetLastWriteTime(u1))
        f.Close()
    End Sub

    <Fact>
    Public Sub AwaseMatchesAllThreeToTheWriteTime()
        Dim f As frmMain = Start(dir)
        ' optAwase_1 checks all three same-date boxes but leaves only the second picker editable.
        f.optAwase_1.Checked = True
        Assert.True(f.chkIdt_0.Checked And f.chkIdt_1.Checked And f.chkIdt_2.Checked)
        Assert.False(f.chkIdt_0.Enabled Or f.dateNewTime_0.Enabled Or f.dateNewTime_2.Enabled)
        Assert.True(f.dateNewTime_1.Enabled)
        f.dateNewTime_1.Value = #1/2/2020 3:04:05 AM#
        ' The third picker is set to 2021 only to show that it is ignored: the access time follows
        ' the write time, 2020-01-02 03:04:05.
        f.dateNewTime_2.Value = #1/1/2021#
        SelectOnly(f, "u1.txt")
        Run(f, Yes)
        Assert.Equal(#1/2/2020 3:04:05 AM#, IO.File.GetLastWriteTime(u1))
        Assert.Equal(#1/2/2020 3:04:05 AM#, IO.File.GetLastAccessTime(u1))
        ' Switching back to optAwase_0 unchecks the boxes and re-enables the first one.
        f.optAwase_0.Checked = True
        Assert.False(f.chkIdt_1.Checked)
        Assert.True(f.chkIdt_0.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub ReadOnlyFlagIsSetAndCleared()
        Dim f As frmMain = Start(dir)
        ' Turning on attribute changes adds "<ON>" to the tab title.
        f.chkProperty.Checked = True
        Assert.Equal("属性変更 <ON>", f.tabProperty.Text)
        ' chkProp_0 selects the read-only attribute; chkReadOnly sets it, and chkReadOnly_off
        ' below clears it.
        f.chkProp_0.Checked = True
        f.chkReadOnly.Checked = True
        Dim row As ListViewItem = SelectOnly(f, "u1.txt")
        Run(f, Yes)
        Assert.True(IO.File.GetAttributes(u1).HasFlag(FileAttributes.ReadOnly))
        ' The attribute column shows R in the first slot while the flag is set.
        Assert.Equal("R---", row.SubItems(2).Text)
        f.chkReadOnly_off.Checked = True
        Run(f, Yes)
        Assert.False(IO.File.GetAttributes(u1).HasFlag(FileAttributes.ReadOnly))
        Assert.Equal("----", row.SubItems(2).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ReadOnlyFileChangesOnlyWhenTheOptionAllows()
        ' u2 is made read-only once, before both passes.
        IO.File.SetAttributes(u2, FileAttributes.ReadOnly)
        For Each allow As Boolean In {False, True}
            Dim f As frmMain = Start(dir, Sub(c) c.IsReadOnlyUpdate = allow)
            f.chkIdt_1.Checked = True
            f.dateNewTime_1.Value = #1/2/2020 3:04:05 AM#
            SelectOnly(f, "u2.txt")
            ' 許可がなければ更新できなかったファイルの一覧が出る
            Assert.Equal(If(allow, 1, 2), Run(f, Yes, Ok))
            Assert.Equal(If(allow, #1/2/2020 3:04:05 AM#, #7/8/2022 9:10:11 AM#), IO.File.GetLastWriteTime(u2))
            ' In both passes the read-only flag is still set after the run.
            Assert.True(IO.File.GetAttributes(u2).HasFlag(FileAttributes.ReadOnly))
            f.Close()
        Next
    End Sub

End Class
