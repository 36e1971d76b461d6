' Searches the Logbook table by a date range, by a user name prefix or by an item prefix, and
' shows the matching rows in a grid ordered by day and then item. The radio buttons pick the mode
' and show either the two date pickers or the single text box. SeekData builds the query for the
' checked mode and binds the filled table to the grid. Double-clicking a row stores its Item value
' in the shared myFormParameterStrA and closes the form, so the caller can read the choice.
Imports System.Data.OleDb
Public Class Frm_seeklogbook

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Returns to date mode with both dates set to today, so a search right after a reset covers
    ''' only today's rows.
    ''' </summary>
    Private Sub ClearText()
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Focus()
        Me.TxtBeginday.DateTime = Date.Now
        Me.TxtEndday.DateTime = Date.Now
        Me.LabelBegin.Visible = True
        Me.LabelEnd.Visible = True
        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        Me.TxtSeek.Visible = False
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' RadioButton1 reacts on Click while the other two react on CheckedChanged; each handler shows
    ''' only the inputs that its mode reads in SeekData.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Me.LabelBegin.Visible = True
        Me.LabelEnd.Visible = True
        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        Me.TxtSeek.Visible = False
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Me.LabelBegin.Visible = False
        Me.LabelEnd.Visible = False
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.TxtSeek.Visible = True
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Me.LabelBegin.Visible = False
        Me.LabelEnd.Visible = False
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.TxtSeek.Visible = True
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    Private Sub SeekData()
        Dim myCmdLogbook As OleDbDataAdapter
        Dim myDtsLogbook As DataSet = Nothing
        Dim mySqlSeek As String = Nothing
        ' Date mode puts the values formatted by SeekDate straight into the SQL text and binds no
        ' parameter; Between includes both end days.
        If RadioButton1.Checked = True Then
            mySqlSeek = "Select * From Logbook  Where Logday Between  " + SeekDate(Me.TxtBeginday.DateTime) + " And " + SeekDate(Me.TxtEndday.DateTime) + " Order By Logday,Item"
        End If
        If RadioButton2.Checked = True Then
            ' The ? is a positional OleDb placeholder that is filled after the adapter is created.
            mySqlSeek = "Select * From Logbook Where Username Like ? Order By  Logday,Item"
        End If
        If RadioButton3.Checked = True Then
            mySqlSeek = "Select * From Logbook  Where Item Like ? Order By  Logday,Item"
        End If
        Try
            ' 1. Open Connection 
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                myDtsLogbook.Clear()
                myConn.Close()
            End If
            myConn.Open()
            ' 2. Create Command Adapter
            myCmdLogbook = New OleDbDataAdapter(mySqlSeek, myConn)
            ' For the text "ab" the bound value is "ab%", so Like matches values that begin with
            ' "ab"; an empty box binds "%" alone.
            If RadioButton2.Checked = True Or RadioButton3.Checked = True Then
                myCmdLogbook.SelectCommand.Parameters.AddWithValue("?", Me.TxtSeek.Text + "%")
            End If
            ' 3. Dataset Command Adapter----->Dataset
            myDtsLogbook = New DataSet
            ' The table is named "Logbook" so the grid binding on the next step can find it by
            ' that name.
            myCmdLogbook.Fill(myDtsLogbook, "Logbook")
            ' 4. Dataset Command Adapter----->Grid
            Me.GridControl.DataSource = myDtsLogbook.Tables("Logbook")
            ' 5. Close Connection
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Dim myItemValue As Object = Me.GridView.GetFocusedRowCellValue("Item")
        ' When no cell value comes back, the form stays open and the shared value is left as it
        ' was.
        If myItemValue Is Nothing Then
            Exit Sub
        End If
        myFormParameterStrA = myItemValue.ToString
        Me.Close()
    End Sub

    Private Sub Frm_seeklogbook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared first so the caller sees an empty string if the form closes without a row being
        ' picked.
        myFormParameterStrA = ""
        ClearText()
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward, Up moves it back, F4 resets, F7 searches and F9 closes.
    ''' </summary>
    Private Sub Frm_seeklogbook_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F4 Then
                ClearText()
            End If
            If e.KeyCode = Keys.F7 Then
                SeekData()
            End If
            If e.KeyCode = Keys.F9 Then
                Me.Close()
            End If
        End If
    End Sub
    Private Sub Frm_seeklogbook_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks Enter as handled, since KeyDown has already turned it into a Tab.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub
End Class
