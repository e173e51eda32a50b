Imports Microsoft.VisualBasic.FileIO
Imports VB = Microsoft.VisualBasic

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by the stretch and restore items. The Static array keeps the saved bounds between
    ''' calls, so restore only has values to use after a stretch has filled them.
    ''' </summary>
    Private Sub mItemWindow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItemWindow.Click, mItemWindwOrg.Click
        Static orgBounds As Integer() = New Integer(3) {}
        If (sender Is mItemWindow) Then
            orgBounds(0) = Me.Left
            orgBounds(1) = Me.Top
            orgBounds(2) = Me.Width
            orgBounds(3) = Me.Height
            ' Top is set before Height so the stretched window starts at the top edge. The height
            ' comes from the working area of the screen at (0,0), which excludes the taskbar.
            ' Width is left as it was.
            Me.Top = 0 : Me.Height = Screen.GetWorkingArea(New Point(0, 0)).Height
            mItemWindwOrg.Enabled = True
        Else
            ' Restores the position, then the size saved by the last stretch.
            Me.Location = New Point(orgBounds(0), orgBounds(1))
            Me.Width = orgBounds(2)
            Me.Height = orgBounds(3)
            mItemWindwOrg.Enabled = False
        End If

    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Ignores resize events raised while the form is still being set up.
        If Not Me.IsLoaded Then Exit Sub
        ' Any height other than the full working area means the stretched state is gone. Restore
        ' is then disabled so old bounds are not applied to a window the user has resized.
        If Me.Height <> Screen.GetWorkingArea(Me).Height Then
            mItemWindwOrg.Enabled = False
        End If
    End Sub

    Private Sub chkProperty_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProperty.CheckedChanged
        If Me.chkProperty.Checked Then
            Me.tabProperty.Text = "属性変更 <ON>"
            Me.sbProp.Text = "属性変更"
        Else
            Me.tabProperty.Text = "属性変更 <OFF>"
            Me.sbProp.Text = "変更なし"
            ' Clearing these checks also runs their own handlers, which select the matching "off"
            ' radios. The next line sets the same radios directly as well.
            Me.chkProp_0.Checked = False : Me.chkProp_1.Checked = False : Me.chkProp_2.Checked = False : Me.chkProp_3.Checked = False
            Me.chkReadOnly_off.Checked = True : Me.chkArchive_off.Checked = True : Me.chkSystem_off.Checked = True : Me.chkHidden_off.Checked = True
        End If
        ' All four attribute groups follow the master check, so none can be edited while attribute
        ' changes are off.
        Me.boxProp_0.Enabled = Me.chkProperty.Checked : Me.boxProp_1.Enabled = Me.chkProperty.Checked : Me.boxProp_2.Enabled = Me.chkProperty.Checked : Me.boxProp_3.Enabled = Me.chkProperty.Checked
    End Sub

    ''' <summary>
    ''' When an attribute is unchecked, "off" is selected before its radios are disabled. A disabled
    ''' pair therefore never holds a "set" choice. Groups 1 to 3 repeat this for archive, system and
    ''' hidden.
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

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' IsClear is True only while the six fields are zeroed and SetAdjustTime runs.
        Me.IsClear = True
        UpDownY.Text = "0" : UpDownM.Text = "0" : UpDownD.Text = "0"
        UpDownH.Text = "0" : UpDownMn.Text = "0" : UpDownS.Text = "0"
        SetAdjustTime()
        Me.IsClear = False
    End Sub
End Class
