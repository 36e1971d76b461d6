' Handles the lookups and logging for moving a sale's room from one room code to another. A sale
' number, typed in or picked in a lookup dialog, is loaded from Salehead, and its Saledetail rows
' are bound to the grid. Picking a grid row fills the "before" room boxes, and the room lookup
' dialog fills the "after" boxes from Roomcode. Both lookups share myModule.myConn: each one
' closes it, resets its connection string, reopens it and closes it again. SaveLog writes to
' Programlog on that same connection inside a transaction the caller supplies.
Partial Public Class Frm_roomtrans
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one Programlog row with the literal event code "SA" and the current document number,
    ''' date, time, event text and user code. OleDb binds "?" by position, so the AddWithValue calls
    ''' must stay in the column order of the insert. Tr must be the transaction open on myConn, or
    ''' the command cannot run under it.
    ''' </summary>
    Private Sub SaveLog(ByVal mEvent As String, ByVal Tr As OleDb.OleDbTransaction)
        Dim CmdTmp As New OleDb.OleDbCommand
        Dim mSlip As String = "SA"
        Dim strSql As String
        strSql = "Insert Into Programlog(Systemevent,Refdoc,Days,Times,Eventdata,Usercode)"
        strSql = strSql & " Values ('" & mSlip & "',"
        strSql = strSql & "?,"
        strSql = strSql & "?,"
        strSql = strSql & "?,"
        strSql = strSql & "?,"
        strSql = strSql & "?)"
        With CmdTmp
            .CommandType = CommandType.Text
            .CommandText = strSql
            .Parameters.AddWithValue("?", Me.TxtDocno.Text)
            .Parameters.AddWithValue("?", CheckDate(Date.Now))
            .Parameters.AddWithValue("?", Timenow())
            .Parameters.AddWithValue("?", mEvent)
            .Parameters.AddWithValue("?", myUserCode)
            .Connection = myConn
            .Transaction = Tr
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' F2, F6 and F9 in the grid act as shortcuts to add, clear and close.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.F2 Then Me.AddData()
        If e.KeyCode = Keys.F6 Then Me.ClearText()
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub

    ''' <summary>
    ''' Leaving the document box reloads that sale; an empty box returns at once without a query.
    ''' </summary>
    Private Sub TxtRoomtypecode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ShowSale(Me.TxtDocno.Text)
    End Sub

    Private Sub BtnSeekRoomtype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekSale.Click
        Dim SeekMember As New Frm_seeksale
        SeekMember.Location = New Point(159, 101)
        ' The dialog is modal, so the shared myFormParameterStrA is read only after it closes.
        SeekMember.ShowDialog(Me)
        ShowSale(myModule.myFormParameterStrA)
        Me.TxtDocno.Focus()
    End Sub

    Private Sub ShowSale(ByVal SeekCode As String)
        Dim CmdTmp As New OleDb.OleDbCommand
        Dim ConnTmp As OleDb.OleDbConnection
        Dim strSql As String
        Dim Rs As OleDb.OleDbDataReader
        Dim adapter As OleDb.OleDbDataAdapter
        Dim set1 As DataSet
        Try
            ' An empty code skips all database work and leaves the form unchanged.
            If SeekCode.Length = 0 Then Return
            ConnTmp = myModule.myConn
            ' The shared connection is reset to myStrConn and reopened on every lookup.
            If ConnTmp.State = ConnectionState.Open Then ConnTmp.Close()
            ConnTmp.ConnectionString = myStrConn
            ConnTmp.Open()
            ConnTmp = Nothing

            strSql = "Select * From Salehead Where Docno=?"
            With CmdTmp
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Parameters.AddWithValue("?", SeekCode)
                .Connection = myModule.myConn
                Rs = .ExecuteReader
            End With
            ' Read is called before HasRows, so when a row exists the reader is already on the
            ' first match.
            Rs.Read()
            If Rs.HasRows Then
                Me.TxtDocno.Text = Rs.Item("Docno")
                ' The connection is closed before the fill; OleDbDataAdapter.Fill opens a closed
                ' connection itself and closes it again afterwards.
                myConn.Close()
                Rs.Close()
                strSql = "Select * From Saledetail  Where Docno=?"
                adapter = New System.Data.OleDb.OleDbDataAdapter(strSql, myConn)
                adapter.SelectCommand.Parameters.AddWithValue("?", SeekCode)
                set1 = New DataSet()
                adapter.Fill(set1, "Saledetail")
                ' The grid shows every Saledetail line of the sale; if the header is missing, the
                ' grid keeps its old data.
                Me.GridControl.DataSource = set1.Tables("Saledetail")
            End If
            Rs.Close()
            myConn.Close()
        Catch ex As Exception
            ' Any failure shows the exception text in a message box and closes the shared
            ' connection.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' Copies the focused row's room code and type into the "before" boxes, the same as
        ' BtnAddroom.
        Me.TxtRoomBefore.Text = Me.GridView.GetFocusedRowCellValue("Roomcode")
        Me.TxtRoomBeforedes.Text = Me.GridView.GetFocusedRowCellValue("Roomtypedes")
    End Sub

    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddroom.Click
        Me.TxtRoomBefore.Text = Me.GridView.GetFocusedRowCellValue("Roomcode")
        Me.TxtRoomBeforedes.Text = Me.GridView.GetFocusedRowCellValue("Roomtypedes")
    End Sub

    Private Sub BtnSeekroom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekroom.Click
        Dim SeekMember As New Frm_seekroomcode
        SeekMember.Location = New Point(159, 101)
        SeekMember.ShowDialog(Me)
        ShowRoomcode(myModule.myFormParameterStrA)
        Me.TxtRoomAfter.Focus()
    End Sub

    ''' <summary>
    ''' Works like ShowSale, but looks up one room and fills the "after" boxes; with no match they
    ''' keep their old text.
    ''' </summary>
    Private Sub ShowRoomcode(ByVal SeekCode As String)
        Dim CmdTmp As New OleDb.OleDbCommand
        Dim ConnTmp As OleDb.OleDbConnection
        Dim strSql As String
        Dim Rs As OleDb.OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Return
            ConnTmp = myModule.myConn
            If ConnTmp.State = ConnectionState.Open Then ConnTmp.Close()
            ConnTmp.ConnectionString = myStrConn
            ConnTmp.Open()
            ConnTmp = Nothing

            strSql = "Select * From Roomcode Where Roomcode=?"
            With CmdTmp
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Parameters.AddWithValue("?", SeekCode)
                .Connection = myModule.myConn
                Rs = .ExecuteReader
            End With
            Rs.Read()
            If Rs.HasRows Then
                Me.TxtRoomAfter.Text = Rs.Item("Roomcode")
                Me.TxtRoomAfterdes.Text = Rs.Item("Roomtypedes")
                myConn.Close()
            End If
            Rs.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

End Class
