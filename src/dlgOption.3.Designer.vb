Partial Class dlgOption
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents chkUseMinute As System.Windows.Forms.CheckBox
    Friend WithEvents chkDropFileMode As System.Windows.Forms.CheckBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mItemTopic As System.Windows.Forms.MenuItem
End Class
