' Stands in for DevComponents DotNetBar's ExplorerBar: the quick bar at the side of the main window
' (Frm_main). Each ExplorerBarGroupItem shows as a heading with its items below it as links; a
' click on a link raises the item's Click.
Namespace DevComponents.DotNetBar

    Public Class ExplorerBar
        Inherits System.Windows.Forms.Panel

        Private ReadOnly mGroups As SubItemsCollection

        Public Sub New()
            mGroups = New SubItemsCollection(Me)
            AutoScroll = True
        End Sub

        Public ReadOnly Property Groups As SubItemsCollection
            Get
                Return mGroups
            End Get
        End Property

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            BuildGroups()
        End Sub

        ''' <summary>Lays the groups out top to bottom.</summary>
        Private Sub BuildGroups()
            Controls.Clear()
            Dim xTop As Integer = 6
            For Each xGroup As BaseItem In mGroups
                If Not xGroup.Visible Then Continue For
                Dim xHeader As New Label()
                xHeader.Text = xGroup.Text
                xHeader.Font = New Font(Font, FontStyle.Bold)
                xHeader.ForeColor = Color.White
                xHeader.BackColor = Color.FromArgb(21, 66, 139)
                xHeader.TextAlign = ContentAlignment.MiddleLeft
                xHeader.SetBounds(6, xTop, Math.Max(40, ClientSize.Width - 12), 24)
                xHeader.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                Controls.Add(xHeader)
                xTop += 28
                For Each xItem As BaseItem In xGroup.SubItems
                    If Not xItem.Visible Then Continue For
                    Dim xLink As New LinkLabel()
                    Dim xTarget As BaseItem = xItem
                    xLink.Name = xItem.Name
                    xLink.Text = xItem.Text
                    xLink.SetBounds(16, xTop, Math.Max(30, ClientSize.Width - 22), 20)
                    xLink.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                    AddHandler xLink.LinkClicked, Sub(s, ev) xTarget.PerformClick()
                    Controls.Add(xLink)
                    xTop += 22
                Next
                xTop += 10
            Next
        End Sub
    End Class

End Namespace
