' Fills the focused grid row and the person text boxes from database lookups, and routes the save
' button to adding or editing. Each picker button opens a modal search form, then reads the chosen
' value back from the shared myFormParameterStrA. It queries through the shared myConn, copies the
' first matching record into the focused row, and then recalculates cost and amount. Every lookup
' closes myConn and reopens it with myStrConn, so it discards whatever state the connection had
' before.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Controls
Imports System.Data.OleDb
Partial Public Class Frm_openstroom
    Inherits System.Windows.Forms.Form

#Region " Handle "
    Private Sub RepositoryItemButtonEdit2_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick
        Dim myFrm = New Frm_seekstcode
        myFrm.Location = New Point(159, 101)
        myFrm.ShowDialog(Me)
        ' The details are looked up before the code itself is written to the Stcode cell. An empty
        ' result from the picker changes nothing in the row.
        ShowStcode(myFormParameterStrA)
        If myFormParameterStrA.Length > 0 Then
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), myFormParameterStrA)
        End If
        ' Turning KeyPreview off stops keystrokes from passing through the form before they reach
        ' the focused control.
        Me.KeyPreview = False
    End Sub
    Private Sub ShowStcode(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim sql As String
        Dim dr As OleDbDataReader
        Try
            ' An empty code returns before the connection is touched.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' The connection is closed first because OleDb will not accept a new
                ' ConnectionString on an open connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' A new code is loaded only with its Stitem 1 record. ShowStcount later switches the
            ' row to another Stitem.
            sql = "Select * From View_stcode Where Stcode=? And Stitem=1"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                ' OleDb binds "?" markers by position, so the order of the parameters matters and
                ' their names do not.
                .Parameters.AddWithValue("@Stcode", SeekCode)
                dr = .ExecuteReader
            End With
            ' Only the first matching record is used. If nothing matches, the row is left as it
            ' was.
            dr.Read()
            If dr.HasRows Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), dr("Stdes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), dr("Stitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), dr("Stcount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), dr("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), dr("Costtype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), dr("Stcut"))
                ' Quan is reset to 1, so Cutquan equals Stcut. For example, a Stcut of 2.5 gives a
                ' Cutquan of 2.5.
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), dr("Stcut") * 1.0)
                myConn.Close()
                ' The totals are recalculated only after a match, once every copied cell is in
                ' place.
                CalCost()
                CalAmount()
            Else
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    Private Sub RepositoryItemButtonEdit5_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit5.ButtonClick
        ' A Stitem can only be picked for a row that already has a product code.
        If GridView.GetFocusedRowCellValue("Stcode") <> "" Then
            Dim myForm = New Frm_seekstcount
            myForm.Location = New Drawing.Point(159, 101)
            myForm.LabelStcode.Text = GridView.GetFocusedRowCellValue("Stcode")
            myForm.LabelStdes.Text = GridView.GetFocusedRowCellValue("Stdes")
            myForm.ShowDialog(Me)
            ' The picker's result is both the lookup key for the item and the value written to
            ' Stitem afterwards.
            ShowStcount(myFormParameterStrA)
            If myFormParameterStrA.Length > 0 Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), myFormParameterStrA)
            End If
        Else
            MessageBox.Show("ไม่มีการป้อนรหัสินค้า โปรดตรวจสอบ ! ", "Message" _
                            , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Me.KeyPreview = False
    End Sub
    Private Sub ShowStcount(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim sql, Strcode As String
        Dim dr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The code comes from the focused row, so the lookup matches that product together
            ' with the chosen item.
            Strcode = GridView.GetFocusedRowCellValue("Stcode")
            sql = "Select * From View_stcode Where Stcode =?"
            sql &= " And Stitem =?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Parameters.AddWithValue("@Stcode", Strcode)
                ' The picked text is converted to a number. Text that cannot be converted throws
                ' here, and the handler below shows the error.
                .Parameters.AddWithValue("@Stitem", CDbl(myFormParameterStrA))
                dr = .ExecuteReader()
            End With
            dr.Read()
            If dr.HasRows Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), dr("Stitem"))
                ' Stcount is filled from the Usecount column, not from Stcount.
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), dr("Usecount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), dr("Stcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), dr("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), dr("Costtype"))
                ' Cutquan keeps the row's current quantity. For example, a Stcut of 2.5 with a
                ' Quan of 4 gives 10.
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), dr("Stcut") * GridView.GetFocusedRowCellValue("Quan"))
                myConn.Close()
                CalCost()
                CalAmount()
            Else
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        ' Leaving an empty box triggers no lookup.
        If TxtPersoncode.Text.Length > 0 Then
            ShowPersoncode(TxtPersoncode.Text)
        End If
    End Sub
    Private Sub Btnperson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnperson.Click
        Dim myFrm = New Frm_seekpersoncode
        myFrm.Location = New Point(159, 101)
        myFrm.ShowDialog(Me)
        ' If the picker is closed without a choice, ShowPersoncode returns at once.
        ShowPersoncode(myFormParameterStrA)
    End Sub
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim sql As String
        Dim dr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sql = "Select * From Personcode Where Personcode=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
                dr = .ExecuteReader()
            End With
            dr.Read()
            ' When nothing matches, the typed code stays in the box and the name box is left as it
            ' was.
            If dr.HasRows Then
                TxtPersoncode.Text = dr("Personcode")
                TxtPersonname.Text = dr("Personname")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    Private Sub ToolStripAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub SaveData()
        ' Saving stops only when both the add and the edit permissions are off.
        If Not mCanadd And Not mCanedit Then Exit Sub
        ' ChkMode reads the form caption. "A" means add, and any other result edits the current
        ' record.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub
#End Region
End Class
