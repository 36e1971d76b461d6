' Manages the deposit-receipt grid's add and remove buttons, fills in the next document number,
' and sends the toolbar Add button to AddData. Adding a row writes a default value into each of
' its fields while mChkLoop is held False. Removing a row is followed by CalAmount. Rundoc reopens
' the shared myConn from myStrConn and builds TxtDocno from the Docno table.
Imports System.Data.OleDb
Imports System.Drawing.Color
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports System
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

#Region "Recvdiposit Detail"
    Private Sub BtnAddItemDiposit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItemDiposit.Click
        ' mChkLoop stays False while the new row's defaults are written and is set back to True at
        ' the end.
        mChkLoop = False
        GridViewRecvDiposit.AddNewRow()
        GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Receivetype"), "1")
        ' Item is numbered from the grid's RowCount at the moment the new row is being edited.
        GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Item"), GridViewRecvDiposit.RowCount)
        GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Daypay"), Date.Now())
        GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Timepay"), Timenow)
        GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Paytype"), "1")
        GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Paypart"), "")
        GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Accnumber"), "")
        GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Accday"), Date.Now())
        GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Paymoney"), 0.0)
        GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Userpay"), myUserCode)
        GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Roundcode"), "")
        GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Transdays"), myTransdays)
        ' A second AddNewRow ends editing of the filled row, and the blank row it opens is then
        ' deleted, so only the filled row stays.
        GridViewRecvDiposit.AddNewRow()
        GridViewRecvDiposit.DeleteRow(GridViewRecvDiposit.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveItemDiposit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItemDiposit.Click
        GridViewRecvDiposit.DeleteRow(GridViewRecvDiposit.FocusedRowHandle)
        ' Totals are recomputed so they no longer include the deleted row.
        CalAmount()
    End Sub
#End Region

    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        Rundoc()
        TxtDocno.Focus()
    End Sub
    Private Sub Rundoc()
        Dim Cmd As New OleDbCommand
        Dim rs As OleDbDataReader
        Dim Docname As String
        ' When automatic numbering is off ("N"), TxtDocno is left unchanged.
        If myRunDoc = "N" Then Exit Sub
        Try
            With myConn
                ' The shared connection is closed first so that its connection string can be set
                ' again.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Docname = "Select * From Docno"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Docname
                .Connection = myConn
                rs = .ExecuteReader
            End With
            ' Only the first Docno row is used, so if Foliodocrun is 41, the text becomes
            ' Foliodocref followed by RunDigit(42), and an empty table leaves TxtDocno unchanged.
            rs.Read()
            If rs.HasRows Then
                TxtDocno.Text = rs("Foliodocref") & RunDigit(rs("Foliodocrun") + 1)
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAdd.Click
        ' The toolbar Add button hands all its work to AddData.
        AddData()
    End Sub
End Class
