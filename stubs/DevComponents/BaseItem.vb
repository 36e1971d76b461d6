' Stands in for DevComponents DotNetBar's BaseItem and SubItemsCollection: the items of the main
' window's ribbon, start menu and explorer bar (Frm_main). An item has a name, a caption, sub-items
' (which become a drop-down menu) and a Click event; PerformClick raises Click as a user's click does.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    Public Class BaseItem
        Inherits Component

        Private mSubItems As SubItemsCollection

        Public Sub New()
            mSubItems = New SubItemsCollection(Me)
        End Sub

        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Visible As Boolean = True

        ''' <summary>The items shown below this one (a drop-down menu, or the content of a container).</summary>
        Public ReadOnly Property SubItems As SubItemsCollection
            Get
                Return mSubItems
            End Get
        End Property

        ''' <summary>The collection this item was added to, if any.</summary>
        Friend Property OwnerCollection As SubItemsCollection

        Public Event Click As EventHandler

        ''' <summary>Raises Click, as a click of the user does.</summary>
        Public Sub PerformClick()
            OnClick(EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnClick(ByVal e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>An ordered list of items that knows its owner (an item or a control).</summary>
    Public Class SubItemsCollection
        Inherits Collection(Of BaseItem)

        Private ReadOnly mOwner As Object

        Public Sub New(ByVal owner As Object)
            mOwner = owner
        End Sub

        Public ReadOnly Property Owner As Object
            Get
                Return mOwner
            End Get
        End Property

        Public Sub AddRange(ByVal items() As BaseItem)
            For Each xItem As BaseItem In items
                Add(xItem)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BaseItem)
            MyBase.InsertItem(index, item)
            item.OwnerCollection = Me
        End Sub
    End Class

End Namespace
