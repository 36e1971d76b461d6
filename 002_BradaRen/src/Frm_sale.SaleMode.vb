' Prepares the sale form's toolbar and room grid for sale mode, writes audit rows to Programlog
' inside a transaction supplied by the caller, and sends both the edit and out toolbar clicks to
' EditData. SwitchSaleMode sets the shared mySaleMode flag.
Imports System.Data.OleDb
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    Private Sub SwitchSaleMode()
        ' The mode flag is set to "A" before the controls are toggled. Only edit and document
        ' search stay visible.
        mySaleMode = "A"
        ToolStripAdd.Visible = False
        ToolStripEdit.Visible = True
        ToolStripOUT.Visible = False
        ToolStripDel.Visible = False
        ToolStripCancel.Visible = False
        BtnSeekDoc.Visible = True
        ' Fixed coordinates place the document search button at 239,8, whatever its designer
        ' position.
        BtnSeekDoc.Location = New Point(239, 8)
        BtnAutorun.Visible = False
        ' All three flags are set on both room columns, so their cells can neither be edited nor
        ' take focus.
        Roomcode.OptionsColumn.AllowEdit = False
        Roomcode.OptionsColumn.AllowFocus = False
        Roomcode.OptionsColumn.ReadOnly = True
        Roomtypedes.OptionsColumn.AllowEdit = False
        Roomtypedes.OptionsColumn.AllowFocus = False
        Roomtypedes.OptionsColumn.ReadOnly = True
    End Sub
    Private Sub SaveLog(ByVal mEvent As String, ByVal Tr As OleDbTransaction)
        Dim mCommand As New OleDbCommand
        Dim mSystem As String = "SA"
        Dim mStr As String
        ' Systemevent, Days and Times are built into the SQL as literals. The other three values
        ' use ? placeholders.
        mStr = "Insert Into Programlog(Systemevent,Refdoc,Days,Times,Eventdata,Usercode)"
        mStr = mStr & " Values ('" & mSystem & "',"
        mStr = mStr & "?,"
        mStr = mStr & "'" & CheckDate(Date.Now) & "',"
        mStr = mStr & "'" & Timenow() & "',"
        mStr = mStr & "?,"
        mStr = mStr & "?)"
        With mCommand
            .CommandType = CommandType.Text
            .CommandText = mStr
            ' OleDb binds parameters by position, not name, so these calls must keep the
            ' placeholder order: Refdoc, Eventdata, Usercode. A null event or user code is stored
            ' as an empty string.
            .Parameters.AddWithValue("@Refdoc", TxtDocno.Text)
            .Parameters.AddWithValue("@Eventdata", If(mEvent, ""))
            .Parameters.AddWithValue("@Usercode", If(myUserCode, ""))
            .Connection = myConn
            ' Because the command runs on myConn in the caller's transaction Tr, the log row
            ' commits or rolls back with the caller's work.
            .Transaction = Tr
            .ExecuteNonQuery()
        End With
    End Sub
    Private Sub ToolStripEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripEdit.Click
        EditData()
    End Sub
    ''' <summary>
    ''' Shares EditData with the edit button, although SwitchSaleMode hides this button.
    ''' </summary>
    Private Sub ToolStripOUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripOUT.Click
        EditData()
    End Sub
End Class
