#Region " Imports "

Imports System.Windows.Forms
Imports solroNix.Common
Imports solroNix.IniFile

#End Region


#Region " Option Dialog Class "

Partial Public Class dlgOption
    Inherits System.Windows.Forms.Form

#Region " Controls "

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, any handler using a Handles clause on them is
    ''' attached when the field is assigned and detached if it is reassigned, so the fields must be
    ''' set before those events can fire.
    ''' </summary>
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnRet As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' The suffixes of these ten buttons span 0 to 9, the same index range as the arrays declared
    ''' at the end of the class.
    ''' </summary>
    Friend WithEvents btnSelColor_9 As System.Windows.Forms.Button
    Friend WithEvents btnSelColor_8 As System.Windows.Forms.Button
    Friend WithEvents btnSelColor_7 As System.Windows.Forms.Button
    Friend WithEvents btnSelColor_6 As System.Windows.Forms.Button
    Friend WithEvents btnSelColor_5 As System.Windows.Forms.Button
    Friend WithEvents btnSelColor_4 As System.Windows.Forms.Button
    Friend WithEvents btnSelColor_3 As System.Windows.Forms.Button
    Friend WithEvents btnSelColor_2 As System.Windows.Forms.Button
    Friend WithEvents btnSelColor_1 As System.Windows.Forms.Button
    Friend WithEvents btnSelColor_0 As System.Windows.Forms.Button
    Friend WithEvents txtExt_9 As System.Windows.Forms.TextBox

#End Region

#Region " Constructor / Dispose "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Managed components are released only on an explicit Dispose (disposing True) when the
    ''' container exists; the base call always runs so the form's own resources are freed.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region " Options "

#Region " Colors "

    ''' <summary>
    ''' New Label(9) gives ten slots, indices 0 through 9, each Nothing until assigned.
    ''' </summary>
    Private lblColors() As Label = New Label(9) {}
    Private btnColors() As Button = New Button(9) {}

#End Region

#End Region

End Class

#End Region
