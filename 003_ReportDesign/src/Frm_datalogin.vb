Imports System.IO
''' <summary>
''' Collects either an Access file path or SQL Server login details, builds the shared connection
''' string, test-opens it and reports the result on Frm_main. The settings are kept in
''' DatabaseOption.txt in the application's startup folder. LabelDbtype's text is the mode flag that
''' the connect, load and save code all read.
''' </summary>
Public Class Frm_datalogin
    ''' <summary>
    ''' Lets the user pick an .mdb file and puts its path in TxtAccData, which BtnConnect_Click and
    ''' SaveOption read. Cancelling the dialog leaves the existing path as it was.
    ''' </summary>
    Private Sub BtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpen.Click
        OpenFileDialog.Filter = "Access data files (*.mdb)|*.mdb|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            TxtAccData.Text = OpenFileDialog.FileName
        End If
    End Sub
    ''' <summary>
    ''' Chooses the provider from LabelDbtype's text, which the radio handlers and ReadDataOption
    ''' keep up to date. It sets the shared myDatabasetype (0 for Access, 1 for SQL Server) and
    ''' myStrConn, then tests the connection.
    ''' </summary>
    Private Sub BtnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConnect.Click
        ' C becomes 1 when the server name starts with a digit. That case is treated as a numeric
        ' network address.
        Dim i, C As Integer
        C = 0
        If LabelDbtype.Text = "MS Access" Then
            myDatabasetype = 0
            ' An empty path stops here with a message. myDatabasetype is already 0 at this point,
            ' and myStrConn still holds its earlier value.
            If TxtAccData.Text = "" Then
                MessageBox.Show("กรุณาเลือกฐานข้อมูลที่ต้องการ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            myStrConn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & TxtAccData.Text
        Else
            myDatabasetype = 1
            For i = 0 To 9
                If Mid(TxtServerName.Text, 1, 1) = CStr(i) Then
                    C = 1
                End If
            Next
            If C = 0 Then
                ' Every user value goes through QuoteConnValue, so a ";" or "=" inside a password
                ' stays part of that value and does not start a new keyword.
                myStrConn = "Provider=sqloledb;Data Source=" & QuoteConnValue(TxtServerName.Text) & ";Initial Catalog=" & QuoteConnValue(TxtDBName.Text) & ";"
                myStrConn = myStrConn & "User ID=" & QuoteConnValue(TxtUsername.Text) & ";Password=" & QuoteConnValue(TxtPassword.Text) & ";"
            Else
                myStrConn = "Provider=sqloledb;Data Source=" & QuoteConnValue(TxtServerName.Text & ",1433") & ";Network Library=DBMSSOCN;"
                myStrConn = myStrConn & "Initial Catalog=" & QuoteConnValue(TxtDBName.Text) & ";User ID=" & QuoteConnValue(TxtUsername.Text) & ";Password=" & QuoteConnValue(TxtPassword.Text) & ";"
            End If
        End If
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Replaces the shared myConn. The Open and Close below only prove that the string
            ' works, and the connection is left closed for the rest of the program.
            myConn = New OleDb.OleDbConnection((myStrConn))

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            myConn.Close()
            PictureOn.Visible = True : PictureOff.Visible = False
            LabelStatus.ForeColor = Color.Green : LabelStatus.Text = "Connect Database OK !'"
            Frm_main.DataStatus.ForeColor = Color.Green
            If LabelDbtype.Text = "MS Access" Then
                Frm_main.DataStatus.Text = "C-Database Status : Access Database [ " & TxtAccData.Text & " ]"
                ' Only the Access branch records its path in myAccData. The SQL Server branch
                ' leaves it unchanged.
                myAccData = TxtAccData.Text
            Else
                Frm_main.DataStatus.Text = "C-Database Status : SQL Server [ Server Name : " & TxtServerName.Text & " ]  [ Database Name : " & TxtDBName.Text & " ]"
            End If
            System.Windows.Forms.Cursor.Current = Cursors.Default
            ' The form closes only on success. On failure it stays open so the user can correct
            ' the fields.
            Me.Close()
        Catch
            LabelStatus.ForeColor = Color.Red : LabelStatus.Text = "Can not Connect Database !'"
            PictureOn.Visible = False : PictureOff.Visible = True
            Frm_main.DataStatus.ForeColor = Color.Red
            '-------------  Clear mem
            Frm_main.UserStatus.Text = ""
            Frm_main.DataStatus.Text = "N-Database Status : No Connection"
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        ' Restores the cursor on the failure path, because the reset inside Try runs only on
        ' success.
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns the value unchanged unless it contains ; = " or '. Otherwise it doubles each double
    ''' quote and wraps the result in double quotes, so pa;ss"1 becomes "pa;ss""1".
    ''' </summary>
    Friend Shared Function QuoteConnValue(ByVal Value As String) As String
        If Value.IndexOfAny(";=""'".ToCharArray()) < 0 Then Return Value
        Return """" & Value.Replace("""", """""") & """"
    End Function

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl.SelectedTab = TabPage1
    End Sub
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl.SelectedTab = TabPage2
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' ReadDataOption must run first because it sets LabelDbtype, which the branch below tests.
    ''' Without an options file the label keeps its designer text.
    ''' </summary>
    Private Sub Frm_datalogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ReadDataOption()
        ToolTip.SetToolTip(Me.BtnConnect, "ติดต่อกับฐานข้อมูล")
        ToolTip.SetToolTip(Me.BtnExit, "กลับสู่โปรแกรมหลัก")
        ToolTip.SetToolTip(Me.BtnOpen, "เลือกแฟ้มข้อมูล")

        ' Setting Checked in code does not raise the radio button's Click event. This is why the
        ' layout is set here directly rather than through RadioButton1_Click_1.
        If LabelDbtype.Text = "MS Access" Then
            LabelDbtype.Text = "MS Access"
            TxtServerName.Visible = False
            TxtDBName.Visible = False
            TxtUsername.Visible = False
            TxtPassword.Visible = False
            PictureBoxSQL.SizeMode = PictureBoxSizeMode.AutoSize
            PictureBoxSQL.Visible = True
            TabPage2.Text = "About program"
            TabControl.SelectedTab = TabPage1
            RadioButton1.Checked = True
        Else
            LabelDbtype.Text = "MS SQL Server"
            TxtAccData.Visible = False
            BtnOpen.Visible = False
            PictureBoxAccess.SizeMode = PictureBoxSizeMode.AutoSize
            PictureBoxAccess.Visible = True
            TabPage1.Text = "About program"
            TabControl.SelectedTab = TabPage2
            RadioButton2.Checked = True
        End If
    End Sub

    Private Sub ReadDataOption()
        Dim Filename As String = Application.StartupPath & "\DatabaseOption.txt"
        Dim Strline As String
        ' Clears the boxes first, so a missing or short file leaves those fields empty.
        TxtAccData.Text = "" : TxtServerName.Text = "" : TxtDBName.Text = "" : TxtUsername.Text = "" : TxtPassword.Text = ""
        If File.Exists(Filename) = False Then Exit Sub
        Using Reader As StreamReader = File.OpenText(Filename)
            Dim i As Integer
            i = 0
            Strline = Reader.ReadLine()
            While Not Strline Is Nothing
                If i = 0 Then
                    If Strline = "0" Then
                        LabelDbtype.Text = "MS Access"
                        TabControl.SelectedTab = TabPage1
                    Else
                        LabelDbtype.Text = "MS SQL Server"
                        TabControl.SelectedTab = TabPage2
                    End If
                End If
                If i = 1 Then TxtAccData.Text = Strline
                If i = 2 Then TxtServerName.Text = Strline
                If i = 3 Then TxtDBName.Text = Strline
                If i = 4 Then TxtUsername.Text = Strline
                If i = 5 Then TxtPassword.Text = Strline
                ' The Else belongs to the inner If, so only the seventh line touches the checkbox.
                ' Any value other than "0" checks it, and a shorter file leaves it unchanged.
                If i = 6 Then If Strline = "0" Then CheckBoxAuto.Checked = False Else CheckBoxAuto.Checked = True
                Strline = Reader.ReadLine()
                i = i + 1
            End While
            Reader.Close()
        End Using
    End Sub
    Private Sub Frm_datalogin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward, Up moves it back by sending Shift+Tab, and F9 closes
        ' the form.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    Private Sub Frm_datalogin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled after KeyDown has already moved focus, so the
        ' focused control does not also process it.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SaveOption()
    End Sub
    ''' <summary>
    ''' Writes seven lines in the order ReadDataOption expects, and CreateText replaces any existing
    ''' file. If the order changes here, ReadDataOption must change to match.
    ''' </summary>
    Private Sub SaveOption()
        Dim Filename As String = Application.StartupPath & "\DatabaseOption.txt"
        Dim Auto As String = "0"
        Dim Dbtype As String = "0"
        If CheckBoxAuto.Checked = False Then Auto = "0" Else Auto = "1"
        If LabelDbtype.Text = "MS Access" Then Dbtype = "0" Else Dbtype = "1"
        Using Writer As StreamWriter = System.IO.File.CreateText(Filename)
            Writer.WriteLine(Dbtype)
            Writer.WriteLine(TxtAccData.Text)
            Writer.WriteLine(TxtServerName.Text)
            Writer.WriteLine(TxtDBName.Text)
            Writer.WriteLine(TxtUsername.Text)
            Writer.WriteLine(TxtPassword.Text)
            Writer.WriteLine(Auto)
            Writer.Close()
        End Using
        MessageBox.Show("บันทึก Database option เสร็จสมบรูณ์ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Sub RadioButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        ' Switches to Access mode by setting the label text that BtnConnect_Click and SaveOption
        ' test. It shows the file-path controls and hides the SQL Server fields.
        LabelDbtype.Text = "MS Access"
        TxtAccData.Visible = True
        BtnOpen.Visible = True
        TxtServerName.Visible = False
        TxtDBName.Visible = False
        TxtUsername.Visible = False
        TxtPassword.Visible = False
        PictureBoxSQL.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBoxSQL.Visible = True
        PictureBoxAccess.Visible = False
        TabPage1.Text = "MS Access"
        TabPage2.Text = "About program"
        TabControl.SelectedTab = TabPage1
    End Sub

    Private Sub RadioButton2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        ' Switches to SQL Server mode, the reverse of RadioButton1_Click_1. It hides the file-path
        ' controls, shows the server, database and login fields, and selects TabPage2.
        LabelDbtype.Text = "MS SQL Server"
        TxtAccData.Visible = False
        BtnOpen.Visible = False
        PictureBoxAccess.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBoxAccess.Visible = True
        TabPage1.Text = "About program"
        TabPage2.Text = "MS SQL Server"
        TabControl.SelectedTab = TabPage2
        TxtServerName.Visible = True
        TxtDBName.Visible = True
        TxtUsername.Visible = True
        TxtPassword.Visible = True
        PictureBoxSQL.Visible = False
        TabControl.SelectedTab = TabPage2
    End Sub
End Class
