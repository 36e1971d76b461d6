Partial Public Class Frm_roomtrans
    Inherits System.Windows.Forms.Form

End Class
