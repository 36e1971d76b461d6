' Provides a search dialog over the Openhead table. The user can find records by date range, by
' person-name prefix or by document-number prefix, then pick one. The radio buttons choose the
' mode and decide which inputs are visible. SeekData builds the matching query, fills a new
' DataSet and binds its View_open table to the grid. Double-clicking a row writes that row's Docno
' to myFormParameterStrA and closes the form, so the caller reads that field after the dialog
' closes; it stays "" if nothing was picked. When mySeekauto is "Y", the date search runs as soon
' as the form loads.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Public Class Frm_seekopen
#Region "ToolStripClear_Click"
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
#End Region
#Region "ClearText"
    Private Sub ClearText()
        ' Checking RadioButton1 in code raises CheckedChanged on whichever button it unchecks, and
        ' those handlers hide the date fields. The visibility lines below run afterwards and show
        ' them again, so they must stay after this line.
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtBeginday.DateTime = Now
        TxtEndday.DateTime = Now
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
#End Region
#Region "ToolStripExit_Click"
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
#End Region
#Region "RadioButton1_Click"
    ''' <summary>
    ''' This handles Click, which fires only on a user click, so ClearText repeats these settings
    ''' itself when it checks this button in code.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
#End Region
#Region "RadioButton2_CheckedChanged"
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
#End Region
#Region "RadioButton3_CheckedChanged"
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
#End Region
#Region "BtnSeek_Click"
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub
#End Region
#Region "SeekData"
    Private Sub SeekData()
        Dim myAdapter As OleDbDataAdapter
        Dim DataSet1 As DataSet = Nothing
        Dim StrSql As String = Nothing
        Dim StrParam As String = Nothing
        ' The date range is written into the SQL text through SeekDate, while the two prefix modes
        ' pass TxtSeek as a parameter.
        If RadioButton1.Checked = True Then
            StrSql = "Select * From Openhead  Where Days Between  " & _
            SeekDate(TxtBeginday.DateTime) & " And " & _
            SeekDate(TxtEndday.DateTime) & " Order By Docno"
        End If
        If RadioButton2.Checked = True Then
            StrSql = "Select * From Openhead  Where Personname Like ? Order By Days,Docno"
            ' Appending % turns LIKE into a prefix match: typing "AB" gives "AB%", which matches
            ' every value starting with AB.
            StrParam = TxtSeek.Text & "%"
        End If
        If RadioButton3.Checked = True Then
            StrSql = "Select * From Openhead  Where Docno Like ? Order By Days,Docno"
            StrParam = TxtSeek.Text & "%"
        End If
        Try
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                DataSet1.Clear()
                myConn.Close()
            End If
            myConn.Open()
            myAdapter = New OleDbDataAdapter(StrSql, myConn)
            If StrParam IsNot Nothing Then
                ' OleDb binds ? placeholders by position, so this one value fills the single ? in
                ' the prefix queries. The date query has no placeholder, so a parameter is added
                ' only when StrParam was set.
                myAdapter.SelectCommand.Parameters.AddWithValue("?", StrParam)
            End If
            DataSet1 = New DataSet
            ' Each search fills a fresh DataSet, so the grid shows only the latest results.
            myAdapter.Fill(DataSet1, "View_open")
            GridControl.DataSource = DataSet1.Tables("View_open")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region
#Region "GridView_DoubleClick"
    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Dim CellValue As Object = GridView.GetFocusedRowCellValue("Docno")
        ' With no Docno value to return, the form stays open and the shared field keeps the "" set
        ' on load.
        If CellValue Is Nothing Then
            Exit Sub
        End If
        myFormParameterStrA = CellValue.ToString
        Me.Close()
    End Sub
#End Region
#Region "Frm_seekopen_Load"
    Private Sub Frm_seekopen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        myFormParameterStrA = ""
        Call ClearText()
        If mySeekauto = "Y" Then
            Call SeekData()
        End If
    End Sub
#End Region
#Region "Frm_seekopen_KeyDown"
    Private Sub Frm_seekopen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward as Tab would, and Up moves back with Shift+Tab. F4
        ' clears, F7 searches and F9 closes, matching the toolbar actions.
        If (e.KeyCode = Keys.Enter) Then
            SendKeys.SendWait("{Tab}")
        End If
        If (e.KeyCode = Keys.Down) Then
            SendKeys.SendWait("{Tab}")
        End If
        If (e.KeyCode = Keys.Up) Then
            SendKeys.SendWait("+{Tab}")
        End If
        If (e.KeyCode = Keys.F4) Then
            Call ClearText()
        End If
        If (e.KeyCode = Keys.F7) Then
            Call SeekData()
        End If
        If (e.KeyCode = Keys.F9) Then
            Me.Close()
        End If
    End Sub
#End Region
#Region "Frm_seekopen_KeyPress"
    Private Sub Frm_seekopen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is marked handled here because KeyDown has already turned it into a Tab, so the
        ' focused control does not get the key as well.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
#End Region
End Class
