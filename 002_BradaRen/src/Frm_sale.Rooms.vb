' Part of the sale form that prepares its editable grids and adds or removes room lines. SetTemp
' loads the column layout of the sale detail, receive money, guest name and link tables, binds
' each one to its grid, and seeds the room, deposit and payment grids with one default row each.
' Guest and link rows are tied to a room by Roomcode, so removing a room first deletes its
' matching guest and link rows and then recalculates totals. The add handler branches on
' mySaleMode and, for modes A and O, works through a room search dialog. The focus handlers switch
' form-level key preview off while a grid is being edited.
Imports System.Math
Imports System.Data
Imports System.Data.OleDb
Imports system.Drawing
Imports DevExpress.XtraEditors.Repository
Imports System.Management

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds empty working tables for a new document by querying each table with the fixed key
    ''' 'Blank', so each grid gets the table's columns, plus any rows that happen to carry that key.
    ''' The data adapters and data sets it creates are shared fields that the rest of the form uses.
    ''' </summary>
    Private Sub SetTemp()
        Dim i As Integer
        Dim mySQL As String
        Try
            myConn = New OleDb.OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()

            ' The data set is rebuilt here, so any room lines already loaded are dropped each time
            ' this runs.
            mySQL = "Select * From Saledetail Where Docno='Blank'"
            daSale = New OleDbDataAdapter(mySQL, myConn)
            dsSale = New DataSet
            dsSale.Clear()
            daSale.Fill(dsSale, "Saledetail")
            GridControlRoom.DataSource = dsSale.Tables("Saledetail")
            myConn.Close()
            ' Two passes leave one committed default row. The second AddNewRow posts the first new
            ' row, and the DeleteRow after the loop discards the second, still-focused new row.
            For i = 0 To 1
                GridViewRoom.AddNewRow()
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomcode"), "")
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomtypecode"), "")
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomtypedes"), "")
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roompricetype"), "A")
                ' The breakfast flag starts from the form's mSetABF setting, not from a fixed
                ' value.
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("ABF"), mSetABF)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomprice"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roombfprice"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Price"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Night"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomamount"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Stamount"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Stcostamount"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Saleamount"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomcost"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Bfcost"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Totalpax"), 0.0)

            Next
            ' Discards the second blank row so that only the posted default row remains, and
            ' MoveFirst then focuses it.
            GridViewRoom.DeleteRow(GridViewRoom.FocusedRowHandle)
            GridViewRoom.MoveFirst()

            ' RecvDiposit
            mySQL = "Select * From Receivemoney  Where Docno='Blank'"
            ' myConn was closed after the first fill. Fill opens a closed connection itself and
            ' closes it again afterwards, so this fill still works.
            daRecvDiposit = New OleDbDataAdapter(mySQL, myConn)
            dsRecvDiposit = New DataSet
            dsRecvDiposit.Clear()
            daRecvDiposit.Fill(dsRecvDiposit, "RecvDiposit")
            GridControlRecvDiposit.DataSource = dsRecvDiposit.Tables("RecvDiposit")
            ' Uses the same add-twice, delete-last pattern as the room grid. Item is "0" and "1"
            ' on the two passes, so the row that survives has Item "0".
            For i = 0 To 1
                GridViewRecvDiposit.AddNewRow()
                GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Receivetype"), "1")
                GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Item"), CStr(i))
                ' Daypay and Accday both default to the current date and time, and the cashier
                ' code and Transdays come from the shared myUserCode and myTransdays values.
                GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Daypay"), Date.Now)
                GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Timepay"), Timenow())
                GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Paytype"), "1")
                GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Paypart"), "")
                GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Accnumber"), "")
                GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Accday"), Date.Now)
                GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Paymoney"), 0.0)
                GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Userpay"), myUserCode)
                GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Roundcode"), "")
                GridViewRecvDiposit.SetFocusedRowCellValue(GridViewRecvDiposit.Columns("Transdays"), myTransdays)
            Next
            ' MoveLast focuses the second new row so that DeleteRow removes it and keeps the
            ' posted first row.
            GridViewRecvDiposit.MoveLast()
            GridViewRecvDiposit.DeleteRow(GridViewRecvDiposit.FocusedRowHandle)

            ' Recvpay
            mySQL = "Select * From Receivemoney  Where Docno='Blank'"
            daRecvPay = New OleDbDataAdapter(mySQL, myConn)
            dsRecvPay = New DataSet
            dsRecvPay.Clear()
            daRecvPay.Fill(dsRecvPay, "RecvPay")
            GridControlRecvPay.DataSource = dsRecvPay.Tables("RecvPay")
            For i = 0 To 1
                GridViewRecvPay.AddNewRow()
                GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Receivetype"), "1")
                GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Item"), CStr(i))
                GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Daypay"), Date.Now)
                GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Timepay"), Timenow())
                GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Paytype"), "1")
                GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Paypart"), "")
                GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Accnumber"), "")
                GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Accday"), Date.Now)
                GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Paymoney"), 0.0)
                GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Userpay"), myUserCode)
                GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Roundcode"), "")
                GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Transdays"), myTransdays)
            Next
            GridViewRecvPay.MoveLast()
            GridViewRecvPay.DeleteRow(GridViewRecvPay.FocusedRowHandle)

            mTempGuestConn = New OleDb.OleDbConnection(myStrConn)
            If mTempGuestConn.State = ConnectionState.Open Then mTempGuestConn.Close()
            mTempGuestConn.Open()

            mySQL = "Select * From Saleguestname Where Docno='Blank'"
            daSaleguest = New OleDbDataAdapter(mySQL, mTempGuestConn)
            dsSaleguest = New DataSet
            dsSaleguest.Clear()
            daSaleguest.Fill(dsSaleguest, "Saleguestname")
            ' No default rows are added here, so the guest grid starts empty, and so does the link
            ' grid below.
            GridControlGuest.DataSource = dsSaleguest.Tables("Saleguestname")

            mTempStConn = New OleDb.OleDbConnection(myStrConn)
            If mTempStConn.State = ConnectionState.Open Then mTempStConn.Close()
            mTempStConn.Open()

            mySQL = "Select * From Salestlink Where Docno='Blank'"
            daSalest = New OleDbDataAdapter(mySQL, mTempStConn)
            dsSalest = New DataSet
            dsSalest.Clear()
            daSalest.Fill(dsSalest, "Salestlink")
            GridControlSt.DataSource = dsSalest.Tables("Salestlink")
            myConn.Close()

        Catch ex As Exception
            ' Any failure shows a warning with the exception text and closes myConn. The extra
            ' connections are not closed on this path.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' While the room grid has focus the form stops previewing keys, so the grid's editors get
    ''' keystrokes before any form-level key handler does.
    ''' </summary>
    Private Sub GridViewRoom_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewRoom.GotFocus
        Me.KeyPreview = False
    End Sub

    ''' <summary>
    ''' Turns form-level key preview back on when focus leaves the room grid.
    ''' </summary>
    Private Sub GridViewRoom_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewRoom.LostFocus
        Me.KeyPreview = True
    End Sub


    ''' <summary>
    ''' mChkLoop is False while this runs and is set back to True both on the early exit and at the
    ''' normal end. If an exception is raised in between, it stays False.
    ''' </summary>
    Private Sub BtnAddRoom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAddRoom.Click
        Dim frmseek As Frm_seekroomremain
        mChkLoop = False
        ' A check type whose text starts with "I" allows only one room. For example, with one row
        ' already in the grid, the add is refused.
        If Mid(ComboChktype.Text, 1, 1) = "I" Then
            If GridViewRoom.RowCount > 0 Then
                MessageBox.Show("ไม่สามารถเพิ่มห้องพักได้ เนื่องจากการเข้าพักเป็นแบบ Individual โปรดตรวจสอบ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mChkLoop = True
                Exit Sub
            End If
        End If

        ' In mode "I" a default row is added directly. The following AddNewRow and DeleteRow post
        ' that row and throw away the extra blank one.
        If mySaleMode = "I" Then
            GridViewRoom.AddNewRow()
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomcode"), "")
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomtypecode"), "")
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomtypedes"), "")
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roompricetype"), "A")
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("ABF"), mSetABF)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomprice"), 0.0)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roombfprice"), 0.0)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Price"), 0.0)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Night"), 0.0)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomamount"), 0.0)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Stamount"), 0.0)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Stcostamount"), 0.0)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Saleamount"), 0.0)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomcost"), 0.0)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Bfcost"), 0.0)
            ' Totalpax is set to the integer 0 here, where SetTemp uses 0.0.
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Totalpax"), 0)

            GridViewRoom.AddNewRow()
            GridViewRoom.DeleteRow(GridViewRoom.FocusedRowHandle)
        End If

        ' Modes "A" and "O" pick a room through a modal search window that is shown at a fixed
        ' position and preset with this form's begin and end dates. Any other mode adds nothing.
        If mySaleMode = "A" Or mySaleMode = "O" Then
            frmseek = New Frm_seekroomremain
            frmseek.Location = New System.Drawing.Point(159, 101)
            frmseek.TxtBeginday.DateTime = TxtBeginday.DateTime
            frmseek.TxtEndday.DateTime = TxtEndday.DateTime

            frmseek.ShowDialog(Me)
            ' A row is added only when myFormParameterStrA holds text after the dialog closes. If
            ' it is empty, the grid is left unchanged.
            If myFormParameterStrA.Length > 0 Then
                GridViewRoom.AddNewRow()
                GridViewRoom.AddNewRow()
                GridViewRoom.MoveLast()
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomcode"), "")
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomtypecode"), "")
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomtypedes"), "")
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roompricetype"), "A")
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("ABF"), mSetABF)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomprice"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roombfprice"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Price"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Night"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomamount"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Stamount"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Stcostamount"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Saleamount"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomcost"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Bfcost"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Totalpax"), 0)
                ' The focused last row and the selected string are passed to ShowRoomcode to fill
                ' in the room details.
                GridViewRoom.MoveLast()
                ShowRoomcode(myFormParameterStrA)
            End If
        End If
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Removes the focused room together with the guest and link rows that share its Roomcode.
    ''' Dependent rows go first because each comparison reads the room's code from the still-focused
    ''' room row.
    ''' </summary>
    Private Sub BtnRemoveRoom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRemoveRoom.Click
        Dim i As Integer

        Try
            ' The filter is built by joining the focused room's code into the expression text. It
            ' stays applied after the method ends, so the guest grid keeps showing only that
            ' room's rows.
            dsSaleguest.Tables("Saleguestname").DefaultView.RowFilter = "Roomcode='" & GridViewRoom.GetFocusedRowCellValue("Roomcode") & "'"
            GridControlGuest.DataSource = dsSaleguest.Tables("Saleguestname")

            ' The loop bound is read once at the start. A deleted row moves focus to the next one,
            ' so only a row that does not match needs MoveNext. For example, three guests in room
            ' 101 take three passes, each deleting the focused row.
            For i = 0 To GridViewGuest.RowCount - 1
                If Convert.ToString(GridViewGuest.GetFocusedRowCellValue("Roomcode")) = Convert.ToString(GridViewRoom.GetFocusedRowCellValue("Roomcode")) Then
                    GridViewGuest.DeleteRow(GridViewGuest.FocusedRowHandle)
                Else
                    GridViewGuest.MoveNext()
                End If
            Next

            ' The same filter-and-delete pass is applied to the link rows of the room.
            dsSalest.Tables("Salestlink").DefaultView.RowFilter = "Roomcode='" & GridViewRoom.GetFocusedRowCellValue("Roomcode") & "'"
            GridControlSt.DataSource = dsSalest.Tables("Salestlink")

            For i = 0 To GridViewSt.RowCount - 1
                If Convert.ToString(GridViewSt.GetFocusedRowCellValue("Roomcode")) = Convert.ToString(GridViewRoom.GetFocusedRowCellValue("Roomcode")) Then
                    GridViewSt.DeleteRow(GridViewSt.FocusedRowHandle)
                Else
                    GridViewSt.MoveNext()
                End If
            Next

            ' The room row is deleted only after its dependants, then CalAmount and CalTax run
            ' again on the remaining rows. Any error along the way is reported and the rest of the
            ' steps are skipped.
            GridViewRoom.DeleteRow(GridViewRoom.FocusedRowHandle)
            CalAmount()
            CalTax()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Like the room grid, the deposit grid takes keystrokes directly while it has focus.
    ''' </summary>
    Private Sub GridViewRecvDiposit_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewRecvDiposit.GotFocus
        Me.KeyPreview = False
    End Sub

    ''' <summary>
    ''' Turns form-level key preview back on when focus leaves the deposit grid.
    ''' </summary>
    Private Sub GridViewRecvDiposit_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewRecvDiposit.LostFocus
        Me.KeyPreview = True

    End Sub

End Class
