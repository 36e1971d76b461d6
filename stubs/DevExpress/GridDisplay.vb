' Stand-in for the DevExpress grid's drawing and in-cell editing: the GridControl shows its view's
' rows in a DataGridView in virtual mode. Cells read and write through the view (ColumnView), so
' edits land in the bound table and raise the view's CellValueChanged. In-cell editors follow the
' column's ColumnEdit: combo box (its Items), calc ("n2"), date, button edit (a button at the right
' of the cell raising ButtonClick), text with a mask or a maximum length, and picture; a Yes/No field
' without an editor is a check box.

Namespace DevExpress.XtraGrid

    Friend Class GridDisplay
        Inherits DataGridView
        Private Const ButtonWidth As Integer = 18
        Private Shared ReadOnly NoPicture As New Bitmap(1, 1)
        Private ReadOnly mOwner As GridControl
        Private mSyncing As Boolean
        Private mPushing As Boolean
        Private mCombo As ComboBox
        Private mComboItem As DevExpress.XtraEditors.Repository.RepositoryItemComboBox

        Public Sub New(ByVal owner As GridControl)
            mOwner = owner
            VirtualMode = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            MultiSelect = False
            BackgroundColor = SystemColors.Window
            AddHandler DataError, Sub(s, e) e.ThrowException = False
        End Sub

        Private ReadOnly Property View As DevExpress.XtraGrid.Views.Base.ColumnView
            Get
                Return mOwner.View
            End Get
        End Property

        Private Function ColumnAt(ByVal index As Integer) As DevExpress.XtraGrid.Columns.GridColumn
            If index < 0 OrElse index >= Columns.Count Then Return Nothing
            Return TryCast(Columns(index).Tag, DevExpress.XtraGrid.Columns.GridColumn)
        End Function

        Private Shared Function IsButtonEdit(ByVal c As DevExpress.XtraGrid.Columns.GridColumn) As Boolean
            Return c IsNot Nothing AndAlso c.ColumnEdit IsNot Nothing AndAlso c.ColumnEdit.GetType() Is GetType(DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit)
        End Function

        Private Shared Function CanEdit(ByVal c As DevExpress.XtraGrid.Columns.GridColumn) As Boolean
            Return c IsNot Nothing AndAlso c.OptionsColumn.AllowEdit AndAlso Not c.OptionsColumn.ReadOnly
        End Function

        ''' <summary>One screen column per Visible view column, in VisibleIndex order.</summary>
        Friend Sub RebuildColumns()
            mSyncing = True
            Try
                If IsCurrentCellInEditMode Then CancelEdit()
                RowCount = 0
                Columns.Clear()
                Dim v As DevExpress.XtraGrid.Views.Base.ColumnView = View
                If v Is Nothing Then Return
                Dim gv As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(v, DevExpress.XtraGrid.Views.Grid.GridView)
                If gv IsNot Nothing Then
                    RowHeadersVisible = gv.OptionsView.ShowIndicator
                    If gv.RowHeight > 0 Then RowTemplate.Height = gv.RowHeight
                End If
                Dim shown As New List(Of DevExpress.XtraGrid.Columns.GridColumn)
                For Each c As DevExpress.XtraGrid.Columns.GridColumn In v.Columns
                    If c.Visible Then shown.Add(c)
                Next
                shown.Sort(Function(a, b) a.VisibleIndex.CompareTo(b.VisibleIndex))
                Dim table As System.Data.DataTable = If(v.Rows Is Nothing, Nothing, v.Rows.Table)
                For Each c As DevExpress.XtraGrid.Columns.GridColumn In shown
                    Columns.Add(MakeColumn(c, table))
                Next
            Finally
                mSyncing = False
            End Try
            SyncRows(False)
        End Sub

        Private Shared Function MakeColumn(ByVal c As DevExpress.XtraGrid.Columns.GridColumn, ByVal table As System.Data.DataTable) As DataGridViewColumn
            Dim item As DevExpress.XtraEditors.Repository.RepositoryItem = c.ColumnEdit
            Dim textItem As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit = TryCast(item, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit)
            Dim col As DataGridViewColumn
            If TypeOf item Is DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit Then
                Dim pictures As New DataGridViewImageColumn()
                pictures.ImageLayout = DataGridViewImageCellLayout.Zoom
                col = pictures
            ElseIf TypeOf item Is DevExpress.XtraEditors.Repository.RepositoryItemComboBox Then
                Dim combos As New DataGridViewComboBoxColumn()
                combos.Items.AddRange(CType(item, DevExpress.XtraEditors.Repository.RepositoryItemComboBox).Items.ToArray())
                col = combos
            ElseIf item Is Nothing AndAlso table IsNot Nothing AndAlso table.Columns.Contains(c.FieldName) AndAlso table.Columns(c.FieldName).DataType Is GetType(Boolean) Then
                ' A Yes/No field without an editor of its own is a check box, as DevExpress draws it.
                col = New DataGridViewCheckBoxColumn()
            Else
                Dim texts As New DataGridViewTextBoxColumn()
                If textItem IsNot Nothing AndAlso textItem.MaxLength > 0 Then texts.MaxInputLength = textItem.MaxLength
                texts.ValueType = GetType(String)
                col = texts
            End If
            col.Tag = c
            col.Name = c.Name
            col.HeaderText = If(c.Caption <> "", c.Caption, c.FieldName)
            col.Width = Math.Max(c.Width, 5)
            col.SortMode = DataGridViewColumnSortMode.NotSortable
            ' The format: the column's DisplayFormat, else its editor's; numbers in a calc editor "n2",
            ' dates in a date editor the short date.
            Dim format As String = ""
            If c.DisplayFormat.FormatType <> DevExpress.Utils.FormatType.None Then format = c.DisplayFormat.FormatString
            If format = "" AndAlso textItem IsNot Nothing Then format = textItem.DisplayFormatString()
            If TypeOf item Is DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit Then
                If format = "" Then format = "n2"
                col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
            If format = "" AndAlso TypeOf item Is DevExpress.XtraEditors.Repository.RepositoryItemDateEdit Then format = "d"
            col.DefaultCellStyle.Format = format
            Return col
        End Function

        ''' <summary>Makes the screen follow the view's rows (count, values, focused row).</summary>
        Friend Sub SyncRows(ByVal valuesOnly As Boolean)
            If Columns.Count = 0 OrElse View Is Nothing Then Return
            mSyncing = True
            Try
                If Not valuesOnly AndAlso RowCount <> View.RowCount Then
                    If IsCurrentCellInEditMode Then CancelEdit()
                    RowCount = View.RowCount
                End If
                Invalidate()
            Catch ex As InvalidOperationException
                ' Changed from inside one of the grid's own events: done once that event has returned.
                If IsHandleCreated Then BeginInvoke(New MethodInvoker(Sub() SyncRows(False)))
            Finally
                mSyncing = False
            End Try
            ShowFocused()
        End Sub

        ''' <summary>Puts the current cell on the view's focused row.</summary>
        Friend Sub ShowFocused()
            Dim v As DevExpress.XtraGrid.Views.Base.ColumnView = View
            ' While an edit is being posted the grid is moving its current cell itself.
            If v Is Nothing OrElse Columns.Count = 0 OrElse mPushing Then Return
            Dim i As Integer = v.FocusedRowHandle
            If i < 0 OrElse i >= RowCount Then Return
            If CurrentCell IsNot Nothing AndAlso CurrentCell.RowIndex = i Then Return
            mSyncing = True
            Try
                CurrentCell = Rows(i).Cells(If(CurrentCell IsNot Nothing, CurrentCell.ColumnIndex, 0))
            Catch ex As InvalidOperationException
            Finally
                mSyncing = False
            End Try
        End Sub

        ' Mono's DataGridView clears its rows when its BindingContext changes (it binds again), and the
        ' form makes that context on first use, which may be in the middle of a cell edit: make it as
        ' soon as the grid is on screen, and put the rows back each time.
        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If BindingContext IsNot Nothing Then SyncRows(False)
        End Sub
        Protected Overrides Sub OnBindingContextChanged(ByVal e As EventArgs)
            MyBase.OnBindingContextChanged(e)
            SyncRows(False)
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If Not mSyncing AndAlso CurrentCell IsNot Nothing AndAlso View IsNot Nothing Then View.FocusFromDisplay(CurrentCell.RowIndex)
        End Sub

        Protected Overrides Sub OnCellValueNeeded(ByVal e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValueNeeded(e)
            Dim c As DevExpress.XtraGrid.Columns.GridColumn = ColumnAt(e.ColumnIndex)
            If c Is Nothing OrElse View Is Nothing Then Return
            Dim value As Object
            If c.UnboundType <> DevExpress.Data.UnboundColumnType.Bound Then
                value = View.GetUnboundValue(e.RowIndex, c)
            Else
                value = View.GetRowCellValue(e.RowIndex, c.FieldName)
            End If
            If TypeOf Columns(e.ColumnIndex) Is DataGridViewTextBoxColumn Then value = CellText(value, Columns(e.ColumnIndex).DefaultCellStyle.Format)
            ' A picture cell without a picture stays empty (Mono would draw its error image).
            If TypeOf Columns(e.ColumnIndex) Is DataGridViewImageColumn AndAlso Not TypeOf value Is Image Then value = NoPicture
            e.Value = value
        End Sub

        ' Text cells show (and edit) the value as text in the column's format; a date without one
        ' as the short date. What is typed comes back as text to OnCellValuePushed.
        Private Shared Function CellText(ByVal value As Object, ByVal format As String) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If TypeOf value Is Date AndAlso format = "" Then format = "d"
            If format <> "" AndAlso TypeOf value Is IFormattable Then Return CType(value, IFormattable).ToString(format, Globalization.CultureInfo.CurrentCulture)
            Return Convert.ToString(value)
        End Function

        ' A user edit: written into the row and raised as the view's CellValueChanged.
        Protected Overrides Sub OnCellValuePushed(ByVal e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValuePushed(e)
            Dim c As DevExpress.XtraGrid.Columns.GridColumn = ColumnAt(e.ColumnIndex)
            If View Is Nothing OrElse c Is Nothing Then Return
            Dim value As Object = e.Value
            If TypeOf value Is String AndAlso View.Rows IsNot Nothing AndAlso View.Rows.Table.Columns.Contains(c.FieldName) Then
                value = ParseText(c, CStr(value).Trim(), View.Rows.Table.Columns(c.FieldName).DataType)
            End If
            mPushing = True
            Try
                View.SetRowCellValue(e.RowIndex, c, value)
            Finally
                mPushing = False
            End Try
        End Sub

        ' Typed numbers may carry group separators ("1,234.50"); a cleared calc cell is 0. A masked
        ' text is kept with the mask's literals ("0930" -> "09:30"). Text that doesn't convert stays
        ' text, and the row then refuses it.
        Private Shared Function ParseText(ByVal c As DevExpress.XtraGrid.Columns.GridColumn, ByVal s As String, ByVal type As Type) As Object
            Dim code As TypeCode = Type.GetTypeCode(type)
            If code >= TypeCode.SByte AndAlso code <= TypeCode.Decimal Then
                Dim d As Decimal
                If s = "" AndAlso TypeOf c.ColumnEdit Is DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit Then Return Convert.ChangeType(0, type)
                If Decimal.TryParse(s, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d) Then Return Convert.ChangeType(d, type)
            ElseIf code = TypeCode.DateTime Then
                Dim t As Date
                If Date.TryParse(s, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, t) Then Return t
            ElseIf s <> "" AndAlso MaskOf(c) <> "" Then
                Dim p As New System.ComponentModel.MaskedTextProvider(MaskOf(c))
                If p.Set(s) Then Return p.ToString(False, True)
            End If
            Return s
        End Function

        ' A click in a check box is posted at once, as DevExpress's check editor posts it.
        Protected Overrides Sub OnCellContentClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellContentClick(e)
            If TypeOf CurrentCell Is DataGridViewCheckBoxCell AndAlso IsCurrentCellInEditMode Then EndEdit()
        End Sub

        Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
            MyBase.OnCellBeginEdit(e)
            If Not CanEdit(ColumnAt(e.ColumnIndex)) Then e.Cancel = True
        End Sub

        Private Sub ComboPicked(ByVal sender As Object, ByVal e As EventArgs)
            If mComboItem IsNot Nothing Then mComboItem.RaiseSelectedIndexChanged(sender)
        End Sub

        Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
            If mCombo IsNot Nothing Then RemoveHandler mCombo.SelectedIndexChanged, AddressOf ComboPicked
            mCombo = Nothing
            MyBase.OnCellEndEdit(e)
            Dim c As DevExpress.XtraGrid.Columns.GridColumn = ColumnAt(e.ColumnIndex)
            Dim calc As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit = If(c Is Nothing, Nothing, TryCast(c.ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit))
            If calc IsNot Nothing Then calc.RaiseLeave(Me)
        End Sub

        ' A masked cell keeps the editor until its text fits the mask (or is empty).
        Protected Overrides Sub OnCellValidating(ByVal e As DataGridViewCellValidatingEventArgs)
            MyBase.OnCellValidating(e)
            Dim c As DevExpress.XtraGrid.Columns.GridColumn = ColumnAt(e.ColumnIndex)
            If Not IsCurrentCellInEditMode OrElse MaskOf(c) = "" Then Return
            Dim s As String = Convert.ToString(e.FormattedValue).Trim()
            Dim p As New System.ComponentModel.MaskedTextProvider(MaskOf(c))
            If s <> "" AndAlso Not (p.Set(s) AndAlso p.MaskCompleted) Then e.Cancel = True
        End Sub

        Private Shared Function MaskOf(ByVal c As DevExpress.XtraGrid.Columns.GridColumn) As String
            Dim item As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit = If(c Is Nothing, Nothing, TryCast(c.ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit))
            If item Is Nothing OrElse item.Mask.MaskType <> DevExpress.XtraEditors.Mask.MaskType.Simple Then Return ""
            Return item.Mask.EditMask
        End Function

        Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            If e.Control Is Nothing Then Return
            Dim c As DevExpress.XtraGrid.Columns.GridColumn = ColumnAt(CurrentCell.ColumnIndex)
            Dim box As TextBox = TryCast(e.Control, TextBox)
            Dim item As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit = If(c Is Nothing, Nothing, TryCast(c.ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit))
            If box IsNot Nothing Then box.CharacterCasing = If(item Is Nothing, CharacterCasing.Normal, item.CharacterCasing)
            ' A pick in the combo box raises the item's SelectedIndexChanged (the forms post the value from it).
            mComboItem = TryCast(item, DevExpress.XtraEditors.Repository.RepositoryItemComboBox)
            mCombo = TryCast(e.Control, ComboBox)
            If mCombo IsNot Nothing Then AddHandler mCombo.SelectedIndexChanged, AddressOf ComboPicked
            RemoveHandler e.Control.KeyDown, AddressOf EditorKeyDown
            AddHandler e.Control.KeyDown, AddressOf EditorKeyDown
        End Sub

        ' Mono takes a cell editor away (Escape, Enter) without first giving the focus back to the grid,
        ' so the form would pass it on to its next control and the grid's Leave (the view's LostFocus)
        ' never come: while the editor is still the form's active control, the grid takes the focus.
        ' The form's active control (Mono's field) is the grid first, as when the focus goes from the
        ' editor to the grid: from an editor no longer in the grid Mono would raise Enter on each of
        ' the grid's containers (a tab page, the tab control), as if the focus came in from outside.
        Protected Overrides Sub OnControlRemoved(ByVal e As ControlEventArgs)
            MyBase.OnControlRemoved(e)
            Dim form As ContainerControl = TryCast(GetContainerControl(), ContainerControl)
            If form Is Nothing OrElse form.ActiveControl IsNot e.Control Then Return
            Dim active As Reflection.FieldInfo = GetType(ContainerControl).GetField("active_control", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If active IsNot Nothing Then active.SetValue(form, Me)
            Focus()
        End Sub

        ' Keys typed in a cell editor reach the view's KeyDown too; a function key (F2 save...)
        ' first posts what was typed.
        Private Sub EditorKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode >= Keys.F1 AndAlso e.KeyCode <= Keys.F24 Then EndEdit()
            RaiseKeys(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            RaiseKeys(e)
            If Not e.Handled Then MyBase.OnKeyDown(e)
        End Sub

        Private Sub RaiseKeys(ByVal e As KeyEventArgs)
            If mOwner.MainView IsNot Nothing Then mOwner.MainView.RaiseKeyDown(e)
            mOwner.RaiseKeyDown(e)
        End Sub

        ' Enter posts the cell being edited and stays on it; on a cell not being edited it opens the editor.
        Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
            If keyData = Keys.Enter AndAlso CurrentCell IsNot Nothing Then
                If IsCurrentCellInEditMode Then
                    EndEdit()
                Else
                    BeginEdit(True)
                End If
                Return True
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Protected Overrides Sub OnCellMouseClick(ByVal e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseClick(e)
            Dim c As DevExpress.XtraGrid.Columns.GridColumn = ColumnAt(e.ColumnIndex)
            If e.RowIndex >= 0 AndAlso IsButtonEdit(c) AndAlso CanEdit(c) AndAlso e.X >= Columns(e.ColumnIndex).Width - ButtonWidth Then
                EndEdit()
                CType(c.ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).RaiseButtonClick(Me)
            ElseIf mOwner.MainView IsNot Nothing Then
                mOwner.MainView.RaiseClick()
            End If
        End Sub

        ' A double click acts on the row clicked, which becomes the focused row first.
        Protected Overrides Sub OnCellMouseDoubleClick(ByVal e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseDoubleClick(e)
            If View IsNot Nothing AndAlso e.RowIndex >= 0 Then View.FocusFromDisplay(e.RowIndex)
            If mOwner.MainView IsNot Nothing Then mOwner.MainView.RaiseDoubleClick()
        End Sub

        Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If e.RowIndex < 0 OrElse Not IsButtonEdit(ColumnAt(e.ColumnIndex)) Then Return
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            Dim r As New Rectangle(e.CellBounds.Right - ButtonWidth, e.CellBounds.Top + 1, ButtonWidth - 1, e.CellBounds.Height - 3)
            ControlPaint.DrawButton(e.Graphics, r, ButtonState.Normal)
            TextRenderer.DrawText(e.Graphics, "...", Font, r, SystemColors.ControlText)
            e.Handled = True
        End Sub
    End Class

End Namespace
