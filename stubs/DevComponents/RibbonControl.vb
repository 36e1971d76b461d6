' Stands in for DevComponents DotNetBar's RibbonControl, RibbonPanel and the Office 2007 colour
' schemes (DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme): the ribbon of the main window
' (Frm_main). A strip on top holds the quick toolbar (the start button and its menu first), a
' second strip one button per RibbonTabItem; the selected tab's RibbonPanel fills the rest. Office2007ColorTable
' paints the ribbon in the Blue, Silver or Black scheme.
Namespace DevComponents.DotNetBar.Rendering

    Public Enum eOffice2007ColorScheme
        Blue
        Black
        Silver
    End Enum

End Namespace

Namespace DevComponents.DotNetBar

    Public Class RibbonPanel
        Inherits System.Windows.Forms.Panel
    End Class

    Public Class RibbonControl
        Inherits System.Windows.Forms.Control

        Private ReadOnly mItems As SubItemsCollection
        Private ReadOnly mQuickToolbarItems As SubItemsCollection
        Private ReadOnly mQuickStrip As ToolStrip
        Private ReadOnly mStrip As ToolStrip
        Private mMenu As ContextMenuStrip
        Private mColorTable As Rendering.eOffice2007ColorScheme = Rendering.eOffice2007ColorScheme.Blue

        Public Sub New()
            mItems = New SubItemsCollection(Me)
            mQuickToolbarItems = New SubItemsCollection(Me)
            mQuickStrip = NewStrip()
            mStrip = NewStrip()
            ApplyColors()
        End Sub

        ''' <summary>The tabs (RibbonTabItem), in the order they are shown.</summary>
        Public ReadOnly Property Items As SubItemsCollection
            Get
                Return mItems
            End Get
        End Property

        ''' <summary>The items shown before the tabs: the start button (its menu) and quick buttons.</summary>
        Public ReadOnly Property QuickToolbarItems As SubItemsCollection
            Get
                Return mQuickToolbarItems
            End Get
        End Property

        Public Property Office2007ColorTable As Rendering.eOffice2007ColorScheme
            Get
                Return mColorTable
            End Get
            Set(ByVal value As Rendering.eOffice2007ColorScheme)
                mColorTable = value
                ApplyColors()
            End Set
        End Property

        Public Sub SelectFirstVisibleRibbonTab()
            For Each xItem As BaseItem In mItems
                Dim xTab As RibbonTabItem = TryCast(xItem, RibbonTabItem)
                If xTab IsNot Nothing AndAlso xTab.Visible Then
                    SelectTab(xTab)
                    Exit Sub
                End If
            Next
        End Sub

        ''' <summary>Shows the tab's panel and hides the others.</summary>
        Friend Sub SelectTab(ByVal tab As RibbonTabItem)
            For Each xItem As BaseItem In mItems
                Dim xTab As RibbonTabItem = TryCast(xItem, RibbonTabItem)
                If xTab Is Nothing Then Continue For
                xTab.SetChecked(xTab Is tab)
                If xTab.Panel IsNot Nothing Then xTab.Panel.Visible = (xTab Is tab)
            Next
            For Each xButton As ToolStripItem In mStrip.Items
                If TypeOf xButton.Tag Is RibbonTabItem Then
                    CType(xButton, ToolStripButton).Checked = (xButton.Tag Is tab)
                End If
            Next
        End Sub

        Private Function NewStrip() As ToolStrip
            Dim xStrip As New ToolStrip()
            xStrip.Dock = DockStyle.None
            xStrip.GripStyle = ToolStripGripStyle.Hidden
            xStrip.RenderMode = ToolStripRenderMode.System
            Controls.Add(xStrip)
            Return xStrip
        End Function

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            BuildStrip()
        End Sub

        ''' <summary>Fills the strips: the quick toolbar items, and one button per tab.</summary>
        Private Sub BuildStrip()
            mQuickStrip.Items.Clear()
            mStrip.Items.Clear()
            For Each xItem As BaseItem In mQuickToolbarItems
                AddStripItem(xItem, mQuickStrip)
            Next
            For Each xItem As BaseItem In mItems
                If Not xItem.Visible Then Continue For
                If TypeOf xItem Is RibbonTabItem Then
                    Dim xButton As New ToolStripButton(xItem.Text)
                    Dim xTab As RibbonTabItem = CType(xItem, RibbonTabItem)
                    xButton.Name = xItem.Name
                    xButton.Tag = xTab
                    xButton.Checked = xTab.Checked
                    AddHandler xButton.Click, Sub(s, ev) xTab.PerformClick()
                    mStrip.Items.Add(xButton)
                Else
                    AddStripItem(xItem, mStrip)
                End If
            Next
            PerformLayout()
        End Sub

        Private Sub AddStripItem(ByVal item As BaseItem, ByVal strip As ToolStrip)
            If Not item.Visible Then Exit Sub
            If TypeOf item Is ItemContainer Then
                For Each xSub As BaseItem In item.SubItems
                    AddStripItem(xSub, strip)
                Next
                Exit Sub
            End If
            Dim xButton As New ToolStripButton(item.Text)
            xButton.Name = item.Name
            If item.SubItems.Count > 0 Then
                xButton.Font = New Font(strip.Font, FontStyle.Bold)
                AddHandler xButton.Click, Sub(s, ev) ItemMenu.ShowMenu(mMenu, item.SubItems, strip, New Point(xButton.Bounds.Left, xButton.Bounds.Bottom))
            Else
                AddHandler xButton.Click, Sub(s, ev) item.PerformClick()
            End If
            strip.Items.Add(xButton)
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is RibbonPanel Then e.Control.BackColor = BackColor
        End Sub

        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            If mStrip Is Nothing Then Exit Sub
            Dim xTop As Integer = 0
            If mQuickStrip.Items.Count > 0 Then
                mQuickStrip.SetBounds(0, 0, Width, mQuickStrip.PreferredSize.Height)
                xTop = mQuickStrip.Height
            End If
            mQuickStrip.Visible = (mQuickStrip.Items.Count > 0)
            mStrip.SetBounds(0, xTop, Width, mStrip.PreferredSize.Height)
            xTop += mStrip.Height
            For Each xControl As Control In Controls
                If TypeOf xControl Is RibbonPanel Then xControl.SetBounds(0, xTop, Width, Math.Max(0, Height - xTop))
            Next
        End Sub

        ''' <summary>
        ''' Sets only three fixed colours per scheme: one for the backgrounds of both strips, one
        ''' for their text, and one for the control and each RibbonPanel already added (panels added
        ''' later take the control's BackColor in OnControlAdded). DotNetBar's RibbonControl instead
        ''' draws the whole ribbon, tabs and buttons included, with its Office 2007 renderer in the
        ''' chosen scheme.
        ''' </summary>
        Private Sub ApplyColors()
            Dim xBack, xStripBack, xStripFore As Color
            Select Case mColorTable
                Case Rendering.eOffice2007ColorScheme.Black
                    xStripBack = Color.FromArgb(83, 83, 83)
                    xStripFore = Color.White
                    xBack = Color.FromArgb(200, 200, 200)
                Case Rendering.eOffice2007ColorScheme.Silver
                    xStripBack = Color.FromArgb(208, 212, 221)
                    xStripFore = Color.FromArgb(76, 83, 92)
                    xBack = Color.FromArgb(236, 238, 242)
                Case Else
                    xStripBack = Color.FromArgb(191, 219, 255)
                    xStripFore = Color.FromArgb(21, 66, 139)
                    xBack = Color.FromArgb(219, 232, 249)
            End Select
            mQuickStrip.BackColor = xStripBack
            mQuickStrip.ForeColor = xStripFore
            mStrip.BackColor = xStripBack
            mStrip.ForeColor = xStripFore
            BackColor = xBack
            For Each xControl As Control In Controls
                If TypeOf xControl Is RibbonPanel Then xControl.BackColor = xBack
            Next
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso mMenu IsNot Nothing Then mMenu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
