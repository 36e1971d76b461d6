Imports System.IO
Imports System.Management
Imports Microsoft.VisualBasic.FileIO
''' <summary>
''' Runs the login dialog for the BradaRen.NET main form. On load it fills the user list from the
''' Personcode table, shows the serial number, CPU speed and memory, and derives the expected
''' activation key from the serial. Btnlogin_Click first checks that the Roomcode row count is
''' within myRoommax and then hands off to Chkpass, which TxtKey_Leave also calls. Chkpass checks
''' the password and, when myActivate is "Y", the activation key. On success it writes the
''' activation file, stores the working date and loads company settings into shared globals through
''' SetCompany, then closes the form. The shared myConn is closed and reopened around each query.
''' </summary>
Public Class Frm_login
    ''' <summary>
    ''' Failed-attempt counter. It starts at 1 and each failure adds one, so the check mCount &gt; 3
    ''' closes the form on the third failure.
    ''' </summary>
    Private mCount As Integer = 1
    ''' <summary>
    ''' Expected activation key, computed once from the serial number by GetActivatekey during Load
    ''' and compared as text with TxtKey.
    ''' </summary>
    Private mActivatekey As String = ""
    ''' <summary>
    ''' Gives the form keyboard navigation: Enter and Down move focus forward, Up moves it back with
    ''' Shift+Tab, and F9 closes the form. F2 is consumed and does nothing.
    ''' </summary>
    Private Sub Frm_login_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
            Exit Sub
        End If

        If e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
            Exit Sub
        End If

        If e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
            Exit Sub
        End If

        If e.KeyCode = Keys.F2 Then
            Exit Sub
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Marks the carriage-return character as handled, so Enter only moves focus (see KeyDown) and
    ''' is not also delivered as a keystroke.
    ''' </summary>
    Private Sub Frm_login_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Command As New OleDb.OleDbCommand
        Dim xStr As String
        Dim Reader As OleDb.OleDbDataReader

        ToolTip.SetToolTip(Me.Btnlogin, "ตกลง")
        ' An empty myFormParameterStrA means no successful login. Only the success paths of
        ' Chkpass fill it with "code - name".
        myFormParameterStrA = ""
        LabelShowSN.Text = ""
        LabelShowID.Text = ""
        TxtKey.Text = ""

        If myVersion = "SS" Then
            LabelShowID.Text = "[ NHTSS : " + LabelShowID.Text + " ]"
        End If

        If myVersion = "SN" Then
            LabelShowID.Text = "[ NHTSN : " + LabelShowID.Text + " ]"
        End If

        ' The serial must be in LabelShowSN before GetActivatekey runs, because the key is
        ' computed from that label's text.
        LabelShowSN.Text = Trim(mySN)
        GetActivatekey()

        ' The serial, ID and key fields are shown only when activation is required. When they are
        ' hidden, TxtKey stays empty and Chkpass never checks it.
        If myActivate = "Y" Then
            LabelSN.Visible = True
            LabelID.Visible = True
            LabelShowSN.Visible = True
            LabelShowID.Visible = True
            LabelKey.Visible = True
            TxtKey.Visible = True
        Else
            LabelSN.Visible = False
            LabelID.Visible = False
            LabelShowSN.Visible = False
            LabelShowID.Visible = False
            LabelKey.Visible = False
            TxtKey.Visible = False
        End If

        Try
            With myConn
                ' Closing first lets the shared connection be reused whatever state an earlier
                ' method left it in.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            xStr = "Select * From Personcode Where Prguser='Y' Order By Personcode"
            With Command
                .CommandType = CommandType.Text
                .CommandText = xStr
                .Connection = myConn
                Reader = .ExecuteReader
            End With

            ' Each user appears as "code : name". Chkpass relies on this format and splits the
            ' selected text at the colon to recover the code.
            If Reader.HasRows Then
                Do While Reader.Read = True
                    ComboUserName.Items.Add(Reader("Personcode") & " : " & Reader("Personname"))
                Loop
                ComboUserName.SelectedIndex = 0
            End If

            myConn.Close()

            ' ShowTransdays fills the date picker that SetCompany later writes back to the Company
            ' table, so it must run before any login.
            ShowTransdays()
            GetCPU()
            GetMemory()

            ' GetCPU replaced the label text, so the version prefix is added again here, around
            ' the CPU speed and memory values.
            If myVersion = "SS" Then
                LabelShowID.Text = "[ NHTSS : " + LabelShowID.Text + " ]"
            End If

            If myVersion = "SN" Then
                LabelShowID.Text = "[ NHTSN : " + LabelShowID.Text + " ]"
            End If

        Catch
            ' Any failure during loading is dropped silently after closing the connection. The
            ' user list may then be empty, which Chkpass rejects.
            myConn.Close()
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Builds a 12-character digit string from fixed positions of the serial, then adds its three
    ''' 4-digit chunks plus 9. Example with serial "123456789012345": the pieces are
    ''' "67","45","90","35","12","13", giving q = "674590351213". The sum is 6745 + 9035 + 1213 + 9
    ''' = 17002, so the key is "17002".
    ''' </summary>
    Private Sub GetActivatekey()
        Dim x1 As String
        Dim x2 As String
        Dim x3 As String
        Dim x4 As String
        Dim x5 As String
        Dim x6 As String
        Dim q As String
        Dim q1 As Integer

        Try
            x1 = Mid(LabelShowSN.Text, 6, 2)
            x2 = Mid(LabelShowSN.Text, 14, 2)
            x3 = Mid(LabelShowSN.Text, 9, 2)
            x4 = Mid(LabelShowSN.Text, 3, 1) & Mid(LabelShowSN.Text, 5, 1)
            x5 = Mid(LabelShowSN.Text, 1, 2)
            x6 = Mid(LabelShowSN.Text, 11, 1) & Mid(LabelShowSN.Text, 13, 1)
            q = Trim(x1 & x2 & x3 & x4 & x5 & x6)
            ' CInt throws if a chunk is not numeric or the serial is too short. The Catch then
            ' shows a message and leaves mActivatekey empty.
            q1 = CInt(Mid(q, 1, 4)) + CInt(Mid(q, 5, 4)) + CInt(Mid(q, 9, 4)) + 9
            mActivatekey = CStr(q1)
        Catch
            MessageBox.Show("ไม่สามารถจัดการข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
    End Sub
    Private Sub Btnlogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlogin.Click
        Dim Command As New OleDb.OleDbCommand
        Dim xStr As String
        Dim Reader As OleDb.OleDbDataReader
        Dim xRoommax As Decimal = 0

        ' An empty or blank password is rejected before any database work, and this does not count
        ' as a failed attempt.
        If Trim(TxtPassword.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสผ่าน โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Count(*) gives the number of configured rooms, which is compared with the licensed
            ' maximum in myRoommax.
            xStr = "Select Count(*) As CheckRoommax From Roomcode"
            With Command
                .CommandType = CommandType.Text
                .CommandText = xStr
                .Connection = myConn
                Reader = .ExecuteReader
            End With

            Reader.Read()
            If IsDBNull(Reader("CheckRoommax")) Then
                xRoommax = 0
            Else
                xRoommax = Reader("CheckRoommax")
            End If

            myConn.Close()

            ' With more rooms than allowed, the form closes with no user set, so login cannot go
            ' ahead.
            If xRoommax > myRoommax Then
                myFormParameterStrA = ""
                MessageBox.Show("จำนวนห้องพักเกินกว่าจำนวนสูงสุด โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Close()
                Exit Sub
            Else
                Chkpass()
            End If

        Catch
            MessageBox.Show("ไม่สามารถจัดการข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Checks one login attempt. It finds the selected user's code, reads that user's name and
    ''' password, and tries the built-in account first. It then compares the stored password and,
    ''' when activation is required, the key. Each failure raises mCount, and each success calls
    ''' SetCompany and closes the form.
    ''' </summary>
    Private Sub Chkpass()
        Dim xStr As String
        Dim Command As New OleDb.OleDbCommand
        Dim xPersoncode As String = ""
        Dim xPersonname As String = ""
        Dim xPassword As String = ""

        ' The main form's browser is pointed at a fixed address on every attempt, before any
        ' checks are made.
        Frm_main.WebBrowser.Navigate("http://www.hotelvendor.example")

        Try
            Dim xLength As Integer
            Dim Reader As OleDb.OleDbDataReader
            Dim i1 As Integer

            xLength = ComboUserName.Text.Length
            If xLength = 0 Then
                MessageBox.Show("กรุณาเลือกรหัสผู้ใช้งานโปรแกรม โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Scans the whole text for ':' and takes everything up to two characters before it,
            ' dropping the " :" separator. For "P001 : Somchai" the colon is at 6, giving
            ' Mid(…,1,4) = "P001". If there is no colon, xPersoncode stays empty and no row is
            ' found.
            For i1 = 1 To xLength
                If Mid(ComboUserName.Text, i1, 1) = ":" Then
                    xPersoncode = Trim(Mid(ComboUserName.Text, 1, i1 - 2))
                End If
            Next

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            xStr = "Select * From Personcode Where Personcode=?"
            With Command
                .CommandType = CommandType.Text
                .CommandText = xStr
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", xPersoncode)
                Reader = .ExecuteReader
            End With

            ' If no row matches, xPassword stays "", so only an empty password could match, and
            ' Btnlogin_Click has already rejected that.
            Reader.Read()
            If Reader.HasRows Then
                xPersoncode = Reader("Personcode")
                xPersonname = Reader("Personname")
                xPassword = Reader("Passwords")
            End If

            myConn.Close()

            ' A fixed user name and password log in without a database row. If the name matches
            ' but the password does not, control falls through to the normal stored-password check
            ' below.
            If Trim(ComboUserName.Text) = "Prisarix" Then
                If TxtPassword.Text = "<MASTER_PASSWORD>" Then
                    myUserCode = "NS"
                    myUserName = "Prisarix"
                    myFormParameterStrA = ""

                    If myActivate = "Y" Then
                        ' Each activation failure (empty or wrong key) shows the same message and
                        ' counts toward the three-attempt limit.
                        If Trim(TxtKey.Text).Length = 0 Then
                            mCount += 1
                            myFormParameterStrA = ""
                            MessageBox.Show("รหัสผ่านสำหรับ Activate โปรแกรมไม่ถูกต้อง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            If mCount > 3 Then
                                Me.Close()
                            End If
                            Exit Sub
                        Else
                            If TxtKey.Text = mActivatekey Then

                                ' A correct key writes the activation file before settings are
                                ' loaded. The form then closes with the user recorded in
                                ' myFormParameterStrA.
                                ModifyFile(myXFile)
                                SetCompany()

                                myFormParameterStrA = myUserCode & " - " & myUserName
                                Me.Close()
                                Exit Sub
                            Else
                                mCount += 1
                                myFormParameterStrA = ""
                                MessageBox.Show("รหัสผ่านสำหรับ Activate โปรแกรมไม่ถูกต้อง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                If mCount > 3 Then
                                    Me.Close()
                                End If
                                Exit Sub
                            End If
                        End If
                    Else
                        myFormParameterStrA = myUserCode & " - " & myUserName
                        SetCompany()
                        Me.Close()
                        Exit Sub
                    End If
                End If
            End If

            ' The password comparison is exact and case-sensitive. The stored value is compared
            ' with the typed text without trimming.
            If xPassword = TxtPassword.Text Then

                myUserCode = xPersoncode
                myUserName = xPersonname
                myFormParameterStrA = ""

                If myActivate = "Y" Then
                    If Trim(TxtKey.Text).Length = 0 Then
                        mCount += 1
                        myFormParameterStrA = ""
                        MessageBox.Show("รหัสผ่านสำหรับ Activate โปรแกรมไม่ถูกต้อง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        If mCount > 3 Then
                            Me.Close()
                        End If
                        Exit Sub
                    Else

                        If TxtKey.Text = mActivatekey Then
                            ModifyFile(myXFile)
                            SetCompany()
                            myFormParameterStrA = myUserCode & " - " & myUserName
                            Me.Close()
                            Exit Sub
                        Else
                            mCount += 1
                            myFormParameterStrA = ""
                            MessageBox.Show("รหัสผ่านสำหรับ Activate โปรแกรมไม่ถูกต้อง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            If mCount > 3 Then
                                Me.Close()
                            End If
                            Exit Sub
                        End If
                    End If
                Else
                    SetCompany()
                    myFormParameterStrA = myUserCode & " - " & myUserName
                    Me.Close()
                    Exit Sub
                End If
            End If

            ' Reached only when the password did not match, because every matching path above
            ' exits the method.
            mCount += 1
            MessageBox.Show("รหัสผ่านไม่ถูกต้อง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myFormParameterStrA = ""
            If mCount > 3 Then
                Me.Close()
            End If
            Exit Sub
        Catch
            MessageBox.Show("ไม่สามารถจัดการข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Saves the date picker value as the Company working date, then copies the single Company row
    ''' into the shared settings globals. It applies the ribbon colour scheme and window title, and
    ''' deletes old Programlog rows when log clearing is set.
    ''' </summary>
    Private Sub SetCompany()

        Dim xStr As String
        Dim Command As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            xStr = "Update Company Set "
            ' CheckDate formats the picker value as text for the SQL string. Because it has no
            ' Where clause, every Company row gets this date.
            xStr = xStr & "Transdays='" & CheckDate(TxtTransdays.DateTime) & "'"
            With Command
                .CommandType = CommandType.Text
                .CommandText = xStr
                .Connection = myConn
                .ExecuteNonQuery()
            End With

            xStr = "Select * From Company "
            With Command
                .CommandType = CommandType.Text
                .CommandText = xStr
                .Connection = myConn
                Reader = .ExecuteReader
            End With

            Reader.Read()
            If Reader.HasRows Then
                ' The values are read without DBNull checks, so a null in any of these columns
                ' throws and skips the rest, including log clearing.
                myCompanyName = Reader("Companyname")
                myCompanySName = Reader("CompanySname")
                myCompanyAddr1 = Reader("Companyaddr1")
                myCompanyAddr2 = Reader("Companyaddr2")
                myCompanyTel = Reader("Companytel")
                myCompanyFax = Reader("Companyfax")
                myCompanyEmail = Reader("Companymail")
                myCompanyWeb = Reader("Companyweb")
                myCompanyTax = Reader("Companytax")
                myCompanyReg = Reader("Companyreg")
                mySetTax = Reader("Settax")
                myTaxrate = Reader("Taxrate")
                myRunDoc = Reader("Runningdoc")
                myRunDigit = Reader("Runningdigit")
                myDatebegin = Reader("Datebegin")

                myTransdays = Reader("Transdays")

                myClearText = Reader("ClearText")
                myPrintbilltype = Reader("Printbilltype")
                myBilltaxfile = Reader("Billtaxfile")
                myBilltaxpreview = Reader("Billtaxpreview")
                myBilltmpfile = Reader("Billtmpfile")
                myBilltmppreview = Reader("Billtmppreview")
                myDepositfile = Reader("Depositfile")
                myDepositpreview = Reader("Depositpreview")
                myFolioPrinttype = Reader("FolioPrinttype")
                myFoliofile = Reader("Foliofile")
                myFoliopreview = Reader("Foliopreview")
                myTimechkin = Reader("Timechkin")
                myTimechkout = Reader("Timechkout")
                myFormcolor = Reader("Formcolor")
                mySeekauto = Reader("Seekauto")
                myLogclear = Reader("Logclear")

                ' Formcolor "1", "2" and "3" choose Black, Silver and Blue. Any other value leaves
                ' the current scheme.
                If myFormcolor = "1" Then
                    Frm_main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black
                End If

                If myFormcolor = "2" Then
                    Frm_main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Silver
                End If

                If myFormcolor = "3" Then
                    Frm_main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue
                End If

                Frm_main.Text = "BradaRen.NET  [ " & CStr(myTransdays) & " ]"
            End If

            ' The reader must be closed first, because the connection cannot run another command
            ' while a reader is open on it.
            If myLogclear > 0 Then
                Reader.Close()
                Dim d1, d2 As Date
                ' myLogclear is turned into a negative day offset and the shared value is
                ' overwritten. For 30 it becomes -29, so d2 is 29 days before today, and rows from
                ' Datebegin up to then are deleted.
                myLogclear = 1 - myLogclear
                d1 = myDatebegin
                d2 = DateAdd(DateInterval.Day, myLogclear, Now.Date)
                xStr = "Delete From Programlog Where Days Between " & SeekDate(d1) & " And " & SeekDate(d2) & " "
                With Command
                    .CommandType = CommandType.Text
                    .CommandText = xStr
                    .Connection = myConn
                    .ExecuteNonQuery()
                End With
            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Queries WMI for the processors and keeps MaxClockSpeed from the last one returned. The label
    ''' text is replaced with that value, in MHz.
    ''' </summary>
    Private Sub GetCPU()
        Dim xSearch As New ManagementObjectSearcher("select * from win32_processor")
        Dim queryCollection As ManagementObjectCollection = xSearch.Get()
        Dim m As ManagementObject
        Dim mk As Decimal
        For Each m In queryCollection
            mk = CDec(m("MaxClockSpeed"))
        Next
        LabelShowID.Text = CStr(mk)
    End Sub
    ''' <summary>
    ''' TotalVisibleMemorySize is in kilobytes, so dividing by 1024 gives megabytes. For example,
    ''' 8388608 KB gives " - 8192" appended to the CPU speed. CInt rounds the quotient to a whole
    ''' number.
    ''' </summary>
    Private Sub GetMemory()
        Dim xSearch As New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
        Dim queryCollection As ManagementObjectCollection = xSearch.Get()
        Dim m As ManagementObject
        Dim mk As Integer
        For Each m In queryCollection
            mk = CInt(Convert.ToInt32(m("TotalVisibleMemorySize")) / 1024)
        Next
        LabelShowID.Text = LabelShowID.Text & " - " & CStr(mk)
    End Sub
    ''' <summary>
    ''' Writes the activation file into myFilepath, replacing any existing file. The first line is
    ''' built from the serial, and the rest are fixed lines. Any error is ignored silently, so
    ''' activation still continues if the file cannot be written.
    ''' </summary>
    Private Sub ModifyFile(ByVal xFile As String)
        Try
            Dim XDirectory As String
            Dim I1 As Integer
            Dim q As String
            Dim q1 As String
            Dim xStr As String
            Dim x As Integer
            Dim X1 As String
            Dim xResult As String = ""

            XDirectory = myFilepath & xFile
            ' Takes serial characters 1–3, 5–7, 9–11 and 13–15, skipping positions 4, 8 and 12, to
            ' get a 12-character value placed between fixed text.
            q = Mid(LabelShowSN.Text, 1, 3) & Mid(LabelShowSN.Text, 5, 3) & Mid(LabelShowSN.Text, 9, 3) & Mid(LabelShowSN.Text, 13, 3)
            q1 = "ProgrambyPrisarix1999since99" & q & "-okactivate22062520160907"
            ' Each character's code is raised by 13 before writing. For example, "A" (65) becomes
            ' code 78.
            For I1 = 1 To q1.Length
                X1 = Mid(q1, I1, 1)
                x = AscW(X1) + 13
                xResult = xResult & Chr(x)
            Next
            Using mWriteFile As System.IO.StreamWriter = System.IO.File.CreateText(XDirectory)
                mWriteFile.WriteLine(xResult)
                ' The same 14 fixed lines are written 16 times, giving 224 lines after the first.
                For I1 = 0 To 15
                    xStr = "E?=Bnzo" & ChrW(134) & "[n{|€|s" & ChrW(129) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "r=>?=?>=B?=EX>r"
                    mWriteFile.WriteLine(xStr)
                    xStr = "rxweE?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "5934954olkgxe,:|np" & ChrW(129) & "6985695869g6fglfkglfkg568598"
                    mWriteFile.WriteLine(xStr)
                    xStr = "p54?nzo" & ChrW(134) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "9g6.fglfkgB?=ผAs>1"
                    mWriteFile.WriteLine(xStr)
                    xStr = "??=?nzo86435ks" & ChrW(129) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "r=>ฤ)?>=B?=ss>s"
                    mWriteFile.WriteLine(xStr)
                    xStr = "|np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(129) & "9g"
                    mWriteFile.WriteLine(xStr)
                    xStr = "Xix=Bnzo" & ChrW(134) & "[n{|€|s" & ChrW(129) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "r=>?=?>=B?=EX>="
                    mWriteFile.WriteLine(xStr)
                    xStr = "rxweE?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "5934954olkgf88945ks" & ChrW(129) & ">ฉฉF€v{p:{|sglfkglfkg568598"
                    mWriteFile.WriteLine(xStr)
                    xStr = "p54E?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "59345835ks" & ChrW(129) & ">ฉฉF€v{p:fglfkg5685986sdddddser456"
                    mWriteFile.WriteLine(xStr)
                    xStr = "??=?nzo86435ks" & ChrW(129) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "r=>ฤ)?>=B?=ss>s"
                    mWriteFile.WriteLine(xStr)
                    xStr = "Xix=Bnzo" & ChrW(134) & "[n{|€|s" & ChrW(129) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "???=?>=B?=XZ>JK"
                    mWriteFile.WriteLine(xStr)
                    xStr = "E?=Bnzo" & ChrW(134) & "[n{|€|s" & ChrW(129) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "r=>?=?>=B?=EX>r"
                    mWriteFile.WriteLine(xStr)
                    xStr = "p54E?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "59345835ks" & ChrW(129) & ">ฉฉF€v{p:fglfkg5685986sdddddser411"
                    mWriteFile.WriteLine(xStr)
                    xStr = "p54?nzo" & ChrW(134) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "n" & ChrW(129) & "9g6.fglfkgB?=ผAs>1"
                    mWriteFile.WriteLine(xStr)
                    xStr = "p54E?หB>=xe,:|np" & ChrW(129) & "v" & ChrW(131) & "59345835ks" & ChrW(129) & ">ฉฉF€v{p:fglfkg5685986sdddddser456"
                    mWriteFile.WriteLine(xStr)
                Next
                mWriteFile.Close()
            End Using
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Leaving the key box runs a full login check, so the key can be accepted without clicking the
    ''' button. Each failed check here also counts toward the three-attempt limit.
    ''' </summary>
    Private Sub TxtKey_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtKey.Leave

        Chkpass()
    End Sub
    ''' <summary>
    ''' Loads the Company working date into the date picker, using today's date when the stored
    ''' value is null. If there is no Company row, the picker keeps its current value.
    ''' </summary>
    Private Sub ShowTransdays()
        Dim xStr As String
        Dim Command As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader

        Try


            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            xStr = "Select * From Company "
            With Command
                .CommandType = CommandType.Text
                .CommandText = xStr
                .Connection = myConn
                Reader = .ExecuteReader
            End With

            Reader.Read()

            If Reader.HasRows Then
                If IsDBNull(Reader("Transdays")) Then
                    TxtTransdays.DateTime = Now.Date
                Else
                    TxtTransdays.DateTime = Reader("Transdays")
                End If
            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub


End Class
