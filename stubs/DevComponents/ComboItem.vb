' Stands in for DevComponents.Editors.ComboItem: an entry with a caption (the main window's
' colour names, Frm_main).
Namespace DevComponents.Editors

    Public Class ComboItem
        Inherits System.ComponentModel.Component

        Public Property Text As String = ""

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

End Namespace
