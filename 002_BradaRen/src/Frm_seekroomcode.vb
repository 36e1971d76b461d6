' A room-code lookup dialog: three combo boxes filter by room type, floor and building, and a text
' box matches either room name or room code. Any filter change or search key runs SeekData, which
' fills the grid from the Roomcode table. A double-click on a grid row writes that room's code to
' the shared myFormParameterStrA before closing, which is how a caller gets the pick. ShowCombo
' and SeekData both use the shared myConn, closing and reopening it each time.
Imports System.Data.OleDb

Public Class Frm_seekroomcode
    ''' <summary>
    ''' Gate read by SeekData: ClearText sets it False while ShowCombo sets each SelectedIndex,
    ''' since those changes fire the SelectedIndexChanged handlers and would otherwise run one
    ''' search per combo.
    ''' </summary>
    Dim mChkLoop As Boolean = True

    Private Sub Frm_seekroomcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward and Up moves it back. F4 clears, F7 searches and F9
        ' closes, matching the toolstrip and button actions.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_seekroomcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Marks the Enter character handled, since KeyDown has already turned Enter into a
            ' Tab.
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        mChkLoop = False
        ShowCombo()
        mChkLoop = True
        ' Resets the shared result, so closing without a double-click leaves it empty for the
        ' caller.
        myFormParameterStrA = ""
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    Private Sub ShowCombo()
        Dim mCommand As New OleDbCommand
        Dim mSQL As String
        Dim mReader As OleDbDataReader

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Each of the three lists gets a catch-all first entry, then one "code=description"
            ' item per row, and is set to index 0. An empty table leaves its combo with no items
            ' and no selection.
            mSQL = "Select * From Roomtypecode Order by Roomtypecode"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                mReader = .ExecuteReader()
            End With
            ComboRoomtypecode.Items.Clear()
            If mReader.HasRows Then
                ComboRoomtypecode.Items.Add("ทั้งหมด")
                Do While mReader.Read()
                    ComboRoomtypecode.Items.Add(mReader("Roomtypecode") + "=" + mReader("Roomtypedes"))
                Loop
                ComboRoomtypecode.SelectedIndex = 0
            End If
            mReader.Close()

            mSQL = "Select * From Floorcode Order by Floorcode "
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                mReader = .ExecuteReader()
            End With
            ComboFloorcode.Items.Clear()
            If mReader.HasRows Then
                ComboFloorcode.Items.Add("ทั้งหมด")
                Do While mReader.Read()
                    ComboFloorcode.Items.Add(mReader("Floorcode") + "=" + mReader("Floordes"))
                Loop
                ComboFloorcode.SelectedIndex = 0
            End If
            mReader.Close()

            mSQL = "Select * From Buildcode Order by Buildcode "
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                mReader = .ExecuteReader()
            End With
            ComboBuildcode.Items.Clear()
            If mReader.HasRows Then
                ComboBuildcode.Items.Add("ทั้งหมด")
                Do While mReader.Read()
                    ComboBuildcode.Items.Add(mReader("Buildcode") + "=" + mReader("Builddes"))
                Loop
                ComboBuildcode.SelectedIndex = 0
            End If
            mReader.Close()

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Function GetRoomtypecode() As String
        Dim mCode As String = ComboRoomtypecode.Text
        ' Scans downward from the second-to-last character, so the last hit is the leftmost "=".
        ' For example, "A1=Deluxe" finds "=" at position 3 and yields "A1". Text with no "=" stays
        ' whole, and a final-character "=" is not seen.
        For i As Integer = ComboRoomtypecode.Text.Length - 1 To 1 Step -1
            If Mid(ComboRoomtypecode.Text, i, 1) = "=" Then mCode = Mid(ComboRoomtypecode.Text, 1, i - 1)
        Next
        ' Index 0 is the catch-all entry, and its empty code turns into a lone "%" filter in
        ' SeekData.
        If ComboRoomtypecode.SelectedIndex = 0 Then Return "" Else Return mCode
    End Function

    Function GetFloorcode() As String
        ' Same leftmost "=" split as GetRoomtypecode, applied to the floor list.
        Dim mCode As String = ComboFloorcode.Text
        For i As Integer = ComboFloorcode.Text.Length - 1 To 1 Step -1
            If Mid(ComboFloorcode.Text, i, 1) = "=" Then mCode = Mid(ComboFloorcode.Text, 1, i - 1)
        Next
        If ComboFloorcode.SelectedIndex = 0 Then Return "" Else Return mCode
    End Function

    Function GetBuildcode() As String
        ' Same leftmost "=" split as GetRoomtypecode, applied to the building list.
        Dim mCode As String = ComboBuildcode.Text
        For i As Integer = ComboBuildcode.Text.Length - 1 To 1 Step -1
            If Mid(ComboBuildcode.Text, i, 1) = "=" Then mCode = Mid(ComboBuildcode.Text, 1, i - 1)
        Next
        If ComboBuildcode.SelectedIndex = 0 Then Return "" Else Return mCode
    End Function

    Private Sub BtnSeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Sub SeekData()
        Try
            ' Skips searches fired by combo changes while ClearText is repopulating the lists.
            If Not mChkLoop Then Exit Sub

            Dim mRoomtype, mFloor, mBuild As String

            mRoomtype = GetRoomtypecode()
            mFloor = GetFloorcode()
            mBuild = GetBuildcode()

            Dim mSQL As String = Nothing

            ' RadioButton1 matches the text against Roomname and RadioButton2 against Roomcode.
            ' The three code filters are the same in both queries.
            If RadioButton1.Checked = True Then
                mSQL = "Select * From Roomcode Where Roomname Like ? "


                mSQL = mSQL & "And Roomtypecode Like ? "
                mSQL = mSQL & "And Floorcode Like ? "
                mSQL = mSQL & "And Buildcode Like ? "

                mSQL = mSQL & "Order By Roomcode"
            End If

            If RadioButton2.Checked = True Then
                mSQL = "Select * From Roomcode Where Roomcode Like ? "


                mSQL = mSQL & "And Roomtypecode Like ? "
                mSQL = mSQL & "And Floorcode Like ? "
                mSQL = mSQL & "And Buildcode Like ? "

                mSQL = mSQL & "Order By Roomcode"
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                '
                Dim mDataAdapter As OleDbDataAdapter
                Dim mDataSet As DataSet

                ' OleDb binds "?" placeholders by position and ignores the parameter names, so the
                ' four AddWithValue calls must stay in the same order as the "?" marks. For
                ' example, search text "10" with only floor "F2" chosen gives "%10%", "%", "F2%"
                ' and "%".
                mDataAdapter = New OleDbDataAdapter(mSQL, myConn)
                ' The search text is wrapped in "%" on both sides for a contains match. The code
                ' filters get only a trailing "%", so they work as prefix matches.
                mDataAdapter.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
                mDataAdapter.SelectCommand.Parameters.AddWithValue("@Roomtype", mRoomtype & "%")
                mDataAdapter.SelectCommand.Parameters.AddWithValue("@Floor", mFloor & "%")
                mDataAdapter.SelectCommand.Parameters.AddWithValue("@Build", mBuild & "%")
                mDataSet = New DataSet
                mDataAdapter.Fill(mDataSet, "Roomcode")

                ' Binds the grid to the freshly filled table, so each search replaces the previous
                ' result set.
                GridControl.DataSource = mDataSet.Tables("Roomcode")
                .Close()
            End With

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub Frm_seekroomcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClearText()
        ' Runs a search at once only when the shared mySeekauto flag is "Y". Otherwise the grid
        ' stays empty until the user searches.
        If mySeekauto = "Y" Then SeekData()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' Reads the Roomcode column of the focused row. With no focused row the value is Nothing
        ' and the form stays open.
        Dim mValue As Object = GridView.GetFocusedRowCellValue("Roomcode")
        If mValue Is Nothing Then Exit Sub
        myFormParameterStrA = mValue.ToString
        Me.Close()
    End Sub

    Private Sub ComboStgroupcode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SeekData()
    End Sub

    Private Sub ComboRoomtypecode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboRoomtypecode.SelectedIndexChanged
        SeekData()
    End Sub

    Private Sub ComboRoommodelcode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SeekData()
    End Sub

    Private Sub ComboFloorcode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboFloorcode.SelectedIndexChanged
        SeekData()
    End Sub

    Private Sub ComboBuildcode_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBuildcode.SelectedIndexChanged
        SeekData()
    End Sub
End Class
