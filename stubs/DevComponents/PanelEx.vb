' Stands in for DevComponents DotNetBar's PanelEx: a plain panel (it holds the main window's
' explorer bar, Frm_main).
Namespace DevComponents.DotNetBar

    Public Class PanelEx
        Inherits System.Windows.Forms.Panel
    End Class

End Namespace
