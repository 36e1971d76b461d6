' Lists the tables or views of the current database in a grid and lets the user pick one by
' double-clicking a row. The chosen TABLE_NAME is written to the shared myFormParameterStrA and
' the form closes, so the caller reads the result after this form has closed. When myDatabasetype
' is "0", the list comes from schema helpers over a Jet connection; otherwise it comes from
' sp_tables run on the shared myConn.
Imports System.Data.OleDb

Public Class Frm_seektb

#Region "Form Evnent"
    Private Sub Frm_seektb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Cleared on load so that the caller sees an empty value unless a row is double-clicked.
        myFormParameterStrA = ""

        '___ Defind data tips in form
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")

    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Only "0" takes the Access path; any other value is treated as a SQL source.
        If myDatabasetype = "0" Then
            Call SeekAccessTable()
        Else
            Call SeekSQLTable()
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    Private Sub SeekAccessTable()

        Try

            Dim Tb As DataTable

            If RadioButton1.Checked Then
                ' RadioButton1 chooses tables; otherwise views are listed. Both calls build a Jet
                ' connection string from the myAccData path.
                Tb = myModule.GetSchemaTable("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + myAccData)

            Else
                Tb = myModule.GetSchemaView("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + myAccData)

            End If

            GridControl.DataSource = Tb

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub SeekSQLTable()

        Dim SQL As String
        If RadioButton1.Checked = True Then
            ' The doubled quotes produce @table_type="'TABLE'", the quoted list form that
            ' sp_tables expects.
            SQL = "EXEC sp_tables @table_type=""'TABLE'"""
        Else
            SQL = "EXEC sp_tables @table_type=""'VIEW'"""
        End If


        Try
            With myConn
                ' The connection is closed first because ConnectionString can only be changed
                ' while the connection is closed.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim adap As OleDbDataAdapter
            Dim Ds As DataSet

            adap = New OleDbDataAdapter(SQL, myConn)

            Ds = New DataSet
            adap.Fill(Ds, "Showdata")

            'grid Table
            Me.GridControl.DataSource = Ds.Tables("Showdata")
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub Frm_seektb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F6 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    
    Private Sub ClearText()
        RadioButton1.Checked = True
    End Sub

#End Region

#Region "Control Event"
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' If the focused row yields Nothing, the form stays open and the parameter keeps its
        ' value.
        Dim cellValue As Object = GridView.GetFocusedRowCellValue("TABLE_NAME")
        If cellValue Is Nothing Then
            Exit Sub
        End If
        myFormParameterStrA = cellValue.ToString
        Me.Close()
    End Sub
#End Region

    Private Sub Frm_seektb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        'Make the Beep sound without this code
        If e.KeyChar = Chr(Keys.Return) Then
            ' Marking Enter as handled stops the beep, since KeyDown has already turned Enter into
            ' Tab.
            e.Handled = True
        End If

    End Sub

End Class
