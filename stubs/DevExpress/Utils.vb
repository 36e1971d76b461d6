' Stand-in for the small DevExpress types the designers set (DevExpress.Utils, DevExpress.Data,
' DevExpress.LookAndFeel, DevExpress.XtraEditors.Mask): formats, key shortcuts, appearances, enums.
' They only hold what the designers put in them; the grid reads DisplayFormat, Mask and the summary
' type (see Grid.vb). Also the namespaces the forms import that hold no used type.

Namespace DevExpress.Utils

    Public Enum FormatType
        None
        Numeric
        DateTime
    End Enum

    Public Enum DefaultBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Class KeyShortcut
        Public Sub New(ByVal key As Keys)
            Me.Key = key
        End Sub
        Public ReadOnly Property Key As Keys
    End Class

    ''' <summary>DisplayFormat / EditFormat: a .NET format string such as "n2" or "d".</summary>
    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseFont As Boolean
    End Class

    Public Class AppearanceObject
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property ForeColor As Color
        Public Property BorderColor As Color
        Public Property GradientMode As System.Drawing.Drawing2D.LinearGradientMode
        Public Property Font As Font
        Public ReadOnly Property Options As New AppearanceOptions
    End Class

End Namespace

Namespace DevExpress.Data

    Public Enum SummaryItemType
        None
        Sum
    End Enum

    Public Enum UnboundColumnType
        Bound
        [Integer]
        [Object]
    End Enum

End Namespace

Namespace DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Flat
        Office2003
    End Enum

    Public Class UserLookAndFeel
        Public Property Style As LookAndFeelStyle
        Public Property SkinName As String = ""
    End Class

    ''' <summary>Frm_main's application-wide look; nothing is read from it.</summary>
    Public Class DefaultLookAndFeel
        Inherits System.ComponentModel.Component
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        Simple
    End Enum

    ''' <summary>An in-cell text editor's input mask ("90:00" = one optional and three required digits).</summary>
    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType
    End Class

End Namespace

' The forms import these namespaces but use no type from them; each holds one type so that the
' Imports resolve.
Namespace DevExpress
    Public NotInheritable Class ImportsAnchor
        Private Sub New()
        End Sub
    End Class
End Namespace
Namespace DevExpress.Skins
    Public NotInheritable Class ImportsAnchor
        Private Sub New()
        End Sub
    End Class
End Namespace
Namespace DevExpress.XtraEditors.ViewInfo
    Public NotInheritable Class ImportsAnchor
        Private Sub New()
        End Sub
    End Class
End Namespace
Namespace DevExpress.XtraGrid.Rows
    Public NotInheritable Class ImportsAnchor
        Private Sub New()
        End Sub
    End Class
End Namespace
Namespace DevExpress.XtraGrid.Views
    Public NotInheritable Class ImportsAnchor
        Private Sub New()
        End Sub
    End Class
End Namespace
Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
    Public NotInheritable Class ImportsAnchor
        Private Sub New()
        End Sub
    End Class
End Namespace
Namespace DevExpress.XtraGrid.Repository
    Public NotInheritable Class ImportsAnchor
        Private Sub New()
        End Sub
    End Class
End Namespace
