' Stands in for DevComponents DotNetBar's item types used by the main window (Frm_main): ButtonItem
' (a command, with sub-items as its drop-down menu), Office2007StartButton (the ribbon's start
' button and its menu), ItemContainer (a group of items), LabelItem (a caption), RibbonTabItem (a
' ribbon tab showing its RibbonPanel) and ExplorerBarGroupItem (a group of the explorer bar). They
' are shown with WinForms menus and buttons; see ItemMenu.
Namespace DevComponents.DotNetBar

    Public Class ButtonItem
        Inherits BaseItem
    End Class

    Public Class Office2007StartButton
        Inherits ButtonItem
    End Class

    Public Class ItemContainer
        Inherits BaseItem
    End Class

    Public Class LabelItem
        Inherits BaseItem
    End Class

    Public Class ExplorerBarGroupItem
        Inherits BaseItem
    End Class

    Public Class RibbonTabItem
        Inherits ButtonItem

        Private mChecked As Boolean

        ''' <summary>The panel this tab shows.</summary>
        Public Property Panel As RibbonPanel

        ''' <summary>True for the selected tab; setting it selects the tab on its ribbon.</summary>
        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(ByVal value As Boolean)
                mChecked = value
                Dim xRibbon As RibbonControl = Nothing
                If OwnerCollection IsNot Nothing Then xRibbon = TryCast(OwnerCollection.Owner, RibbonControl)
                If value AndAlso xRibbon IsNot Nothing Then
                    xRibbon.SelectTab(Me)
                ElseIf Panel IsNot Nothing Then
                    Panel.Visible = value
                End If
            End Set
        End Property

        Friend Sub SetChecked(ByVal value As Boolean)
            mChecked = value
        End Sub

        ''' <summary>A click on a tab selects it.</summary>
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            Checked = True
            MyBase.OnClick(e)
        End Sub
    End Class

    ''' <summary>Turns items into WinForms menu items: a click on one raises the item's Click.</summary>
    Friend Module ItemMenu

        Friend Sub AddMenuItems(ByVal items As SubItemsCollection, ByVal target As ToolStripItemCollection)
            For Each xItem As BaseItem In items
                If Not xItem.Visible Then Continue For
                If TypeOf xItem Is ItemContainer Then
                    ' A container's items stand inline, set apart by separators.
                    If target.Count > 0 AndAlso Not TypeOf target(target.Count - 1) Is ToolStripSeparator Then
                        target.Add(New ToolStripSeparator())
                    End If
                    AddMenuItems(xItem.SubItems, target)
                    If target.Count > 0 AndAlso Not TypeOf target(target.Count - 1) Is ToolStripSeparator Then
                        target.Add(New ToolStripSeparator())
                    End If
                ElseIf TypeOf xItem Is LabelItem Then
                    Dim xLabel As New ToolStripLabel(xItem.Text)
                    xLabel.Font = New Font(xLabel.Font, FontStyle.Bold)
                    target.Add(xLabel)
                Else
                    Dim xMenu As New ToolStripMenuItem(xItem.Text)
                    xMenu.Name = xItem.Name
                    If xItem.SubItems.Count > 0 Then
                        AddMenuItems(xItem.SubItems, xMenu.DropDownItems)
                    Else
                        Dim xTarget As BaseItem = xItem
                        AddHandler xMenu.Click, Sub(s, e) xTarget.PerformClick()
                    End If
                    target.Add(xMenu)
                End If
            Next
            If target.Count > 0 AndAlso TypeOf target(target.Count - 1) Is ToolStripSeparator Then
                target.RemoveAt(target.Count - 1)
            End If
        End Sub

        ''' <summary>Fills the menu with the items afresh, then shows it at the given point of the control.</summary>
        Friend Sub ShowMenu(ByRef menu As ContextMenuStrip, ByVal items As SubItemsCollection, ByVal owner As Control, ByVal location As Point)
            If menu Is Nothing Then menu = New ContextMenuStrip()
            menu.Items.Clear()
            AddMenuItems(items, menu.Items)
            If menu.Items.Count > 0 Then menu.Show(owner, location)
        End Sub

    End Module

End Namespace
