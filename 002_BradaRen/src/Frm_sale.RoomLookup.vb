' Looks up a room code typed into the room grid and fills the focused grid row with that room's
' type, prices and costs for the current number of nights. It reads the room from the Roomcode
' table and checks remaining availability through FuncCalRoomremain. It then reads its rate from
' View_roomrate for the selected price type and rejects the room if its status is not OCC or if
' CheckDupRoom reports a duplicate. A rejected or unknown room has its row blanked, and in sale
' modes A and O the last row is deleted. The shared connection myConn is reopened for the lookup
' and closed at the end, and the flag mChkLoop is False only while the lookup runs.
Imports System.Data.OleDb

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

#Region "Function&Sub"

    ''' <summary>
    ''' SeekCode is the room code to look up, and the result is written into the focused row of
    ''' GridViewRoom rather than returned.
    ''' </summary>
    Private Sub ShowRoomcode(ByVal SeekCode As String)
        Dim da As New OleDbCommand
        Dim sSql As String
        Dim dr As OleDbDataReader
        Dim lLoopi As Integer
        Dim lCurRec As Integer
        Dim DecCount As Decimal
        Dim mRoomcode As String
        Dim ChkRoomno As Boolean
        Dim mRoomtype As String
        Dim mRoomtoRow As String
        Try
            ' An empty code does nothing; this exit happens before mChkLoop is cleared and before
            ' the connection is touched.
            If SeekCode.Length = 0 Then Exit Sub
            mChkLoop = False
            With myConn
                ' Closing first lets the connection string be reassigned, because Open fails on a
                ' connection that is already open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds "?" placeholders by position, so the parameter names are ignored and the
            ' order of AddWithValue calls must match the order of the placeholders.
            sSql = "Select * From Roomcode Where Roomcode=?"
            With da
                .CommandType = CommandType.Text
                .CommandText = sSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomcode", SeekCode)
                dr = .ExecuteReader
            End With
            ' Read moves to the first row so the fields can be read; HasRows then tells whether
            ' any row matched.
            dr.Read()
            If dr.HasRows Then
                ChkRoomno = True
                mRoomcode = dr("Roomcode")
                mRoomtype = dr("Roomtypecode")
                dr.Close()
                '------------------------
                lCurRec = GridViewRoom.FocusedRowHandle
                GridViewRoom.MoveFirst()
                ' The count starts at 1 and gains 1 for each grid row of the same room type. For
                ' example, with three rows of which two hold this type, the result is 3.
                DecCount = 1
                For lLoopi = 0 To GridViewRoom.RowCount - 1

                    ' Blank type cells become "" so they never match and the comparison never sees
                    ' DBNull.
                    If IsDBNull(GridViewRoom.GetFocusedRowCellValue("Roomtypecode")) = False Then
                        mRoomtoRow = GridViewRoom.GetFocusedRowCellValue("Roomtypecode")
                    Else
                        mRoomtoRow = ""
                    End If

                    If mRoomtype = mRoomtoRow Then DecCount = DecCount + 1
                    GridViewRoom.MoveNext()
                Next
                ' With a single row in the grid, the count is forced back to 1 whatever the loop
                ' counted.
                If GridViewRoom.RowCount = 1 Then DecCount = 1
                ' FuncCalRoomremain gets the type, the count, the room and the reservation
                ' document number, and its Boolean result is stored in ChkRoomno.
                ChkRoomno = FuncCalRoomremain(mRoomtype, DecCount, mRoomcode, TxtRsvdocno.Text)
                ' Focus is restored before the rate lookup, because every later
                ' SetFocusedRowCellValue call writes to the focused row.
                GridViewRoom.FocusedRowHandle = lCurRec
            Else
                dr.Close()
            End If

            ' The same command object is reused. The first reader was closed on both branches
            ' above, so a new reader can be opened on the connection.
            sSql = "Select * From View_roomrate Where Roomcode=?"
            sSql &= " And Pricetype=?"
            With da
                .CommandType = CommandType.Text
                .CommandText = sSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomcode", SeekCode)
                ' Only the first character of the price-type combo text is passed as Pricetype.
                .Parameters.AddWithValue("@Pricetype", Mid(ComboArpricetype.Text, 1, 1))
                dr = .ExecuteReader
            End With
            dr.Read()
            If dr.HasRows Then

                ' Any status other than OCC rejects the room. Only VAC and NOU show a warning; any
                ' other status clears the row without a message.
                If dr("Roomstatus") <> "OCC" Then

                    If dr("Roomstatus") = "VAC" Then
                        MessageBox.Show("ห้องนี้กำลังทำความสะอาดอยู่ไม่สามารถใช้งานได้โปรดตรวจสอบ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If

                    If dr("Roomstatus") = "NOU" Then
                        MessageBox.Show("ห้องนี้ถูกงดใช้งานอยู่ไม่สามารถใช้งานได้โปรดตรวจสอบ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If

                    ' Turning KeyPreview off stops the form from handling keys first while the
                    ' warning is dealt with. The row is then reset to blanks, price type "A", the
                    ' ABF default and zero amounts.
                    Me.KeyPreview = False
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomcode"), "")
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomtypecode"), "")
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomtypedes"), "")
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roompricetype"), "A")
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("ABF"), mSetABF)

                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomprice"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roombfprice"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Price"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Night"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomamount"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Stamount"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Stcostamount"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Saleamount"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomcost"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Bfcost"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Totalpax"), 0)
                    ' In sale modes A and O the last grid row is deleted. In other modes the
                    ' blanked row stays and mChkLoop is set here before the early exit.
                    If myModule.mySaleMode = "A" Or myModule.mySaleMode = "O" Then
                        GridViewRoom.MoveLast()
                        GridViewRoom.DeleteRow(GridViewRoom.FocusedRowHandle)
                    Else
                        mChkLoop = True
                    End If
                    Exit Sub
                End If

                ' The duplicate check runs only after the room has passed the status check.
                If CheckDupRoom() = True Then
                    MessageBox.Show("รหัสห้องซ้ำโปรดตรวจสอบ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.KeyPreview = False
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomcode"), "")
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomtypecode"), "")
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomtypedes"), "")
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roompricetype"), "A")
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("ABF"), mSetABF)

                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomprice"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roombfprice"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Price"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Night"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomamount"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Stamount"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Stcostamount"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Saleamount"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomcost"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Bfcost"), 0.0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Totalpax"), 0)
                    If myModule.mySaleMode = "A" Or myModule.mySaleMode = "O" Then
                        GridViewRoom.MoveLast()
                        GridViewRoom.DeleteRow(GridViewRoom.FocusedRowHandle)
                    End If
                    ' In every mode the flag is set before the early exit, although Finally sets
                    ' it again.
                    mChkLoop = True

                    Exit Sub
                Else

                    ' A valid room copies its code, type, description and price type from the rate
                    ' view into the focused row.
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomcode"), dr("Roomcode"))
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomtypecode"), dr("Roomtypecode"))
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomtypedes"), dr("Roomtypedes"))
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roompricetype"), dr("Pricetype"))
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("ABF"), mSetABF)

                    ' Room and breakfast prices are multiplied by the nights. For example, with
                    ' Roomprice 1000, Roombfprice 200 and 3 nights, the values are 3000 and 600.
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomprice"), dr("Roomprice") * TxtTotalnight.Value)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roombfprice"), dr("Roombfprice") * TxtTotalnight.Value)

                    ' Price is the per-night total without nights. Using the numbers above, Price
                    ' is 1200, and Roomamount and Saleamount are 1200 × 3 = 3600.
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Price"), dr("Roomprice") + dr("Roombfprice"))
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Night"), TxtTotalnight.Value)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomamount"), (dr("Roomprice") + dr("Roombfprice")) * TxtTotalnight.Value)
                    ' Stamount and Stcostamount start at zero for a new room row.
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Stamount"), 0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Stcostamount"), 0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Saleamount"), (dr("Roomprice") + dr("Roombfprice")) * TxtTotalnight.Value)
                    ' Costs scale by the nights in the same way as the prices, from the Roomcost
                    ' and Bfcost fields of the view.
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomcost"), dr("Roomcost") * TxtTotalnight.Value)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Bfcost"), dr("Bfcost") * TxtTotalnight.Value)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Totalpax"), 0)
                End If
            Else

                ' This branch runs when no rate row exists for the room code and price type. That
                ' includes a code missing from Roomcode, whose first lookup found nothing.
                MessageBox.Show("ไม่พบรหัสห้องโปรดตรวจสอบ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.KeyPreview = False
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomcode"), "")
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomtypecode"), "")
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomtypedes"), "")
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roompricetype"), "A")
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("ABF"), mSetABF)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomprice"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roombfprice"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Price"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Night"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomamount"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Stamount"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Stcostamount"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Saleamount"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Roomcost"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Bfcost"), 0.0)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Totalpax"), 0)
                ' Unlike the status branch, this branch does not set mChkLoop before reaching the
                ' common end, so it relies on the line after the If.
                If myModule.mySaleMode = "A" Or myModule.mySaleMode = "O" Then
                    GridViewRoom.MoveLast()
                    GridViewRoom.DeleteRow(GridViewRoom.FocusedRowHandle)
                End If
            End If
            ' The flag is set before CalAmount, so the totals calculation runs with mChkLoop True.
            mChkLoop = True
            ' CalAmount runs only after a valid room is filled or an unknown code is cleared; the
            ' status and duplicate branches exit before it.
            CalAmount()
        Catch ex As Exception
            ' Any error in either query or in the grid updates is reported in a message box
            ' instead of being raised to the caller.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Finally restores the flag and closes the connection on every path after the
            ' empty-code check, including the early exits and errors.
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

#End Region

End Class
