' Searches the Guestmsg table and lets the user pick one message's Item value for the calling
' form. The radio buttons choose the mode: a date range on Msgday, or a prefix match on Username,
' Item or Refdoc. SeekData builds and runs the query and binds the result to the grid. A
' double-click stores the chosen Item in the shared myFormParameterStrA and closes the form. On
' load, a search runs at once when mySeekauto is "Y".
Imports System.Data.OleDb
Public Class Frm_seekguestmsg

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to date-range mode with today as both bounds. The Clear button, F4 and form
    ''' load all use it.
    ''' </summary>
    Private Sub ClearText()
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The first button re-shows the date inputs when clicked. The other three hide them, and show
    ''' the text box, whenever they become checked.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    ''' <summary>
    ''' mySeekText stays Nothing only in date mode. That decides whether a parameter is attached
    ''' below.
    ''' </summary>
    Private Sub SeekData()
        Dim mySql As String
        Dim mySeekText As String = Nothing
        Dim myAdapter As OleDbDataAdapter
        Dim myData As DataSet
        If RadioButton1.Checked = True Then
            ' In date mode the two dates are written into the SQL text through SeekDate, rather
            ' than passed as a parameter.
            mySql = "Select * From Guestmsg  Where Msgday Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " Order By Msgday,Item"
        End If
        If RadioButton2.Checked = True Then
            mySql = "Select * From Guestmsg Where Username Like ? Order By Msgday,Item"
            ' The trailing % makes this a prefix match: typing "Ann" finds "Anna" but not
            ' "Joanne".
            mySeekText = TxtSeek.Text & "%"
        End If
        If RadioButton3.Checked = True Then
            mySql = "Select * From Guestmsg  Where Item Like ? Order By Msgday,Item"
            mySeekText = TxtSeek.Text & "%"
        End If
        If RadioButton4.Checked = True Then
            mySql = "Select * From Guestmsg  Where Refdoc Like ? Order By Msgday,Item"
            mySeekText = TxtSeek.Text & "%"
        End If
        Try
            ' Each search opens a fresh connection from the shared connection string.
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                myData.Clear()
                myConn.Close()
            End If
            myConn.Open()
            myAdapter = New OleDbDataAdapter(mySql, myConn)
            If mySeekText IsNot Nothing Then
                ' OleDb binds ? markers by position, so the name given here does not matter. Each
                ' query has one marker.
                myAdapter.SelectCommand.Parameters.AddWithValue("?", mySeekText)
            End If
            myData = New DataSet
            ' The table name used here must match the one read back on the next line for grid
            ' binding.
            myAdapter.Fill(myData, "Guestmsg")
            GridControl.DataSource = myData.Tables("Guestmsg")
            myConn.Close()
        Catch ex As Exception
            ' If opening or filling fails, the exception text is shown and the grid keeps its
            ' previous contents.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' Returns Nothing when no row is focused. In that case the form stays open and nothing is
        ' returned.
        Dim myItemValue As Object = GridView.GetFocusedRowCellValue("Item")
        If myItemValue Is Nothing Then Exit Sub
        myFormParameterStrA = myItemValue.ToString
        Me.Close()
    End Sub

    Private Sub Frm_seekguestmsg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared first, so the caller reads an empty string if the form closes without a
        ' selection.
        myFormParameterStrA = ""
        ClearText()
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    Private Sub Frm_seekguestmsg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down move focus to the next control, and Up moves back with Shift+Tab.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F7 Then
            SeekData()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_seekguestmsg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab. Marking the carriage return as handled
        ' keeps it from also reaching the focused control as a typed character.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
End Class
