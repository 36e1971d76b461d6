' Deletes and prints the sale document whose number is in TxtDocno, and fills customer and room
' fields on the sale form from lookups. Deletion runs inside one ReadCommitted transaction on the
' shared myConn. It confirms the Salehead row exists, calls RecallStock, sets the linked RSVhead
' status to 'R', deletes that document's rows from several sale tables and its Receivemoney rows
' of type '2' or '3', then logs "D" through SaveLog before committing. Printing confirms the
' header exists, shows Frm_printbill and then logs "P". Lookup dialogs hand their choice back
' through the shared myFormParameterStrA, which each handler reads right after ShowDialog returns.
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.BufferedGraphicsManager
Imports System.Windows.Forms
Imports DevComponents.DotNetBar
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Removes the current sale document and everything tied to it, as a single unit of work that
    ''' either fully commits or is rolled back.
    ''' </summary>
    Private Sub DeleteData()
        ' Any mode other than "N" returns silently, with no message and without touching the
        ' database.
        If mySaleMode <> "N" Then Return
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        ' Answering No ends the method before any connection is opened.
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Return
        Dim mSql As String
        Dim tTrans As OleDbTransaction
        Dim tCmd As New OleDbCommand
        Dim tReader As OleDbDataReader
        ''----Transaction---
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' The connection is closed first because OleDbConnection throws if
                ' ConnectionString is assigned while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every command below, and the RecallStock and SaveLog calls, is given tTrans. OleDb
            ' rejects a command on a connection with a pending transaction unless it carries that
            ' transaction, and sharing it lets all the changes commit or roll back together.
            tTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From Salehead Where Docno=?"
            With tCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = tTrans
                tReader = .ExecuteReader
            End With
            ' Read moves to the first row. HasRows reports whether the query returned any row at
            ' all, whether or not Read succeeded.
            tReader.Read()
            If tReader.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
            ' The reader must be closed before RecallStock runs, because an open DataReader blocks
            ' other commands on the same connection.
            tReader.Close()
            ''===คืนจำนวนของเดิม
            RecallStock(tTrans)
            ''free rsv
            mSql = "Select * From Salehead Where Docno=?"
            ' Salehead is read again after the stock recall so that its Rsvdocno can be used to
            ' release the linked reservation.
            With tCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = tTrans
                tReader = .ExecuteReader
            End With
            tReader.Read()
            If tReader.HasRows Then
                mSql = "Update RSVhead Set Rsvstatus='R' "
                mSql = mSql & " Where Docno=? "
                ' Rsvdocno is copied into a local before the reader closes, because its fields
                ' cannot be read after Close.
                Dim mRsvdocno As String = tReader("Rsvdocno").ToString()
                tReader.Close()
                With tCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", mRsvdocno)
                    .Connection = myConn
                    .Transaction = tTrans
                    .ExecuteNonQuery()
                End With
            End If
            ' Each delete is keyed on the same TxtDocno.Text used in the lookup. A table with no
            ' rows for that number is simply left unchanged.
            mSql = "Delete From  Salehead "
            mSql = mSql & "Where Docno=?"
            With tCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = tTrans
                .ExecuteNonQuery()
            End With
            mSql = "Delete From Saledetail "
            mSql = mSql & "Where Docno=?"
            With tCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = tTrans
                .ExecuteNonQuery()
            End With
            mSql = "Delete From Saleguestname "
            mSql = mSql & "Where Docno=?"
            With tCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = tTrans
                .ExecuteNonQuery()
            End With

            mSql = "Delete From Salestlink "
            mSql = mSql & "Where Docno=?"
            With tCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = tTrans
                .ExecuteNonQuery()
            End With
            ''recv type 2 3
            mSql = "Delete From Receivemoney "
            mSql = mSql & "Where Docno=?"
            ' Only receipts of type '2' or '3' are removed. Other Receivemoney rows with the same
            ' Docno stay in place.
            mSql = mSql & " And (Receivetype='2' Or Receivetype='3')  "
            With tCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = tTrans
                .ExecuteNonQuery()
            End With
            ' The "D" log entry is written inside the transaction, so it persists only if all the
            ' deletes above commit.
            SaveLog("D", tTrans)
            tTrans.Commit()
            ' The form is cleared only after a successful commit. On failure the fields keep
            ' showing the document.
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Any error from Rollback is swallowed by the empty Catch, so the Finally block still
            ' restores the cursor and closes the connection.
            Try
                tTrans.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Checks that the document exists, shows the print dialog, and then records a "P" log entry.
    ''' </summary>
    Private Sub PrintData()
        ' When mCanprint is False nothing happens and no message is shown.
        If mCanprint = False Then Return
        Dim mSql As String
        Dim tTrans As OleDbTransaction
        Dim tCmd As New OleDbCommand
        Dim tReader As OleDbDataReader
        ''----Transaction---
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The trimmed document number is used for the existence check below and stays in the
            ' shared myFormParameterStrA while Frm_printbill is shown.
            myFormParameterStrA = Trim(TxtDocno.Text)
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' This is a read-only check, so it runs without a transaction.
            mSql = "Select * From Salehead Where Docno=?"
            With tCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", myFormParameterStrA)
                .Connection = myConn
                tReader = .ExecuteReader
            End With
            tReader.Read()
            If tReader.HasRows = False Then
                Cursor.Current = Cursors.Default
                tReader.Close()
                myConn.Close()
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการพิมพ์โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
            tReader.Close()
            ' The connection is closed before the modal print form opens, so it is not held open
            ' while the user works in that form.
            myConn.Close()

            Dim iForm As New Frm_printbill
            iForm.Location = New System.Drawing.Point(159, 101)
            iForm.ShowDialog(Me)
            ''From frm_printbill
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The connection is reopened because it was closed before the dialog. This transaction
            ' covers only the "P" log write.
            tTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            SaveLog("P", tTrans)
            tTrans.Commit()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                tTrans.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnSeekSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekSale.Click
        Dim iForm As New Frm_seekpersoncode
        iForm.Location = New System.Drawing.Point(159, 101)
        iForm.ShowDialog(Me)
        ' An empty result leaves TxtSalecode as it was. Focus returns to the field either way.
        If myFormParameterStrA.Length > 0 Then
            TxtSalecode.Text = myFormParameterStrA
        End If
        TxtSalecode.Focus()
    End Sub

    ''' <summary>
    ''' F2 is dispatched by mySaleMode: "I" calls AddData, "O" and "A" call EditData, and "C" calls
    ''' Cancelsale. Any other mode makes F2 do nothing. F4 clears the form, F5 prints and then
    ''' reloads the customer fields, and F9 closes the form.
    ''' </summary>
    Private Sub GridViewRoom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewRoom.KeyDown
        If e.KeyCode = Keys.F2 Then
            If mySaleMode = "I" Then
                AddData()
                Return
            ElseIf mySaleMode = "O" Then
                EditData()
                Return
            ElseIf mySaleMode = "A" Then
                EditData()
                Return
            ElseIf mySaleMode = "C" Then
                Cancelsale()
                Return
            End If
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            PrintData()
            ' After printing, the customer fields are refreshed from TxtArcode, but only while a
            ' document number is present.
            If TxtDocno.Text.Length > 0 Then
                ShowArcode(TxtArcode.Text)
            End If
        End If
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub
    ''' <summary>
    ''' Uses the same key map as the room grid, so the shortcut keys behave the same whichever grid
    ''' has focus.
    ''' </summary>
    Private Sub GridViewRecvDiposit_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewRecvDiposit.KeyDown
        If e.KeyCode = Keys.F2 Then
            If mySaleMode = "I" Then
                AddData()
                Return
            ElseIf mySaleMode = "O" Then
                EditData()
                Return
            ElseIf mySaleMode = "A" Then
                EditData()
                Return
            ElseIf mySaleMode = "C" Then
                Cancelsale()
                Return
            End If
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            PrintData()
            If TxtDocno.Text.Length > 0 Then
                ShowArcode(TxtArcode.Text)
            End If
        End If
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub

    ''' <summary>
    ''' Leaving a non-empty customer code box reloads the customer details. An empty box is ignored.
    ''' </summary>
    Private Sub TxtArcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArcode.Leave
        If TxtArcode.Text.Length > 0 Then
            ShowArcode(TxtArcode.Text)
        End If
    End Sub

    Private Sub BtnSeekAr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekAr.Click
        Dim iForm As New Frm_seekarcode
        iForm.Location = New System.Drawing.Point(159, 101)
        iForm.ShowDialog(Me)
        ' ShowArcode returns at once on an empty code, so a cancelled lookup changes no fields.
        ShowArcode(myFormParameterStrA)
        TxtArcode.Focus()
    End Sub
    ''' <summary>
    ''' Looks up one customer and fills the name, address and email boxes and the price-type combo.
    ''' It then builds the phone and fax boxes from Arphone. An unknown code leaves all fields
    ''' unchanged.
    ''' </summary>
    Private Sub ShowArcode(ByVal SeekCode As String)
        Dim tCmd As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then Return
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim tReaderArcode As OleDbDataReader

            Dim mSql As String = "Select * From Arcode Where Arcode=?"
            With tCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", SeekCode)
                .Connection = myConn
                tReaderArcode = .ExecuteReader
            End With
            tReaderArcode.Read()
            If tReaderArcode.HasRows Then
                TxtArcode.Text = tReaderArcode("Arcode")
                TxtArtitle.Text = tReaderArcode("Artitle")
                TxtArname.Text = tReaderArcode("Arname")
                TxtAraddr1.Text = tReaderArcode("Arcallname")
                TxtAraddr1.Text = tReaderArcode("Araddr1")
                TxtAraddr2.Text = tReaderArcode("Araddr2")
                ' The phone and fax boxes are blanked before being rebuilt, so a customer with no
                ' Arphone rows shows none instead of the previous customer's numbers.
                TxtArtel.Text = ""
                TxtArfax.Text = ""
                TxtAremail.Text = tReaderArcode("Aremail")
                ' The price type is held in a local because the reader is closed before the
                ' Arphone query. It is applied to the combo at the end.
                Dim mArpricetype As String = tReaderArcode("Arpricetype")

                tReaderArcode.Close()

                mSql = "Select * From Arphone Where Arcode=?"
                With tCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Arcode", SeekCode)
                    .Connection = myConn
                    tReaderArcode = .ExecuteReader
                End With
                Dim mTel As String = ""
                Dim mFax As String = ""
                Dim tTelloop As Integer = 0
                Dim tFaxloop As Integer = 0
                ' Rows with Arphonetype "4" go to the fax list and all other rows go to the phone
                ' list. Each list keeps only the first two numbers of its kind, since appending
                ' stops once its counter reaches 3. For example, phone rows 111, 222 with
                ' extension 9, and 333 give ",111,222-9".
                While tReaderArcode.Read
                    If tReaderArcode("Arphonetype") <> "4" Then
                        tTelloop += 1
                        If tTelloop < 3 Then
                            mTel = mTel & "," + tReaderArcode("Arphoneno")
                            If tReaderArcode("Arphoneext").Length <> 0 Then
                                mTel = mTel & "-" & tReaderArcode("Arphoneext")
                            End If
                        End If
                    End If
                    If tReaderArcode("Arphonetype") = "4" Then
                        tFaxloop += 1
                        If tFaxloop < 3 Then
                            mFax = mFax & "," + tReaderArcode("Arphoneno")
                            If tReaderArcode("Arphoneext").Length <> 0 Then
                                mFax = mFax & "-" & tReaderArcode("Arphoneext")
                            End If
                        End If
                    End If
                End While
                If mTel.Length > 0 Then
                    ' Mid from position 2 drops the leading comma, so ",111,222-9" is shown as
                    ' "111,222-9".
                    TxtArtel.Text = Mid(mTel, 2, mTel.Length)
                End If
                If mFax.Length > 0 Then
                    TxtArfax.Text = Mid(mFax, 2, mFax.Length)
                    myConn.Close()
                End If
                tReaderArcode.Close()
                ComboArpricetype.Text = mArpricetype
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs only while mChkLoop is True. A Roomcode change loads the room through ShowRoomcode, and
    ''' a Roompricetype change reloads the rates from View_roomrate. ABF, Night, Price, Roomamount
    ''' and Stamount changes only recalculate totals.
    ''' </summary>
    Private Sub GridViewRoom_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewRoom.CellValueChanged
        If mChkLoop = False Then Return
        Dim tCmd As New OleDbCommand
        If e.Column.Name = "Roomcode" Then
            Dim iRoomcode As String = e.Value
            ShowRoomcode(iRoomcode)
        End If

        If e.Column.Name = "Roompricetype" Then
            ' The room code and ABF flag are taken from the focused row, which is the row being
            ' edited in the grid.
            Dim tRoomcode As String = GridViewRoom.GetFocusedRowCellValue("Roomcode")
            Dim tRoomABF As String = GridViewRoom.GetFocusedRowCellValue("ABF")
            Dim tPricetype As String = e.Value

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim tReader As OleDbDataReader = Nothing
            Dim tSql As String
            Try
            ''Read Roomrate
            tSql = "Select * From View_roomrate Where Roomcode=?"
            tSql = tSql & " And Pricetype=? "
            With tCmd
                .CommandType = CommandType.Text
                .CommandText = tSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomcode", tRoomcode)
                .Parameters.AddWithValue("@Pricetype", tPricetype)
                .Connection = myConn
                tReader = .ExecuteReader
            End With
            tReader.Read()
            If tReader.HasRows Then
                ' View_roomrate gives per-night rates, which are multiplied by TxtTotalnight. For
                ' example, a Roomprice of 1200 over 3 nights sets 3600.
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomprice"), tReader("Roomprice") * TxtTotalnight.Value)
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomcost"), tReader("Roomcost") * TxtTotalnight.Value)

                ' Breakfast price and cost are charged only when ABF is "Y". Otherwise both are
                ' set to 0, so a previously set breakfast charge does not remain.
                If tRoomABF = "Y" Then
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roombfprice"), tReader("Roombfprice") * TxtTotalnight.Value)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Bfcost"), tReader("Bfcost") * TxtTotalnight.Value)
                Else
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roombfprice"), 0)
                    GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Bfcost"), 0)
                End If
                myConn.Close()
                ' CalAmount runs after the new rates are written, so the totals include them.
                CalAmount()
            End If
            Finally
                ' If no rate row matches, the prices keep their old values and CalAmount is not
                ' called. The Finally block still closes the reader and the connection.
                If tReader IsNot Nothing Then tReader.Close()
                myConn.Close()
            End Try

        End If


        ' These columns need no database lookup, only a recalculation of the amounts.
        If e.Column.Name = "ABF" Then
            CalAmount()
        End If
        If e.Column.Name = "Night" Then
            CalAmount()
        End If
        If e.Column.Name = "Price" Then
            CalAmount()
        End If
        If e.Column.Name = "Roomamount" Then
            CalAmount()
        End If
        If e.Column.Name = "Stamount" Then
            CalAmount()
        End If

    End Sub


    ''' <summary>
    ''' The room picker is given the form's begin and end dates. The room code it returns through
    ''' myFormParameterStrA is passed to ShowRoomcode.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit7_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit7.ButtonClick
        Dim iForm As New Frm_seekroomremain
        iForm.Location = New System.Drawing.Point(159, 101)
        iForm.TxtBeginday.DateTime = TxtBeginday.DateTime
        iForm.TxtEndday.DateTime = TxtEndday.DateTime
        iForm.ShowDialog(Me)
        ShowRoomcode(myFormParameterStrA)
    End Sub

End Class
