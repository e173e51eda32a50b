Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows 用 Form デザイナで必要です。"

#End Region

End Class
