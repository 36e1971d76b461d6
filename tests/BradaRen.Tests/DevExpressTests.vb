Imports System.Reflection

''' <summary>
''' The grid jobs of the forms, on the DevExpress stand-in: the goods-out slip's blank lines and its
''' total from the typed quantities, the form's keys coming back when the focus leaves the grid
''' after a cancelled edit, and the room status screen's filter.
''' </summary>
Public Class DevExpressTests

    ''' <summary>The rows on screen (the stand-in shows the view in a DataGridView).</summary>
    Private Shared Function Screen(ByVal grid As DevExpress.XtraGrid.GridControl) As DataGridView
        Return CType(grid.Controls(0), DataGridView)
    End Function

    ''' <summary>Types text into a cell on screen, as the user does, and ends the edit.</summary>
    Private Shared Sub TypeInto(ByVal grid As DevExpress.XtraGrid.GridControl, ByVal row As Integer, ByVal column As String, ByVal text As String)
        Dim cells As DataGridView = Screen(grid)
        cells.CurrentCell = cells.Rows(row).Cells(column)
        Assert.True(cells.BeginEdit(True))
        cells.EditingControl.Text = text
        Assert.True(cells.EndEdit())
    End Sub

    <Fact>
    Public Sub GoodsOutSlipHasBlankLinesAndTotalsTheAmounts()
        NewDatabase()
        Dim slip As New Frm_openstroom
        Try
            slip.Show()
            Assert.Equal(20, slip.GridView.RowCount)            ' SetTemp's blank lines
            slip.BtnAdditem.PerformClick()
            Assert.Equal(21, slip.GridView.RowCount)            ' two added, the focused one deleted

            ' A stock line's cut and cost come from its lookup; the quantity is typed in the grid.
            For Each line As Object() In {New Object() {0, 12.5D, "4"}, New Object() {3, 10D, "2"}}
                slip.GridView.FocusedRowHandle = CInt(line(0))
                slip.GridView.SetFocusedRowCellValue(slip.GridView.Columns("Stcut"), 1D)
                slip.GridView.SetFocusedRowCellValue(slip.GridView.Columns("Cost"), line(1))
                TypeInto(slip.GridControl, CInt(line(0)), "Quan", CStr(line(2)))
            Next

            Assert.Equal(50D, CDec(slip.GridView.GetRowCellValue(0, "Amount")))
            Assert.Equal(4D, CDec(slip.GridView.GetRowCellValue(0, "Cutquan")))
            Assert.Equal(70D, slip.TxtTotalall.Value)
        Finally
            slip.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FormKeysComeBackWhenTheFocusLeavesTheGridAfterACancelledEdit()
        NewDatabase()
        Dim receipt As New Frm_recvst
        Try
            receipt.Show()
            Dim cells As DataGridView = Screen(receipt.GridControl)
            cells.Focus()
            Application.DoEvents()
            Assert.False(receipt.KeyPreview)                     ' GridView_GotFocus

            ' A description typed into a cell, then Escape: the cell editor goes, the grid keeps the focus.
            cells.CurrentCell = cells.Rows(1).Cells("Stdes")
            Assert.True(cells.BeginEdit(True))
            cells.EditingControl.Focus()
            cells.EditingControl.Text = "x"
            Application.DoEvents()
            Dim dialogKey As MethodInfo = GetType(DataGridView).GetMethod("ProcessDialogKey", BindingFlags.Instance Or BindingFlags.NonPublic)
            Assert.True(CBool(dialogKey.Invoke(cells, {Keys.Escape})))
            Application.DoEvents()
            Assert.False(cells.IsCurrentCellInEditMode)
            Assert.False(receipt.KeyPreview)

            ' Into a text box: GridView_LostFocus gives the form its keys (F2 save, F4 clear...) back.
            receipt.TxtComments.Focus()
            Application.DoEvents()
            Assert.True(receipt.KeyPreview)
        Finally
            receipt.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RoomStatusFilterShowsTheRoomsOfTheStatusChosen()
        NewDatabase()
        Execute("Insert Into Roomcode (Roomcode, Roomtypecode, Roomtypedes, Roomstatus) Values " &
                "('101', 'STD', 'Standard', ''), ('102', 'STD', 'Standard', 'VAC'), ('103', 'STD', 'Standard', 'NOU'), ('104', 'STD', 'Standard', '')")
        Dim status As New Frm_roomstatus
        Try
            status.Show()
            Assert.Equal(4, status.GridView.RowCount)

            status.ComboSeekstatus.SelectedIndex = 1                ' 2 = empty rooms
            Assert.Equal(2, status.GridView.RowCount)
            Assert.Equal(2, Screen(status.GridControl).RowCount)

            status.ComboSeekstatus.SelectedIndex = 5                ' 6 = not in use
            Assert.Equal(1, status.GridView.RowCount)
            Assert.Equal("103", status.GridView.GetFocusedRowCellValue("Roomcode"))
        Finally
            status.Dispose()
        End Try
    End Sub

End Class
