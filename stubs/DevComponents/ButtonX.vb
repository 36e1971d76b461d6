' Stands in for DevComponents DotNetBar's ButtonX: a button of the main window's ribbon (Frm_main).
' It is a WinForms Button (Click, PerformClick); a button with sub-items opens them as a drop-down
' menu when clicked.
Namespace DevComponents.DotNetBar

    Public Class ButtonX
        Inherits System.Windows.Forms.Button

        Private ReadOnly mSubItems As SubItemsCollection
        Private mMenu As ContextMenuStrip

        Public Sub New()
            mSubItems = New SubItemsCollection(Me)
        End Sub

        ''' <summary>The items of the button's drop-down menu.</summary>
        Public ReadOnly Property SubItems As SubItemsCollection
            Get
                Return mSubItems
            End Get
        End Property

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            If mSubItems.Count > 0 Then ItemMenu.ShowMenu(mMenu, mSubItems, Me, New Point(0, Height))
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso mMenu IsNot Nothing Then mMenu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
