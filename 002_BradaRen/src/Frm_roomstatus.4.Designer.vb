Partial Class Frm_roomstatus
    Inherits System.Windows.Forms.Form

End Class
