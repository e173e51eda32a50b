''' <summary>
''' フィルタタブ: 日付,期間 (自以前・自以降),時間帯,設定の保存
''' </summary>
Public Class FilterTests

    ''' <summary>
    ''' Four files over three days, with times in the morning, afternoon, late night and small
    ''' hours, so the day, period and time-band filters each keep a different subset.
    ''' </summary>
    Private ReadOnly dir As String = NewFolder(
        "d1.txt", #3/5/2024 9:00:00 AM#, "d2.txt", #3/5/2024 3:00:00 PM#,
        "d3.txt", #3/7/2024 11:30:00 PM#, "d4.txt", #3/10/2024 2:00:00 AM#)

    <Fact>
    Public Sub DayKeepsOnlyThatDay()
        Dim f As frmMain = Start(dir)
        ' The date is set before the check, so its ValueChanged handler does not reload yet;
        ' checking chkDay then reloads at once, with no refresh.
        f.DateFilter_Day.Value = #3/5/2024#
        f.chkDay.Checked = True
        Assert.Equal({"d1.txt", "d2.txt"}, Names(f))
        Assert.Equal("フィルタ <ON>", f.tabFilter.Text)
        Assert.Equal("フィルタあり", f.sbFilter1.Text)
        ' With chkDay on, changing the date reloads the list through DateFilter_Day_ValueChanged.
        f.DateFilter_Day.Value = #3/7/2024#
        Assert.Equal({"d3.txt"}, Names(f))
        f.chkDay.Checked = False
        Assert.Equal(4, Names(f).Length)
        Assert.Equal("フィルタ <OFF>", f.tabFilter.Text)
        Assert.Equal("フィルタなし", f.sbFilter1.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub PeriodAndItsBeforeAndAfterForms()
        Dim f As frmMain = Start(dir)
        f.chkKikan.Checked = True
        Assert.True(f.DateFrom.Enabled And f.DateTo.Enabled And f.chkBefore.Enabled)
        f.DateFrom.Value = #3/6/2024#
        f.DateTo.Value = #3/8/2024#
        ' The period handler only enables controls and updates text, so the list needs a refresh;
        ' 3/6 to 3/8 keeps only d3.
        f.mItemRefresh.PerformClick()
        Assert.Equal({"d3.txt"}, Names(f))

        f.chkBefore.Checked = True
        Assert.False(f.DateTo.Enabled)
        f.mItemRefresh.PerformClick()
        Assert.Equal({"d1.txt", "d2.txt"}, Names(f))

        ' The handler clears chkBefore because sender is chkAfter, and DateTo stays disabled while
        ' either one is on.
        f.chkAfter.Checked = True
        Assert.False(f.chkBefore.Checked)
        Assert.False(f.DateTo.Enabled)
        f.mItemRefresh.PerformClick()
        Assert.Equal({"d3.txt", "d4.txt"}, Names(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub TimeBandsKeepTheirHours()
        Dim f As frmMain = Start(dir, Sub(c)
                                          c.FilterMemTimeText1 = "夜"
                                          c.FilterMemTimeFromValue2 = #3/1/2024 10:00:00 PM#
                                          c.FilterMemTimeToValue2 = #3/1/2024 3:00:00 AM#
                                      End Sub)
        f.chkTimeSpan.Checked = True
        Assert.True(f.cmbTimeSpan.Enabled And f.TimeFrom.Enabled And f.TimeTo.Enabled)
        Assert.Equal("フィルタあり", f.sbFilter1.Text)
        ' Band 0 is 0:00 to 11:59:59, keeping d1 at 9:00 and d4 at 2:00; band 1 then keeps d2 at
        ' 15:00 and d3 at 23:30.
        f.cmbTimeSpan.SelectedIndex = 0
        f.mItemRefresh.PerformClick()
        Assert.Equal({"d1.txt", "d4.txt"}, Names(f))
        f.cmbTimeSpan.SelectedIndex = 1
        f.mItemRefresh.PerformClick()
        Assert.Equal({"d2.txt", "d3.txt"}, Names(f))
        ' 日付をまたぐ時間帯は両端を残す
        f.cmbTimeSpan.SelectedItem = "夜"
        ' The 22:00 to 3:00 band runs past midnight, so d3 at 23:30 and d4 at 2:00 both pass.
        f.mItemRefresh.PerformClick()
        Assert.Equal({"d3.txt", "d4.txt"}, Names(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub SavedFilterComesBackOnlyWhenSaveIsOn()
        Dim f As frmMain = Start(dir)
        f.chkFilterSave.Checked = True
        f.chkKikan.Checked = True
        f.DateFrom.Value = #3/6/2024#
        f.chkAfter.Checked = True
        f.chkTimeSpan.Checked = True
        f.cmbTimeSpan.SelectedIndex = 0
        f.mItemRefresh.PerformClick()
        ' From 3/6 onward keeps d3 and d4, and the AM band then drops d3 at 23:30.
        Assert.Equal({"d4.txt"}, Names(f))

        f = Restart(f)
        Assert.True(f.chkKikan.Checked And f.chkAfter.Checked And f.chkTimeSpan.Checked)
        Assert.False(f.chkBefore.Checked)
        Assert.Equal(0, f.cmbTimeSpan.SelectedIndex)
        Assert.Equal("フィルタ <ON>", f.tabFilter.Text)
        Assert.Equal({"d4.txt"}, Names(f))

        f.chkFilterSave.Checked = False
        ' With saving off, the restarted form comes back with every filter unchecked and the full
        ' list of four.
        f = Restart(f)
        Assert.False(f.chkKikan.Checked Or f.chkTimeSpan.Checked Or f.chkDay.Checked)
        Assert.Equal("フィルタ <OFF>", f.tabFilter.Text)
        Assert.Equal(4, Names(f).Length)
        f.Close()
    End Sub

End Class
