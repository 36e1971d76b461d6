Partial Class Frm_main
    Inherits System.Windows.Forms.Form

    Private WithEvents ControlBtnClock As DevComponents.DotNetBar.ButtonItem
End Class
