' Looks up a sale by document number, showing its header fields and binding its detail rows to the
' grid, and copies room fields from the focused grid row into the room text boxes. It also
' proposes the next folio and tax document numbers from the Docno counter row, and writes audit
' rows to Programlog inside a transaction the caller supplies. ShowSale, Rundoc and RunBilldoc
' each close and reopen the shared myConn with myStrConn, which ends any reader or transaction
' still open on it. ShowSale stores mTaxtype, which RunBilldoc later reads to choose which counter
' pair to use.
Imports DevExpress.Utils
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports System.Math
Partial Public Class Frm_roommove
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one Programlog row with event code "SA", the document number currently in TxtDocno,
    ''' today's date, the time, the given event text and myUserCode. The command runs on myConn
    ''' inside Tr, so the caller must open that transaction on myConn first and commit or roll it
    ''' back afterwards.
    ''' </summary>
    Private Sub SaveLog(ByVal mEvent As String, ByVal Tr As OleDb.OleDbTransaction)
        '------------------------------------------------------------------------------
        Dim mySql As String
        Dim cmd As New OleDb.OleDbCommand
        '------------------------------------------------------------------------------
        Dim mSysevent As String = "SA"
        mySql = "Insert Into Programlog(Systemevent,Refdoc,Days,Times,Eventdata,Usercode)"
        ' OleDb binds "?" placeholders by position, so the AddWithValue calls below must keep the
        ' order of this column list whatever their names say.
        mySql = mySql & " Values (?,?,?,?,?,?)"
        '------------------------------------------------------------------------------
        With cmd
            .CommandType = CommandType.Text
            .CommandText = mySql
            .Parameters.AddWithValue("@Systemevent", mSysevent)
            .Parameters.AddWithValue("@Refdoc", TxtDocno.Text)
            .Parameters.AddWithValue("@Days", CheckDate(Date.Now))
            .Parameters.AddWithValue("@Times", Timenow())
            .Parameters.AddWithValue("@Eventdata", mEvent)
            .Parameters.AddWithValue("@Usercode", myUserCode)
            .Connection = myConn
            .Transaction = Tr
            .ExecuteNonQuery()
        End With
        '------------------------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts while the grid has focus: F2 adds, F6 clears and F9 closes the form. Each
    ''' key matches only one of the three independent checks.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.F2 Then
            AddData()
        End If
        If e.KeyCode = Keys.F6 Then
            Call ClearText()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Despite its name this handles TxtDocno.Leave, so leaving the document box reloads the sale.
    ''' An empty box changes nothing because ShowSale returns early on a zero-length code.
    ''' </summary>
    Private Sub TxtRoomtypecode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        Call ShowSale(TxtDocno.Text)
    End Sub
    Private Sub BtnSeekRoomtype_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekSale.Click
        Dim f As New Frm_seeksale
        f.Location = New Point(159, 101)
        f.ShowDialog(Me)
        ' The search form is modal, and its choice is read back from myFormParameterStrA after it
        ' closes. If that string is empty, ShowSale returns without touching the form.
        Call ShowSale(myFormParameterStrA)
        TxtDocno.Focus()
    End Sub
    Private Sub ShowSale(ByVal SeekCode As String)
        '-----------------------------------------------------------------------------------
        Dim sql As String
        Dim cmd As New OleDb.OleDbCommand
        '------------------------------------------------------------------------------
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            '------------------------------------------------------------------------------
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------------------------------------------------------------------------
            sql = "Select * From Salehead Where Docno=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Parameters.AddWithValue("@Docno", SeekCode)
                .Connection = myConn
            End With
            Dim rsbook As OleDb.OleDbDataReader
            rsbook = cmd.ExecuteReader()
            '------------------------------------------------------------------------------
            rsbook.Read()
            If rsbook.HasRows Then
                TxtDocno.Text = rsbook!Docno
                mTaxtype = rsbook!Taxtype
                ' The connection is closed before the fill. Da.Fill opens a closed connection
                ' itself and closes it again when done.
                myConn.Close()
                '------------------------------------------------------------------------------
                rsbook.Close()
                sql = "Select * From Saledetail  Where Docno=?"
                Dim Da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sql, myConn)
                Da.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                Dim Ds As DataSet = New DataSet
                Da.Fill(Ds, "Saledetail")
                ' The grid is rebound only when a header matches. On no match the rows of the
                ' previously loaded sale stay visible.
                GridControl.DataSource = Ds.Tables("Saledetail")
            End If
            ' Both the match and no-match paths reach here. Closing an already closed reader or
            ' connection again does nothing.
            rsbook.Close()
            myConn.Close()
            '------------------------------------------------------------------------------
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        '------------------------------------------------------------------------------ 
    End Sub
    ''' <summary>
    ''' Copies Roomcode and Roomtypedes from the focused row of whatever table ShowSale last bound.
    ''' </summary>
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        '------------------------------------------------------------------------------ 
        Dim View As DevExpress.XtraGrid.Views.Base.ColumnView = GridView
        TxtRoomcode.Text = View.GetFocusedRowCellValue("Roomcode")
        TxtRoomtypedes.Text = View.GetFocusedRowCellValue("Roomtypedes")
        '------------------------------------------------------------------------------ 
    End Sub
    ''' <summary>
    ''' BtnAddroom repeats the double-click behaviour, so both paths fill the same two boxes.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddroom.Click
        Dim View As DevExpress.XtraGrid.Views.Base.ColumnView = GridView
        TxtRoomcode.Text = View.GetFocusedRowCellValue("Roomcode")
        TxtRoomtypedes.Text = View.GetFocusedRowCellValue("Roomtypedes")
    End Sub
    Private Sub BtnAutorun_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' The flag is set before Rundoc runs, so it is "Y" even when myRunDoc is "N" and Rundoc
        ' leaves TxtDocrun unchanged.
        mChkrundoc = "Y"
        Call Rundoc()
        TxtDocrun.Focus()
    End Sub
    Private Sub Rundoc()
        '------------------------------------------------------------------------------
        Dim sql As String
        Dim cmd As New OleDb.OleDbCommand
        '------------------------------------------------------------------------------
        If myRunDoc = "N" Then
            Exit Sub
        End If
        Try
            '------------------------------------------------------------------------------
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------------------------------------------------------------------------
            sql = "Select * From Docno"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
            End With
            Dim rsbook As OleDb.OleDbDataReader
            rsbook = cmd.ExecuteReader()
            '------------------------------------------------------------------------------
            rsbook.Read()
            If rsbook.HasRows Then
                ' The proposal is the Foliodocref prefix followed by RunDigit of the stored
                ' counter plus one. For example, a stored Foliodocrun of 41 yields the prefix plus
                ' RunDigit(42). The counter is only read here, not written back.
                TxtDocrun.Text = rsbook!Foliodocref & RunDigit(rsbook!Foliodocrun + 1)
            End If
            myConn.Close()
            '------------------------------------------------------------------------------
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub BtnRuntax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRuntax.Click
        Call RunBilldoc()
        TxtTaxdoc.Focus()
    End Sub

    ''' <summary>
    ''' Builds the next tax document number from the Docno counter row. It follows the same
    ''' connection and early-exit pattern as Rundoc.
    ''' </summary>
    Private Sub RunBilldoc()
        '------------------------------------------------------------------------------
        Dim sql As String
        Dim cmd As New OleDb.OleDbCommand
        '------------------------------------------------------------------------------
        If myRunDoc = "N" Then
            Exit Sub
        End If
        Try
            '------------------------------------------------------------------------------
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------------------------------------------------------------------------
            sql = "Select * From Docno"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
            End With
            Dim rsbook As OleDb.OleDbDataReader
            rsbook = cmd.ExecuteReader()
            '------------------------------------------------------------------------------
            rsbook.Read()
            If rsbook.HasRows Then
                ' mTaxtype comes from the last sale header that ShowSale loaded. "3" selects the
                ' Tempdocref/Tempdocrun pair, and any other value uses Taxdocref/Taxdocrun. For
                ' example, a Taxdocrun of 7 gives the Taxdocref prefix plus RunDigit(8).
                If mTaxtype = "3" Then
                    TxtTaxdoc.Text = rsbook!Tempdocref & RunDigit(rsbook!Tempdocrun + 1)
                Else
                    TxtTaxdoc.Text = rsbook!Taxdocref & RunDigit(rsbook!Taxdocrun + 1)
                End If
            End If
            myConn.Close()
            '------------------------------------------------------------------------------
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

End Class
