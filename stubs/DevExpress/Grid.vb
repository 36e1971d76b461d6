' Stand-in for the DevExpress XtraGrid: GridControl with its GridView (ColumnView, BaseView) and
' GridColumns. The view is the row model: it works on the bound DataTable's DefaultView (so it follows
' a RowFilter set later), keeps the focused row and raises the events the forms handle, whether or
' not the grid is ever shown. GridControl shows the view's rows in a DataGridView (GridDisplay.vb).

Namespace DevExpress.XtraGrid

    Public Enum ColumnFilterMode
        Value
        DisplayText
    End Enum

    ''' <summary>A column's footer total; SummaryValue is worked out by UpdateTotalSummary.</summary>
    Public Class GridColumnSummaryItem
        Private mValue As Object
        Public Property SummaryType As DevExpress.Data.SummaryItemType
        Public ReadOnly Property SummaryValue As Object
            Get
                Return mValue
            End Get
        End Property
        Friend Sub SetValue(ByVal value As Object)
            mValue = value
        End Sub
    End Class

    Public Class GridControl
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize
        Private ReadOnly mGrid As GridDisplay
        Private mMainView As DevExpress.XtraGrid.Views.Base.BaseView
        Private mDataSource As Object
        Private mFocused As Boolean

        Public ReadOnly Property EmbeddedNavigator As New DevExpress.XtraEditors.ControlNavigator
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public ReadOnly Property RepositoryItems As New List(Of DevExpress.XtraEditors.Repository.RepositoryItem)
        Public ReadOnly Property ViewCollection As New List(Of DevExpress.XtraGrid.Views.Base.BaseView)

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            mGrid = New GridDisplay(Me)
            mGrid.Dock = DockStyle.Fill
            Controls.Add(mGrid)
        End Sub

        Public Property MainView As DevExpress.XtraGrid.Views.Base.BaseView
            Get
                Return mMainView
            End Get
            Set(ByVal value As DevExpress.XtraGrid.Views.Base.BaseView)
                mMainView = value
                If value IsNot Nothing Then value.GridControl = Me
                If View IsNot Nothing AndAlso mDataSource IsNot Nothing Then View.SetDataSource(mDataSource)
                mGrid.RebuildColumns()
            End Set
        End Property

        ''' <summary>A DataTable (or DataView): the main view shows and works on its DefaultView.</summary>
        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                If View IsNot Nothing Then View.SetDataSource(value)
                mGrid.RebuildColumns()
            End Set
        End Property

        Friend ReadOnly Property View As DevExpress.XtraGrid.Views.Base.ColumnView
            Get
                Return TryCast(mMainView, DevExpress.XtraGrid.Views.Base.ColumnView)
            End Get
        End Property

        Friend ReadOnly Property Display As GridDisplay
            Get
                Return mGrid
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            mGrid.RebuildColumns()
        End Sub

        ' The view's GotFocus/LostFocus follow the keyboard focus entering and leaving the grid (its
        ' cell editor included: Mono enters the grid again when the focus comes back from an editor).
        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If mMainView IsNot Nothing AndAlso Not mFocused Then mMainView.RaiseGotFocus()
            mFocused = True
        End Sub
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            mGrid.EndEdit()
            MyBase.OnLeave(e)
            mFocused = False
            If mMainView IsNot Nothing Then mMainView.RaiseLostFocus()
        End Sub

        Friend Sub RaiseKeyDown(ByVal e As KeyEventArgs)
            OnKeyDown(e)
        End Sub

        ' Mono raises Enter also on the nearest parent the focus moves within when that parent is not
        ' a ContainerControl (a tab page, the tab control), although the focus never left it; WinForms
        ' raises Enter only when the focus comes in from outside. Once its form is on screen, the grid
        ' has the Enter handlers of the form's containers run only then: after the container's Leave.
        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            EnterFromOutside.Mend(FindForm())
        End Sub

        Private Class EnterFromOutside
            Private Shared ReadOnly EnterKey As Reflection.FieldInfo = GetType(Control).GetField("EnterEvent", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)
            Private Shared ReadOnly EventsOf As Reflection.PropertyInfo = GetType(System.ComponentModel.Component).GetProperty("Events", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            Private ReadOnly mHandler As EventHandler
            Private mInside As Boolean

            Private Sub New(ByVal control As Control, ByVal handler As EventHandler)
                mHandler = handler
                mInside = control.ContainsFocus
                AddHandler control.Leave, Sub(s, e) mInside = False
            End Sub

            Private Sub Raise(ByVal sender As Object, ByVal e As EventArgs)
                If mInside Then Return
                mInside = True
                mHandler(sender, e)
            End Sub

            Friend Shared Sub Mend(ByVal parent As Control)
                If parent Is Nothing OrElse EnterKey Is Nothing Then Return
                Dim key As Object = EnterKey.GetValue(Nothing)
                For Each c As Control In parent.Controls
                    If c.Controls.Count = 0 Then Continue For
                    Dim events As System.ComponentModel.EventHandlerList = CType(EventsOf.GetValue(c), System.ComponentModel.EventHandlerList)
                    Dim handler As EventHandler = TryCast(events(key), EventHandler)
                    If handler IsNot Nothing AndAlso Not Array.Exists(handler.GetInvocationList(), Function(d) TypeOf d.Target Is EnterFromOutside) Then
                        events.RemoveHandler(key, handler)
                        events.AddHandler(key, New EventHandler(AddressOf New EnterFromOutside(c, handler).Raise))
                    End If
                    Mend(c)
                Next
            End Sub
        End Class

        Protected Overrides Sub OnTabStopChanged(ByVal e As EventArgs)
            MyBase.OnTabStopChanged(e)
            mGrid.TabStop = TabStop
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        ''' <summary>AllowEdit False or ReadOnly True: the user can't edit the column's cells.</summary>
        Public Property AllowEdit As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property AllowFocus As Boolean = True
        Public Property AllowSort As DevExpress.Utils.DefaultBoolean
        Public Property FixedWidth As Boolean
        Public Property ShowInCustomizationForm As Boolean = True
    End Class

    Public Class OptionsColumnFilter
        Public Property AllowAutoFilter As Boolean = True
        Public Property AllowFilter As Boolean = True
    End Class

    ''' <summary>A column of a view: FieldName names the data column; only Visible columns are shown,
    ''' in VisibleIndex order, with their Caption, Width and in-cell editor (ColumnEdit).</summary>
    Public Class GridColumn
        Public Property Name As String = ""
        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Width As Integer = 75
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public Property ColumnEdit As DevExpress.XtraEditors.Repository.RepositoryItem
        ''' <summary>Not Bound: the values come from the view's CustomUnboundColumnData.</summary>
        Public Property UnboundType As DevExpress.Data.UnboundColumnType
        Public Property FilterMode As ColumnFilterMode
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
        Public ReadOnly Property DisplayFormat As New DevExpress.Utils.FormatInfo
        Public ReadOnly Property AppearanceHeader As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property AppearanceCell As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property SummaryItem As New GridColumnSummaryItem
        Friend Property View As DevExpress.XtraGrid.Views.Base.ColumnView

        ''' <summary>Frm_roomstatus has a column named Image, so its Image.FromFile(...) comes here.</summary>
        Public Function FromFile(ByVal fileName As String) As System.Drawing.Image
            Return System.Drawing.Image.FromFile(fileName)
        End Function
    End Class

    ''' <summary>A view's columns; Columns("f") is the column whose FieldName is f, or Nothing.</summary>
    Public Class GridColumnCollection
        Implements IEnumerable(Of GridColumn)
        Private ReadOnly mItems As New List(Of GridColumn)
        Private ReadOnly mView As DevExpress.XtraGrid.Views.Base.ColumnView

        Friend Sub New(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView)
            mView = view
        End Sub

        Public Sub AddRange(ByVal columns() As GridColumn)
            For Each c As GridColumn In columns
                c.View = mView
                mItems.Add(c)
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                Return mItems.Find(Function(c) c.FieldName = fieldName)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of GridColumn) Implements IEnumerable(Of GridColumn).GetEnumerator
            Return mItems.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As Collections.IEnumerator Implements Collections.IEnumerable.GetEnumerator
            Return mItems.GetEnumerator()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum ScrollVisibility
        Auto
        Never
    End Enum

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal column As DevExpress.XtraGrid.Columns.GridColumn, ByVal value As Object)
            Me.Column = column
            Me.Value = value
        End Sub
        Public ReadOnly Property Column As DevExpress.XtraGrid.Columns.GridColumn
        Public ReadOnly Property Value As Object
    End Class

    Public Delegate Sub CellValueChangedEventHandler(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)

    Public Class CustomColumnDataEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal column As DevExpress.XtraGrid.Columns.GridColumn, ByVal rowHandle As Integer)
            Me.Column = column
            Me.RowHandle = rowHandle
        End Sub
        Public ReadOnly Property Column As DevExpress.XtraGrid.Columns.GridColumn
        Public ReadOnly Property RowHandle As Integer
        Public Property Value As Object
    End Class

    Public Delegate Sub CustomColumnDataEventHandler(ByVal sender As Object, ByVal e As CustomColumnDataEventArgs)

    Public Class BaseView
        Implements System.ComponentModel.ISupportInitialize

        Public Property Name As String = ""
        ''' <summary>The grid that shows this view (it sets this itself when the view is its MainView).</summary>
        Public Property GridControl As DevExpress.XtraGrid.GridControl
        Public Property PaintStyleName As String = ""

        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event GotFocus As EventHandler
        Public Event LostFocus As EventHandler
        Public Event KeyDown As KeyEventHandler

        Friend Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
        Friend Sub RaiseDoubleClick()
            RaiseEvent DoubleClick(Me, EventArgs.Empty)
        End Sub
        Friend Sub RaiseGotFocus()
            RaiseEvent GotFocus(Me, EventArgs.Empty)
        End Sub
        Friend Sub RaiseLostFocus()
            RaiseEvent LostFocus(Me, EventArgs.Empty)
        End Sub
        Friend Sub RaiseKeyDown(ByVal e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            If GridControl IsNot Nothing Then GridControl.Display.RebuildColumns()
        End Sub
    End Class

    ''' <summary>The row model. A row handle is the row's position in the bound DefaultView
    ''' (0 to RowCount - 1); with no rows FocusedRowHandle is Integer.MinValue.</summary>
    Public Class ColumnView
        Inherits BaseView
        Private Const InvalidRow As Integer = Integer.MinValue
        Private mRows As System.Data.DataView
        Private mFocused As Integer = InvalidRow
        Private mNewRow As System.Data.DataRow

        Public ReadOnly Property Columns As DevExpress.XtraGrid.Columns.GridColumnCollection
        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event CustomUnboundColumnData As CustomColumnDataEventHandler

        Public Sub New()
            Columns = New DevExpress.XtraGrid.Columns.GridColumnCollection(Me)
        End Sub

        Friend ReadOnly Property Rows As System.Data.DataView
            Get
                Return mRows
            End Get
        End Property

        Friend Sub SetDataSource(ByVal source As Object)
            If mRows IsNot Nothing Then RemoveHandler mRows.ListChanged, AddressOf RowsChanged
            If TypeOf source Is System.Data.DataTable Then
                mRows = CType(source, System.Data.DataTable).DefaultView
            Else
                mRows = TryCast(source, System.Data.DataView)
            End If
            If mRows IsNot Nothing Then AddHandler mRows.ListChanged, AddressOf RowsChanged
            mFocused = If(RowCount > 0, 0, InvalidRow)
            UpdateTotalSummary()
        End Sub

        ' Rows added, deleted or filtered out of the view: the focus stays on a row of the view.
        Private Sub RowsChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs)
            Select Case e.ListChangedType
                Case System.ComponentModel.ListChangedType.Reset
                    mFocused = 0
                Case System.ComponentModel.ListChangedType.ItemDeleted
                    If e.NewIndex < mFocused Then mFocused -= 1
                Case System.ComponentModel.ListChangedType.ItemAdded
                    If e.NewIndex <= mFocused Then mFocused += 1
            End Select
            If RowCount = 0 Then
                mFocused = InvalidRow
            Else
                mFocused = Math.Min(Math.Max(mFocused, 0), RowCount - 1)
            End If
            If GridControl IsNot Nothing Then GridControl.Display.SyncRows(e.ListChangedType = System.ComponentModel.ListChangedType.ItemChanged)
        End Sub

        Public ReadOnly Property RowCount As Integer
            Get
                Return If(mRows Is Nothing, 0, mRows.Count)
            End Get
        End Property

        Public Property FocusedRowHandle As Integer
            Get
                Return mFocused
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value >= RowCount Then Return
                If RowAt(value) IsNot mNewRow Then mNewRow = Nothing
                mFocused = value
                If GridControl IsNot Nothing Then GridControl.Display.ShowFocused()
            End Set
        End Property

        ''' <summary>The user moved to another row on screen.</summary>
        Friend Sub FocusFromDisplay(ByVal rowHandle As Integer)
            If rowHandle >= 0 AndAlso rowHandle < RowCount Then mFocused = rowHandle
        End Sub

        Public Sub MoveFirst()
            FocusedRowHandle = 0
        End Sub
        ''' <summary>On the last row it stays there.</summary>
        Public Sub MoveNext()
            FocusedRowHandle = Math.Min(mFocused + 1, RowCount - 1)
        End Sub
        Public Sub MoveLast()
            FocusedRowHandle = RowCount - 1
        End Sub

        Private Function RowAt(ByVal rowHandle As Integer) As System.Data.DataRow
            If rowHandle < 0 OrElse rowHandle >= RowCount Then Return Nothing
            Return mRows(rowHandle).Row
        End Function

        ''' <summary>The value in the data (DBNull for NULL), also for a field the view has no column
        ''' for; Nothing when there is no such row or field.</summary>
        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal fieldName As String) As Object
            Dim row As System.Data.DataRow = RowAt(rowHandle)
            If row Is Nothing OrElse String.IsNullOrEmpty(fieldName) OrElse Not row.Table.Columns.Contains(fieldName) Then Return Nothing
            Return row(fieldName)
        End Function
        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As Object
            If column Is Nothing Then Return Nothing
            Return GetRowCellValue(rowHandle, column.FieldName)
        End Function
        Public Function GetFocusedRowCellValue(ByVal fieldName As String) As Object
            Return GetRowCellValue(mFocused, fieldName)
        End Function
        Public Function GetFocusedRowCellValue(ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As Object
            Return GetRowCellValue(mFocused, column)
        End Function

        ''' <summary>Writes into the focused row and raises CellValueChanged. A column that is Nothing,
        ''' of another view or without a data field does nothing.</summary>
        Public Sub SetFocusedRowCellValue(ByVal column As DevExpress.XtraGrid.Columns.GridColumn, ByVal value As Object)
            SetRowCellValue(mFocused, column, value)
        End Sub

        Friend Sub SetRowCellValue(ByVal rowHandle As Integer, ByVal column As DevExpress.XtraGrid.Columns.GridColumn, ByVal value As Object)
            Dim row As System.Data.DataRow = RowAt(rowHandle)
            If row Is Nothing OrElse column Is Nothing OrElse column.View IsNot Me Then Return
            If String.IsNullOrEmpty(column.FieldName) OrElse Not row.Table.Columns.Contains(column.FieldName) Then Return
            Dim field As System.Data.DataColumn = row.Table.Columns(column.FieldName)
            ' Nothing, or an empty text for a column that isn't text, is stored as NULL.
            If value Is Nothing OrElse (TypeOf value Is String AndAlso CStr(value) = "" AndAlso field.DataType IsNot GetType(String)) Then
                value = DBNull.Value
            End If
            row(field) = value
            If row Is mNewRow Then mNewRow = Nothing
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(column, row(field)))
        End Sub

        ''' <summary>Adds a blank row to the bound table and focuses it. While the focused row is the
        ''' one the last call added and nothing has been written into it yet, the call does nothing.</summary>
        Public Sub AddNewRow()
            If mRows Is Nothing OrElse (mNewRow IsNot Nothing AndAlso RowAt(mFocused) Is mNewRow) Then Return
            Dim row As System.Data.DataRow = mRows.Table.NewRow()
            mRows.Table.Rows.Add(row)
            mNewRow = row
            For i As Integer = RowCount - 1 To 0 Step -1
                If mRows(i).Row Is row Then
                    FocusedRowHandle = i
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>Deletes the row from the bound table; the focus moves to the next row (or the new last one).</summary>
        Public Sub DeleteRow(ByVal rowHandle As Integer)
            If rowHandle < 0 OrElse rowHandle >= RowCount Then Return
            mRows(rowHandle).Delete()
            If GridControl IsNot Nothing Then GridControl.Display.ShowFocused()
        End Sub

        ''' <summary>Each column with SummaryType Sum gets the sum of its field over the rows now in the view.</summary>
        Public Sub UpdateTotalSummary()
            For Each c As DevExpress.XtraGrid.Columns.GridColumn In Columns
                If c.SummaryItem.SummaryType <> DevExpress.Data.SummaryItemType.Sum Then Continue For
                Dim total As Decimal = 0D
                For i As Integer = 0 To RowCount - 1
                    Dim v As Object = GetRowCellValue(i, c.FieldName)
                    If IsNumeric(v) Then total += CDec(v)
                Next
                c.SummaryItem.SetValue(total)
            Next
        End Sub

        ''' <summary>The value of an unbound column's cell, as the CustomUnboundColumnData handler gives it.</summary>
        Friend Function GetUnboundValue(ByVal rowHandle As Integer, ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As Object
            Dim e As New CustomColumnDataEventArgs(column, rowHandle)
            ' Asked for while painting: a handler that fails (a missing picture file) leaves the cell empty.
            Try
                RaiseEvent CustomUnboundColumnData(Me, e)
            Catch ex As Exception
                Return Nothing
            End Try
            Return e.Value
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum ScrollStyleFlags
        None
        LiveVertScroll
    End Enum

    Public Class GridOptionsBehavior
        Public Property AutoPopulateColumns As Boolean = True
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowColumnResizing As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowRowSizing As Boolean
    End Class

    Public Class GridOptionsNavigation
        Public Property AutoFocusNewRow As Boolean
    End Class

    Public Class GridOptionsSelection
        Public Property UseIndicatorForSelection As Boolean = True
    End Class

    Public Class GridOptionsDetail
        Public Property AutoZoomDetail As Boolean
        Public Property SmartDetailHeight As Boolean
    End Class

    Public Class GridOptionsView
        Public Property ShowGroupPanel As Boolean = True
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        ''' <summary>The row indicator (row headers) column is shown.</summary>
        Public Property ShowIndicator As Boolean = True
        Public Property RowAutoHeight As Boolean
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property ColumnFilterButton As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property ColumnFilterButtonActive As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property Empty As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property EvenRow As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property FilterCloseButton As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property FilterPanel As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property FixedLine As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property FocusedCell As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property FocusedRow As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property FooterPanel As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property GroupButton As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property GroupFooter As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property GroupPanel As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property GroupRow As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property HeaderPanel As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property HideSelectionRow As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property HorzLine As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property OddRow As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property Preview As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property Row As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property RowSeparator As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property SelectedRow As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property TopNewRow As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property VertLine As New DevExpress.Utils.AppearanceObject
    End Class

    Public Class GridView
        Inherits DevExpress.XtraGrid.Views.Base.ColumnView
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsDetail As New GridOptionsDetail
        Public ReadOnly Property OptionsView As New GridOptionsView
        ''' <summary>Height of the data rows on screen; -1 leaves the default.</summary>
        Public Property RowHeight As Integer = -1
        Public Property DetailHeight As Integer
        Public Property HorzScrollVisibility As DevExpress.XtraGrid.Views.Base.ScrollVisibility
        Public Property ScrollStyle As ScrollStyleFlags
    End Class

End Namespace
