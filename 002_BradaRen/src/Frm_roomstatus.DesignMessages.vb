' Builds report data for the tab selected on the room-status form and opens it in the Stimulsoft
' report designer; it also runs the guest-message tab. DesignReport reopens the shared connection
' myConn from mystrconn and fills a DataSet for the current tab. Some tabs use one query; others
' build the rows one at a time from per-room or per-room-type queries. It then loads an .mrt
' template from myReportPath, sets header variables and opens the designer. SeekGuestMsg fills the
' message grid that GridViewMessage_Click and BtnAdjmsg_Click read from, and every method closes
' myConn when it finishes.
Imports System.Data.OleDb

Partial Public Class Frm_roomstatus
    Inherits System.Windows.Forms.Form

#Region "Ondemand Methord"
    ''' <summary>
    ''' Runs only the block whose tab index matches TabControl.SelectedIndex (0 to 3). Any other
    ''' index just opens and closes the connection. An exception in any block is shown in a message
    ''' box, and the Finally block always restores the cursor and closes the connection.
    ''' </summary>
    Private Sub DesignReport()
        Dim sqlstr As String
        Dim mycomm As New OleDbCommand
        Dim myAdapter As OleDbDataAdapter
        Dim mySet As DataSet
        Dim I As Integer
        Dim Reportpart As String
        Dim Report As New Stimulsoft.Report.StiReport
        Dim rowcount As Integer
        Dim myReader As OleDbDataReader
        Dim guestDocno As String


        Try
            Cursor.Current = Cursors.WaitCursor

            ' The connection is closed before ConnectionString is assigned because an
            ' OleDbConnection does not allow its connection string to change while it is open.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = mystrconn
                .Open()
            End With

            If TabControl.SelectedIndex = 0 Then
                ' Docno='Blank' is meant to match no document, so the fill gives an empty
                ' View_saleguest table that has the view's columns. Its rows are then added one
                ' room at a time below.
                sqlstr = "Select Roomcode,Docno,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel,IDcard,PassportNo,VisaNo,Carregno,Beginday,Endday,"
                sqlstr = sqlstr & "Totalpax,Totalall,Totalrsv,Totaldiposit,Totalpay,Totalremain From View_saleguest Where Docno='Blank'"
                myAdapter = New OleDbDataAdapter(sqlstr, myConn)
                mySet = New DataSet
                mySet.Clear()
                myAdapter.Fill(mySet, "View_saleguest")

                'Get Roomcode
                sqlstr = "Select * From Roomcode Order By Roomcode"
                With mycomm
                    .CommandType = CommandType.Text
                    .CommandText = sqlstr
                    .Connection = myConn
                    myReader = .ExecuteReader
                End With
                Dim myroom(900) As String
                I = 0
                While myReader.Read
                    myroom(I) = myReader("Roomcode")
                    I += 1
                End While
                myReader.Close()
                Dim myRow As DataRow
                Dim myTable As DataTable
                myTable = mySet.Tables("View_saleguest")
                ' For each room, looks for an in-house sale (Salestatus 'I') whose Beginday to
                ' Endday range covers the chart date. The date is inlined as text from SeekDate,
                ' while Roomcode goes through the positional ? parameter, which OleDb binds by
                ' order and not by name.
                For rowcount = 0 To I - 1
                    sqlstr = "Select * From View_sale Where " & SeekDate(Me.TxtDaychart.DateTime)
                    sqlstr = sqlstr & " Between Beginday And Endday And Roomcode=?"
                    sqlstr = sqlstr & " And Salestatus = 'I'"
                    With mycomm
                        .CommandType = CommandType.Text
                        .CommandText = sqlstr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomcode", myroom(rowcount))
                        myReader = .ExecuteReader
                    End With
                    ' Only the first matching sale is copied. A room with no covering sale gets no
                    ' row at all, so the report lists only rooms that are occupied on that day.
                    myReader.Read()
                    If myReader.HasRows Then
                        myRow = myTable.NewRow
                        myRow("Roomcode") = myroom(rowcount)
                        guestDocno = myReader("Docno")
                        myRow("Docno") = guestDocno
                        myRow("Beginday") = myReader("Beginday")
                        myRow("Endday") = myReader("Endday")
                        myRow("Totalpax") = myReader("Totalpax")
                        myRow("Totalall") = myReader("Totalall")
                        myRow("Totalrsv") = myReader("Totalrsv")
                        myRow("Totaldiposit") = myReader("Totaldiposit")
                        myRow("Totalpay") = myReader("Totalpay")
                        myRow("Totalremain") = myReader("Totalremain")
                        ' The reader is closed before mycomm runs again, because the next
                        ' ExecuteReader uses the same connection.
                        myReader.Close()
                        ' Guest details are looked up by both document and room. If no guest row
                        ' exists, the guest columns stay DBNull but the room row is still added.
                        sqlstr = "Select * From Saleguestname Where Docno=? And Roomcode=?"
                        With mycomm
                            .CommandType = CommandType.Text
                            .CommandText = sqlstr
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Docno", guestDocno)
                            .Parameters.AddWithValue("@Roomcode", myroom(rowcount))
                            myReader = .ExecuteReader
                        End With
                        myReader.Read()
                        If myReader.HasRows Then
                            myRow("Guesttitle") = myReader("Guesttitle")
                            myRow("Guestname") = myReader("Guestname")
                            myRow("Guestaddr1") = myReader("Guestaddr1")
                            myRow("Guestaddr2") = myReader("Guestaddr2")
                            myRow("Guesttel") = myReader("Guesttel")
                            myRow("IDCard") = myReader("IDCard")
                            myRow("PassportNo") = myReader("PassportNo")
                            myRow("VisaNo") = myReader("VisaNo")
                            myRow("Carregno") = myReader("Carregno")
                        End If
                        myTable.Rows.Add(myRow)
                    End If
                    ' Closes whichever reader is still open: the sale reader when no sale matched,
                    ' or the guest-name reader after the row was added.
                    myReader.Close()
                Next

                ' Each report block follows the same order: load the template, compile it, set the
                ' named variables, register the DataSet, then open the designer with Design.
                Reportpart = myReportPath & "\Rep_roomstatusbyday.mrt"
                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                Report.Load(Reportpart)
                Report.Compile()
                Report("Companyname") = myCompanyName
                Report("ShowCondition") = "ประจำวันที่   " & TxtDaychart.Text
                Report("Printname") = myUsername
                Report.RegData(mySet)
                Report.Design()
            End If

            If TabControl.SelectedIndex = 1 Then
                ' Reservation headers whose Beginday falls in the selected range, inclusive at
                ' both ends through Between. The dates are inlined as literals from SeekDate.
                sqlstr = "Select * From RSVhead "
                sqlstr = sqlstr & " Where Beginday Between " & SeekDate(TxtBeginday.DateTime) & " And " & _
                SeekDate(TxtEndday.DateTime) & " "
                sqlstr = sqlstr & " Order By Docno"


                myAdapter = New OleDbDataAdapter(sqlstr, myConn)
                mySet = New DataSet

                myAdapter.Fill(mySet, "RSVhead")

                Reportpart = myReportPath & "\Rep_rsvbyday.mrt"
                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                Report.Load(Reportpart)
                Report.Compile()
                Report("Companyname") = myCompanyName
                Report("ShowCondition") = "ตั้งแต่วันที่   " & TxtBeginday.Text & "  ถึงวันที่ : " & TxtEndday.Text & " "
                Report("Printname") = myUsername
                Report.RegData(mySet)
                Report.Design()
            End If
            If TabControl.SelectedIndex = 2 Then
                '------------Report Saleguest---------------------

                sqlstr = "Select Roomtypecode,Roomtypedes,Roomtypedes as Days,Totalnight as Totalall,Totalnight as Totalrsv,Totalnight as Totalin,"
                ' Aliases give the empty Rep_roomstatus table its columns: Days takes its type
                ' from Roomtypedes, and each Total column takes its type from Totalnight. The
                ' Docno value is meant to match nothing, so the table starts empty.
                sqlstr = sqlstr & "Totalnight as Totalnouse , Totalnight as Totalremain"
                sqlstr = sqlstr & " From View_sale Where Docno='99BLANK99' "
                myAdapter = New OleDbDataAdapter(sqlstr, myConn)
                mySet = New DataSet()
                mySet.Clear()
                myAdapter.Fill(mySet, "Rep_roomstatus")

                'Select Roomtypecode
                sqlstr = "Select * From Roomtypecode Order By Roomtypecode"
                With mycomm
                    .CommandType = CommandType.Text
                    .CommandText = sqlstr
                    .Connection = myConn
                    myReader = .ExecuteReader
                End With

                Dim typecodes(100) As String
                Dim typedescs(100) As String
                I = 0
                While myReader.Read
                    typecodes(I) = myReader("Roomtypecode")
                    typedescs(I) = myReader("Roomtypedes")
                    I += 1
                End While
                myReader.Close()

                Dim myRow As DataRow
                Dim mDate As Date
                Dim mGAll, mGNouse, mGRSV, mGIn As Integer
                mDate = TxtBeginday.DateTime
                ' Walks each day from the begin date through the end date inclusive, because the
                ' loop runs while the date is earlier than end+1. For example, a begin date of the
                ' 1st and an end date of the 3rd gives three days, each adding one row per room
                ' type. A begin date after the end date adds no rows.
                Do While mDate.Date < DateAdd(DateInterval.Day, 1, TxtEndday.DateTime.Date)
                For rowcount = 0 To I - 1
                    ' The counters are reset for each type on each day, so a failed or empty
                    ' lookup cannot carry over the previous type's figure.
                    mGAll = 0
                    mGIn = 0
                    mGNouse = 0
                    mGRSV = 0

                    ' The room count per type (GAll) and the not-in-use count (GNouse) do not
                    ' depend on mDate, so each day repeats the same two figures.
                    sqlstr = "Select Count(*) As GAll From Roomcode Where Roomtypecode =?"
                    With mycomm
                        .CommandType = CommandType.Text
                        .CommandText = sqlstr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomtypecode", CStr(typecodes(rowcount)))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If Not IsDBNull(myReader("GAll")) Then
                        mGAll = myReader("GAll")
                    Else
                        mGAll = 0
                    End If
                    myReader.Close()

                    sqlstr = "Select Count(*) As GNouse From Roomcode Where Roomtypecode =? "
                    sqlstr = sqlstr & "And Roomstatus='NOU'"
                    With mycomm
                        .CommandType = CommandType.Text
                        .CommandText = sqlstr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomtypecode", CStr(typecodes(rowcount)))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If Not IsDBNull(myReader("GNouse")) Then
                        mGNouse = myReader("GNouse")
                    Else
                        mGNouse = 0
                    End If
                    myReader.Close()

                    'Get Total RSV
                    sqlstr = "Select Sum(Roomquan) As GRSV From View_rsv Where " & SeekDate(mDate)
                    sqlstr = sqlstr & " Between Beginday And Endday And Rsvstatus = 'R' And " & SeekDate(mDate) & " <> Endday "
                    sqlstr = sqlstr & "And Roomtypecode =?"
                    With mycomm
                        .CommandType = CommandType.Text
                        .CommandText = sqlstr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomtypecode", CStr(typecodes(rowcount)))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If Not IsDBNull(myReader("GRSV")) Then
                        mGRSV = myReader("GRSV")
                    Else
                        mGRSV = 0
                    End If
                    myReader.Close()

                    'Select Get Total Roomin
                    sqlstr = "Select Count(*) As GIN From View_sale Where " & SeekDate(mDate)
                    sqlstr = sqlstr & " Between Beginday And Endday And Salestatus = 'I' And " & SeekDate(mDate) & " <> Endday "
                    sqlstr = sqlstr & "And Roomtypecode =?"
                    With mycomm
                        .CommandType = CommandType.Text
                        .CommandText = sqlstr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomtypecode", CStr(typecodes(rowcount)))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If Not IsDBNull(myReader("GIN")) Then
                        mGIn = myReader("GIN")
                    Else
                        mGIn = 0
                    End If
                    myReader.Close()
                    myRow = mySet.Tables("Rep_roomstatus").NewRow
                    ' Days is stored as dd/MM/yyyy text, not as a date, so the report sees a
                    ' string.
                    myRow("Days") = Format(mDate, "dd/MM/yyyy")
                    myRow("Roomtypecode") = CStr(typecodes(rowcount))
                    myRow("Roomtypedes") = CStr(typedescs(rowcount))
                    myRow("Totalall") = mGAll
                    myRow("Totalnouse") = mGNouse
                    myRow("Totalrsv") = mGRSV
                    myRow("Totalin") = mGIn
                    ' Remaining rooms = all - not in use - reserved - in house. For example, 20 -
                    ' 2 - 5 - 8 = 5. Nothing stops the result from going negative when bookings
                    ' exceed the rooms.
                    myRow("Totalremain") = mGAll - mGNouse - mGRSV - mGIn
                    mySet.Tables("Rep_roomstatus").Rows.Add(myRow)
                Next
                mDate = DateAdd(DateInterval.Day, 1, mDate)
                Loop
                Reportpart = myReportPath & "\Rep_roomremainbytype.mrt"
                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                Report.Load(Reportpart)
                Report.Compile()
                Report("Companyname") = myCompanyName
                Report("ShowCondition") = "ตั้งแต่วันที่   " & TxtBeginday.Text & "     ถึงวันที่   " & TxtEndday.Text
                Report("Printname") = myUsername
                Report.RegData(mySet)
                Report.Design()
            End If
            If TabControl.SelectedIndex = 3 Then
                Cursor.Current = Cursors.WaitCursor
                ' The connection is closed and reopened here, even though the start of the method
                ' already opened it.
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = mystrconn
                    .Open()
                End With
                '------------Report GuestMsg-------------------
                sqlstr = "Select * From Guestmsg "
                sqlstr = sqlstr & "Where Msgday =" & SeekDate(TxtDaymsg.DateTime) & " "
                sqlstr = sqlstr & "Order By Roomcode"

                myAdapter = New OleDbDataAdapter(sqlstr, myConn)
                mySet = New DataSet

                myAdapter.Fill(mySet, "Guestmsg")

                Reportpart = myReportPath & "\Rep_guestmsg.mrt"
                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                Report.Load(Reportpart)
                Report.Compile()
                Report("Companyname") = myCompanyName
                ' This template also receives the company's contact details, and it takes its date
                ' line through "Condition" rather than "ShowCondition".
                Report("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
                Report("CompanyTel") = myCompanyTel
                Report("CompanyFax") = myCompanyFax
                Report("CompanyMail") = myCompanyEmail
                Report("CompanyWeb") = myCompanyWeb
                Report("Printname") = myUsername
                Report("Condition") = "ประจำวันที่ : " & TxtDaymsg.Text & " "
                Report.RegData(mySet)
                Report.Design()
            End If
            ' The connection is closed here on success and again in Finally. A second Close on an
            ' already closed OleDbConnection does nothing.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub
#End Region


#Region "Guest Message"
    ''' <summary>
    ''' Runs the message query again with the current date and status filter. This is also how the
    ''' grid shows a status changed by BtnAdjmsg.
    ''' </summary>
    Private Sub BtnCalmessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalmessage.Click
        SeekGuestMsg()
    End Sub

    Private Sub SeekGuestMsg()
        ' The detail labels are cleared first so the previous selection's text does not stay
        ' beside a newly loaded list.
        LabelMsg1.Text = ""
        LabelMsg2.Text = ""
        LabelMsg3.Text = ""
        LabelMsg4.Text = ""
        LabelMsg5.Text = ""
        LabelMsgUsername.Text = ""
        Dim myadapter As OleDbDataAdapter
        Dim sqlstring As String
        Dim myset As DataSet
        ' The filter depends only on the first character of ComboMsgstatus. "A" selects every
        ' status; any other first character, such as "Y", becomes the Msgstatus value.
        If Mid(ComboMsgstatus.Text, 1, 1) = "A" Then
            sqlstring = "Select * From Guestmsg  " _
                & "Where Msgday=" & SeekDate(TxtDaymsg.DateTime) & " "
            sqlstring += "Order By Roomcode"
        Else
            sqlstring = "Select * From Guestmsg  " _
                & "Where Msgday=" & SeekDate(TxtDaymsg.DateTime) & " And " _
                & "Msgstatus = ? Order By Roomcode"
        End If
        Try
            ' A new connection object replaces the shared myConn that the other methods also use.
            ' The State check that follows is therefore made on a connection that has not yet been
            ' opened.
            myConn = New OleDbConnection(mystrconn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            myadapter = New OleDbDataAdapter(sqlstring, myConn)
            ' The parameter is added under the same test that put the ? placeholder into the SQL,
            ' so the parameter count always matches the placeholders.
            If Mid(ComboMsgstatus.Text, 1, 1) <> "A" Then
                myadapter.SelectCommand.Parameters.AddWithValue("@Msgstatus", Mid(ComboMsgstatus.Text, 1, 1))
            End If
            myset = New DataSet
            myadapter.Fill(myset, "Guestmsg")
            ' The grid is bound to a disconnected table, so database changes appear only after
            ' this method runs again.
            Me.GridControlMessage.DataSource = myset.Tables("Guestmsg")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridViewMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewMessage.Click
        ' Convert.ToString turns a DBNull cell into an empty string, so a message with fewer than
        ' five lines leaves the other labels blank.
        LabelMsg1.Text = Convert.ToString(Me.GridViewMessage.GetFocusedRowCellValue("Msg1"))
        LabelMsg2.Text = Convert.ToString(Me.GridViewMessage.GetFocusedRowCellValue("Msg2"))
        LabelMsg3.Text = Convert.ToString(Me.GridViewMessage.GetFocusedRowCellValue("Msg3"))
        LabelMsg4.Text = Convert.ToString(Me.GridViewMessage.GetFocusedRowCellValue("Msg4"))
        LabelMsg5.Text = Convert.ToString(Me.GridViewMessage.GetFocusedRowCellValue("Msg5"))

        LabelMsgUsername.Text = "ผู้บันทึก : " & Me.GridViewMessage.GetFocusedRowCellValue("Username")
    End Sub

    ''' <summary>
    ''' Flips the focused message's status: "Y" becomes "N", and any other value, including "N" or
    ''' empty, becomes "Y". With no rows in the grid nothing happens. The grid is not reloaded
    ''' afterwards, so it shows the old status until BtnCalmessage is pressed.
    ''' </summary>
    Private Sub BtnAdjmsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjmsg.Click
        Dim mytrans As OleDbTransaction
        Dim myComma As New OleDbCommand
        If Me.GridViewMessage.RowCount = 0 Then
            Exit Sub
        End If
        Dim itm As Integer
        ' The Item value of the focused row identifies the record to update, and it is inlined
        ' into the UPDATE as a number.
        itm = Me.GridViewMessage.GetFocusedRowCellValue("Item")
        Dim oldmsgstatus, newmsgstatus, sqlstring As String
        oldmsgstatus = Me.GridViewMessage.GetFocusedRowCellValue("Msgstatus")
        If oldmsgstatus = "Y" Then
            newmsgstatus = "N"
        Else
            newmsgstatus = "Y"
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = mystrconn
                .Open()
            End With

            ' The single UPDATE runs inside a ReadCommitted transaction and is committed only
            ' after ExecuteNonQuery succeeds.
            mytrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            sqlstring = "Update Guestmsg Set "
            sqlstring = sqlstring & "Msgstatus='" & newmsgstatus & "' "
            sqlstring = sqlstring & "  Where Item= " & itm & " "
            With myComma
                .CommandType = CommandType.Text
                .CommandText = sqlstring
                .Connection = myConn
                .Transaction = mytrans
                .ExecuteNonQuery()
            End With
            mytrans.Commit()

        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The nested Try is there because mytrans is still Nothing if the failure happened
            ' before BeginTransaction, for example when Open failed. Rollback would then throw,
            ' and that second error is ignored.
            Try
                mytrans.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

End Class
