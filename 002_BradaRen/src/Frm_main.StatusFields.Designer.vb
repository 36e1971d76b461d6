Partial Class Frm_main
    Inherits System.Windows.Forms.Form

    Public WithEvents DataStatus As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents UserStatus As System.Windows.Forms.ToolStripStatusLabel
End Class
