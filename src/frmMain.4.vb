Option Strict On
Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Resources

Partial Public Class frmMain: Inherits System.Windows.Forms.Form

    #Region " Windows Designer Code "

    ''' <summary>
    ''' Each attribute has a pair of these RadioButtons, one to set the flag and an _off one to
    ''' clear it.
    ''' </summary>
    Friend WithEvents chkHidden_off As System.Windows.Forms.RadioButton
    Friend WithEvents chkReadOnly_off As System.Windows.Forms.RadioButton
    Friend WithEvents chkArchive_off As System.Windows.Forms.RadioButton
    Friend WithEvents chkSystem_off As System.Windows.Forms.RadioButton
    Friend WithEvents sbMode As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbProp As System.Windows.Forms.StatusBarPanel
    Friend WithEvents btnClear As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite the chk prefix these are RadioButtons, so only one per container can be checked at a
    ''' time.
    ''' </summary>
    Friend WithEvents chkArchive As System.Windows.Forms.RadioButton
    Friend WithEvents chkSystem As System.Windows.Forms.RadioButton
    Friend WithEvents chkHidden As System.Windows.Forms.RadioButton
    Friend WithEvents chkReadOnly As System.Windows.Forms.RadioButton
    
    #End Region

End Class
