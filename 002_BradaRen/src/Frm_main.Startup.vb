' Keeps a usage-count key file and, on a one-shot timer, tests the database connection for the
' main MDI form. Its other handlers open child windows, help and the colour scheme. CreateFile
' writes a shifted-character key line, with a zero counter and a date-derived 12-digit serial,
' plus filler lines. ReadFile decodes that line, publishes the serial in mySN, adds one to the
' counter and rewrites the file; past 60 uses, a missing file or any error, it sets myActivate to
' "Y". TimerLogin_Tick builds myStrConn from DatabaseOption.txt, opens and closes myConn, and
' marks DataStatus.Text with a leading "C" or "N", which the menu handlers check.
Imports System.IO

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the key file once, with its counter at "00". If the file already exists it returns
    ''' at once, so an existing count is never reset. ReadFile expects the first line in the format
    ''' built here.
    ''' </summary>
    Private Sub CreateFile(ByVal xFile As String)
        Try
            Dim vvPath As String
            vvPath = myFilepath & xFile
            If File.Exists(vvPath) Then
                Exit Sub
            End If
            Dim vResult, vSN, vRN, xKey, xT, myNow As String, xNum As Integer
            vResult = ""
            Dim xNowY1, xNowY2, xNowM, xNowD, xNowHH, xNowMM As String
            ' Mid converts the integer year to text, so for 2024 this gives "20" and the next line
            ' "24".
            xNowY1 = Mid(Now.Year, 1, 2)
            xNowY2 = Mid(Now.Year, 3, 2)
            ' Day, month, hour and minute are each padded to two digits so that myNow is always 12
            ' characters and the fixed positions read by ReadFile line up.
            If Now.Day < 10 Then
                xNowD = "0" & Now.Day
            Else
                xNowD = Now.Day
            End If
            If Now.Month < 10 Then
                xNowM = "0" & Now.Month
            Else
                xNowM = Now.Month
            End If
            If Now.Hour < 10 Then
                xNowHH = "0" & Now.Hour
            Else
                xNowHH = Now.Hour
            End If
            If Now.Minute < 10 Then
                xNowMM = "0" & Now.Minute
            Else
                xNowMM = Now.Minute
            End If
            ' The pieces are interleaved, not in calendar order. For 7 March 2024 at 09:05 this
            ' gives "09" "24" "07" "20" "05" "03", that is "092407200503".
            myNow = Trim(xNowHH & xNowY2 & xNowD & xNowY1 & xNowMM & xNowM)
            ' Four 3-character slices of the 12-character myNow rejoin unchanged, so vRN equals
            ' myNow. Those four slices become the serial groups that ReadFile splits back out.
            vRN = Mid(myNow, 1, 3) & Mid(myNow, 4, 3) & Mid(myNow, 7, 3) & Mid(myNow, 10, 3)
            ' The layout is a 26-character prefix, a 2-digit counter ("00"), the 12-digit serial,
            ' an 11-character suffix and 14 trailing digits. That makes 65 characters, the same
            ' length ReadFile writes back.
            xKey = "ProgrambyPrisarix1999since00" & vRN & "-noactivate" & "01" & "20210520" & "8107"
            ' Each character is encoded by adding 13 to its code point. ReadFile reverses this by
            ' subtracting 13.
            For xNum = 1 To xKey.Length
                xT = Mid(xKey, xNum, 1)
                vSN = AscW(xT) + 13
                vResult = vResult & Chr(vSN)
            Next
            Using sw As StreamWriter = File.CreateText(vvPath)
                sw.WriteLine(vResult)
                ' After the key line come 16 copies of the same 14 lines, 224 lines in all.
                ' ReadFile only ever reads the first line, so these lines carry no data it uses.
                For xNum = 0 To 15
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                Next
                sw.Close()
            End Using
        Catch ex As Exception
            ' Any failure while building or writing the file, such as a bad path or no write
            ' access, sets the shared flag myActivate to "Y".
            myActivate = "Y"
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the key line and publishes the serial in mySN. Unless the decoded text reads "ok" at
    ''' positions 42-43, it adds one to the counter and rewrites the file. A counter above 60 sets
    ''' myActivate to "Y".
    ''' </summary>
    Private Sub ReadFile(ByVal xFile As String)
        Try
            Dim vPath As String
            Dim myNumRead As Integer = 0
            Dim vKeyFile, vT1, vSN, xKey, xT As String
            Dim xNum As Integer
            Dim mCalNum As String = ""
            vKeyFile = ""
            xT = ""
            Dim vCalNum As Integer = 0
            Dim xYear, xAct1, vResult, vRN, xSN1, xSN2, xSN3, xSN4 As String
            Dim vActive As String
            vT1 = ""
            xSN1 = ""
            xSN2 = ""
            xSN3 = ""
            xSN4 = ""
            vActive = ""
            vResult = ""
            vPath = myFilepath & xFile
            ' A missing key file is treated the same as a used-up counter: the flag is set and
            ' nothing is written.
            If Not File.Exists(vPath) Then
                myActivate = "Y"
                Exit Sub
            End If
            Using sr As StreamReader = File.OpenText(vPath)
                Dim s As String
                s = sr.ReadLine
                ' Exit Do leaves the loop after the first pass, so only the first line is kept in
                ' vKeyFile, whatever follows it.
                Do Until s Is Nothing
                    If myNumRead = 0 Then
                        vKeyFile = s
                    End If
                    myNumRead = myNumRead + 1
                    s = sr.ReadLine
                    Exit Do
                Loop
                sr.Close()
            End Using
            ' Each character is decoded by subtracting 13 from its code point. An empty first line
            ' skips this loop and leaves mCalNum empty, which makes the CInt below throw and lands
            ' in the Catch.
            For xNum = 1 To vKeyFile.Length
                xT = Mid(vKeyFile, xNum, 1)
                vSN = AscW(xT) - 13
                vT1 = vT1 & ChrW(vSN)
                ' The fields are read by fixed position from the decoded text. The prefix
                ' "ProgrambyPrisarix1999since" is 26 characters long. So the counter sits at
                ' 27-28, the four 3-character serial groups at 29-40, and the "-noactivate" suffix
                ' starts at 41. These run on every pass, but only the values from the final,
                ' full-length pass are kept.
                mCalNum = Mid(vT1, 27, 2)
                xSN1 = Mid(vT1, 29, 3)
                xSN2 = Mid(vT1, 32, 3)
                xSN3 = Mid(vT1, 35, 3)
                xSN4 = Mid(vT1, 38, 3)
                vActive = Mid(vT1, 42, 2)
                xAct1 = Mid(vT1, 64, 2)
                xYear = Mid(vT1, 18, 4)
                ' mySN is the serial shown with dashes, for example "092-407-200-503" for the
                ' serial traced in CreateFile.
                mySN = xSN1 & "-" & xSN2 & "-" & xSN3 & "-" & xSN4
            Next
            ' Only the two characters right after the dash of the suffix are checked. A file whose
            ' decoded text has "ok" there is left untouched and the counter is not advanced.
            If vActive = "ok" Then
                Exit Sub
            End If
            ' CInt throws on a non-numeric counter, which is caught below and sets myActivate.
            vCalNum = CInt(mCalNum) + 1
            ' The counter saturates. "60" becomes 61, which is over the limit, so the flag is set
            ' and 99 is stored. A later read turns 99 into 100, which again sets the flag and
            ' stores 99.
            If vCalNum > 60 Then
                myActivate = "Y"
                vCalNum = 99
            End If
            ' Two-digit padding keeps the counter at positions 27-28. For example, 6 is written as
            ' "06".
            If vCalNum < 10 Then
                mCalNum = "0" & vCalNum
            Else
                mCalNum = vCalNum
            End If
            vRN = xSN1 & xSN2 & xSN3 & xSN4
            ' The tail differs from the one CreateFile writes, but it has the same length, so the
            ' key stays 65 characters and every fixed position still matches on the next read.
            xKey = "ProgrambyPrisarix1999since" & mCalNum & vRN & "-noactivate" & "22062520160907"
            For xNum = 1 To xKey.Length
                xT = Mid(xKey, xNum, 1)
                vSN = AscW(xT) + 13
                vResult = vResult & Chr(vSN)
            Next
            ' File.CreateText truncates the existing file, so the new key line and the same filler
            ' replace the old contents completely.
            Using sw As StreamWriter = File.CreateText(vPath)
                sw.WriteLine(vResult)
                For xNum = 0 To 15
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                Next
                sw.Close()
            End Using
        Catch ex As Exception
            ' Any read, parse or write failure here sets the flag as well.
            myActivate = "Y"
        End Try
    End Sub
    ''' <summary>
    ''' Runs once after startup. It reads the connection settings, builds myStrConn, and proves the
    ''' connection by opening and closing it. On success it shows the login dialog; on failure it
    ''' marks the status bar with a leading "N" and warns the user.
    ''' </summary>
    Private Sub TimerLogin_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLogin.Tick
        ' Disabling the timer first makes this a one-shot handler even though the rest of the work
        ' is slow.
        TimerLogin.Enabled = False
        Dim vPath As String
        vPath = Application.StartupPath & "\DatabaseOption.txt"
        Dim myDataFile As String = ""
        Dim myServer As String = ""
        Dim myDatabase As String = ""
        Dim myUserName As String = ""
        Dim myPassword As String = ""
        Dim myUse As String = ""
        ' Without the settings file, nothing is tried and DataStatus keeps whatever text it
        ' already had.
        If Not File.Exists(vPath) Then
            Exit Sub
        End If
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        Using sr As StreamReader = File.OpenText(vPath)
            Dim countLine As Integer
            Dim s As String
            countLine = 0
            s = sr.ReadLine
            ' Settings are taken by line index: 0 database type, 1 data file, 2 server, 3
            ' database, 4 user name, 5 password, 6 use flag. Lines after the seventh are read and
            ' ignored.
            Do Until s Is Nothing
                If countLine = 0 Then
                    If s = "0" Then
                        ' Any value other than "0" selects the SQL Server branch, including an
                        ' empty line.
                        myDatabasetype = 0
                    Else
                        myDatabasetype = 1
                    End If
                End If
                If countLine = 1 Then
                    myDataFile = s
                End If
                If countLine = 2 Then
                    myServer = s
                End If
                If countLine = 3 Then
                    myDatabase = s
                End If
                If countLine = 4 Then
                    myUserName = s
                End If
                If countLine = 5 Then
                    myPassword = s
                End If
                If countLine = 6 Then
                    If s = "0" Then
                        ' The integer is converted to the string "0" or "1" when assigned to
                        ' myUse.
                        myUse = 0
                    Else
                        myUse = 1
                    End If
                End If
                s = sr.ReadLine
                countLine = countLine + 1
            Loop
            sr.Close()
        End Using
        ' A use flag of "0" switches the connection attempt off. If the file has fewer than seven
        ' lines, myUse stays empty and the attempt goes ahead.
        If myUse = "0" Then
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Exit Sub
        End If
        If myDatabasetype = 0 Then ' ACCESS
            myStrConn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & myDataFile
        Else
            Dim xNum, xI As Integer
            xI = 0
            For xNum = 0 To 9
                If Mid(myServer, 1, 1) = CStr(xNum) Then
                    xI = 1
                End If
            Next
            If xI = 0 Then
                ' A server given by name is used as it stands, with SQL login credentials.
                myStrConn = "Provider=sqloledb;Data Source=" & Frm_datalogin.QuoteConnValue(myServer) & ";Initial Catalog=" & Frm_datalogin.QuoteConnValue(myDatabase) & ";"
                myStrConn = myStrConn & "Persist Security Info=True;User ID=" & Frm_datalogin.QuoteConnValue(myUserName) & ";Password=" & Frm_datalogin.QuoteConnValue(myPassword)
            Else
                ' A server starting with a digit gets ",1433" appended as its port, and Network
                ' Library=DBMSSOCN forces TCP/IP sockets.
                myStrConn = "Provider=sqloledb;Data Source=" & Frm_datalogin.QuoteConnValue(myServer & ",1433") & ";Network Library=DBMSSOCN;"
                myStrConn = myStrConn & "Initial Catalog=" & Frm_datalogin.QuoteConnValue(myDatabase) & ";User ID=" & Frm_datalogin.QuoteConnValue(myUserName) & ";Password=" & Frm_datalogin.QuoteConnValue(myPassword) & ";"
            End If
        End If
        Try
            myConn = New OleDb.OleDbConnection(myStrConn)
            ' myConn was just created, so it is normally closed here. Open and Close alone prove
            ' the settings work; later code is left to reopen the connection from myStrConn.
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.Open()
            myConn.Close()
            ' On success the status text starts with "C". Other handlers look only at its first
            ' character, refusing to open database windows when it is "N".
            DataStatus.ForeColor = Color.Green
            If myDatabasetype = 0 Then
                DataStatus.Text = "C-Database Status : Access Database [ " & myDataFile & " ]"
            Else
                DataStatus.Text = "C-Database Status : SQL Server [ Server Name : " & myServer & " ]  [ Database Name : " & myDatabase & " ]"
            End If
            Cursor.Current = Cursors.Default
            ' The login dialog is modal. If myFormParameterStrA is empty once it closes, the whole
            ' main form closes; otherwise the user name is shown.
            If CheckForm("Frm_login") = False Then
                Dim frmLogin As New Frm_login
                frmLogin.Location = New Point(159, 101)
                frmLogin.ShowDialog(Me)
                If myFormParameterStrA.Length = 0 Then
                    Me.Close()
                Else
                    UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                End If
            End If
        Catch ex As Exception
            ' Any exception in the Try, including one raised from the login dialog, is reported as
            ' a failed connection.
            DataStatus.ForeColor = Color.Red
            DataStatus.Text = "N-Database Status : No Connection"
            UserStatus.Text = ""
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself and then closes the main form.
    ''' </summary>
    Private Sub TimerClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerClose.Tick
        TimerClose.Enabled = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' CheckForm keeps a second copy of a child form from opening. A new window is shown as an MDI
    ''' child of this form only when CheckForm returns False.
    ''' </summary>
    Private Sub ControlBtnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnAbout.Click
        If CheckForm("Frm_about") = False Then
            Dim frmAbout As New Frm_about
            frmAbout.MdiParent = Me
            frmAbout.Show()
        End If
    End Sub
    ''' <summary>
    ''' Process.Start opens the help PDF with whatever program is registered for the file type. A
    ''' missing file or no viewer shows the exception message in a warning.
    ''' </summary>
    Private Sub ControlBtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnHelp.Click
        Try
            Dim vPath As String
            vPath = Application.StartupPath & "\BradaRenHelp.pdf"
            Dim p As System.Diagnostics.Process = System.Diagnostics.Process.Start(vPath)
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub ControlBtnCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnCal.Click
        If CheckForm("Frm_calculator") = False Then
            Dim frmCalculator As New Frm_calculator
            frmCalculator.MdiParent = Me
            frmCalculator.Show()
        End If
    End Sub
    Private Sub ControlBtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the connection settings window as an MDI child, unless CheckForm reports it is already
    ''' open.
    ''' </summary>
    Private Sub ToolsBtnConn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnConn.Click
        If CheckForm("Frm_datalogin") = False Then
            Dim frmDatalogin As New Frm_datalogin
            frmDatalogin.MdiParent = Me
            frmDatalogin.Show()
        End If
    End Sub
    Private Sub ToolsBtnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnLogin.Click
        ' An "N" at the start of the status text means the last connection test failed, so login
        ' is refused with a warning.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' A logged-in user can open the login form again only if OpenPermission allows it.
        If OpenPermission("Frm_login") = True Then
            If CheckForm("Frm_login") = False Then
                Dim frmLogin As New Frm_login
                frmLogin.Location = New Point(159, 101)
                frmLogin.ShowDialog(Me)
                ' ShowDialog does not dispose the form when it closes, so it is disposed here once
                ' the result has been read. An empty myFormParameterStrA again closes the main
                ' form.
                frmLogin.Dispose()
                If myFormParameterStrA.Length = 0 Then
                    Me.Close()
                Else
                    UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same action as ToolsBtnConn_Click, for another button.
    ''' </summary>
    Private Sub BtnQ6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ6.Click
        If CheckForm("Frm_datalogin") = False Then
            Dim frmDatalogin As New Frm_datalogin
            frmDatalogin.MdiParent = Me
            frmDatalogin.Show()
        End If
    End Sub
    ''' <summary>
    ''' Same steps as ToolsBtnLogin_Click: connection check, permission check, modal login, then
    ''' either closing the form or showing the user name.
    ''' </summary>
    Private Sub BtnQ7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ7.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_login") = True Then
            If CheckForm("Frm_login") = False Then
                Dim frmLogin As New Frm_login
                frmLogin.Location = New Point(159, 101)
                frmLogin.ShowDialog(Me)
                frmLogin.Dispose()
                If myFormParameterStrA.Length = 0 Then
                    Me.Close()
                Else
                    UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens a fixed web address in the default browser. ButtonItemWeb_Click does the same.
    ''' </summary>
    Private Sub BtnQ8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ8.Click
        System.Diagnostics.Process.Start("http://www.prisarix.example")
    End Sub

    Private Sub ButtonItemConn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemConn.Click
        If CheckForm("Frm_datalogin") = False Then
            Dim frmDatalogin As New Frm_datalogin
            frmDatalogin.MdiParent = Me
            frmDatalogin.Show()
        End If
    End Sub
    Private Sub ButtonItemCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemCal.Click
        If CheckForm("Frm_calculator") = False Then
            Dim frmCalculator As New Frm_calculator
            frmCalculator.MdiParent = Me
            frmCalculator.Show()
        End If
    End Sub
    Private Sub ButtonItemHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemHelp.Click
        Try
            Dim vPath As String
            vPath = Application.StartupPath & "\BradaRenHelp.pdf"
            Dim p As System.Diagnostics.Process = System.Diagnostics.Process.Start(vPath)
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub ButtonItemAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemAbout.Click
        If CheckForm("Frm_about") = False Then
            Dim frmAbout As New Frm_about
            frmAbout.MdiParent = Me
            frmAbout.Show()
        End If
    End Sub
    Private Sub ButtonItemWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemWeb.Click
        System.Diagnostics.Process.Start("http://www.prisarix.example")
    End Sub
    Private Sub ButtonItemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Cycles the ribbon colour scheme from Black to Blue to Silver and back to Black. Any other
    ''' scheme is left as it is.
    ''' </summary>
    Private Sub ButtonItemColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemColor.Click
        If MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black Then
            MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue
        ElseIf MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue Then
            MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Silver
        ElseIf MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Silver Then
            MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black
        Else
        End If
    End Sub

    ''' <summary>
    ''' The clock window needs no database, so it skips the connection and permission checks.
    ''' </summary>
    Private Sub ControlBtnClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnClock.Click
        If CheckForm("Frm_clock") = False Then
            Dim frmClock As New Frm_clock
            frmClock.MdiParent = Me
            frmClock.Show()
        End If
    End Sub

    ''' <summary>
    ''' Database windows need both a working connection (no leading "N" in the status text) and
    ''' OpenPermission for their own form name before CheckForm is consulted.
    ''' </summary>
    Private Sub ToolsBtnRecvst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRecvst.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_recvst") = True Then
            If CheckForm("Frm_recvst") = False Then
                Dim frmRecvst As New Frm_recvst
                frmRecvst.MdiParent = Me
                frmRecvst.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same gate as the previous handler, for the Frm_open window.
    ''' </summary>
    Private Sub ToolsBtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnOpen.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_open") = True Then
            If CheckForm("Frm_open") = False Then
                Dim frmOpen As New Frm_open
                frmOpen.MdiParent = Me
                frmOpen.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same gate, for the room type code window.
    ''' </summary>
    Private Sub mnuRoomtypecode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRoomtypecode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_roomtypecode") = True Then
            If CheckForm("Frm_roomtypecode") = False Then
                Dim frmRoomtypecode As New Frm_roomtypecode
                frmRoomtypecode.MdiParent = Me
                frmRoomtypecode.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same gate, for the floor code window.
    ''' </summary>
    Private Sub mnuFloorcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFloorcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_floorcode") = True Then
            If CheckForm("Frm_floorcode") = False Then
                Dim frmFloorcode As New Frm_floorcode
                frmFloorcode.MdiParent = Me
                frmFloorcode.Show()
            End If
        End If
    End Sub
End Class
