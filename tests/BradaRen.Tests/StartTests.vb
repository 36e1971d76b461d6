Imports System.IO

''' <summary>
''' The start of BradaRen and its main window: TimerLogin_Tick connecting with DatabaseOption.txt
''' and showing the login, the login's password check, and a ribbon item opening its screen under
''' CheckForm and OpenPermission. Frm_main's Load is never run: it would spend a start of the trial.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' Counts open windows by Name, not by type, across Application.OpenForms. A screen opened
    ''' twice counts 2 and a closed one counts 0, which is what the final assertions of these tests
    ''' compare against.
    ''' </summary>
    Private Shared Function OpenCount(ByVal name As String) As Integer
        Return Application.OpenForms.Cast(Of Form)().Count(Function(f) f.Name = name)
    End Function

    <Fact>
    Public Sub StartConnectsAndLogsIn()
        ' NewDatabase returns the path of the file it made. That same path goes into the settings
        ' file and must come back inside the DataStatus text.
        Dim file As String = NewDatabase()
        Dim settings As String = Path.Combine(Application.StartupPath, "DatabaseOption.txt")
        ' The first line picks the kind of database. With "0" the status reads Access Database and
        ' the path comes from the second line; the connection test in SystemTests writes "1" and
        ' gets SQL Server.
        IO.File.WriteAllLines(settings, {"0", file, "", "", "", "", "1"})   ' as the build ships it
        ' These shared module fields are reset so that the later assertions see only what this
        ' login writes, not values left by an earlier test.
        myModule.mySN = "120-240-130-407"   ' the serial ReadFile takes from the counter file
        myModule.myUserCode = ""
        myModule.myCompanyName = ""
        Dim main As New Frm_main
        ' The callback acts only on a window named Frm_login: it types the password and presses
        ' the login button. The returned Timer is disposed in Finally so it stops acting on
        ' windows.
        Dim answering As Timer = Answer(
            Sub(window)
                If window.Name = "Frm_login" Then
                    Dim login As Frm_login = CType(window, Frm_login)
                    login.TxtPassword.Text = "admin"
                    login.Btnlogin.PerformClick()
                End If
            End Sub)
        Try
            ' The timer is started by hand, not through Load. The 10 ms interval makes the first
            ' tick come at once.
            main.TimerLogin.Interval = 10
            main.TimerLogin.Enabled = True
            ' UserStatus stays empty until the tick has connected and the login has gone through,
            ' so its text is the signal to stop waiting.
            WaitFor(Function() main.UserStatus.Text <> "")

            Assert.Equal("C-Database Status : Access Database [ " & file & " ]", main.DataStatus.Text)
            Assert.Equal("[ User Name : 001 - Admin ]", main.UserStatus.Text)
            Assert.Equal("001", myModule.myUserCode)
            ' The expected name is read from the seeded Company table instead of a literal, so the
            ' check holds whatever NewDatabase puts there.
            Assert.Equal(ReadValue("Select Companyname From Company"), myModule.myCompanyName)
            ' No window named Frm_login is left open, so a right password closes the login.
            Assert.Equal(0, OpenCount("Frm_login"))
        Finally
            answering.Dispose()
            main.Dispose()
            ' The settings file is removed so a later start does not read this test's connection.
            IO.File.Delete(settings)
        End Try
    End Sub

    ''' <summary>
    ''' Each row pairs a password with the start of the message it must raise; the empty password
    ''' gets its own message.
    ''' </summary>
    <Theory>
    <InlineData("wrong", "รหัสผ่านไม่ถูกต้อง")>
    <InlineData("", "ไม่มีการป้อนรหัสผ่าน")>
    Public Sub LoginRefusesAWrongOrEmptyPassword(ByVal password As String, ByVal message As String)
        NewDatabase()
        myModule.mySN = "120-240-130-407"
        myModule.myUserCode = ""
        Dim messages As New List(Of String)
        Dim answering As Timer = Answer(
            Sub(window)
                ' Only windows for which MessageText gives a text are taken as message boxes. Each
                ' one is recorded and then closed, so the login click can return.
                If MessageText(window) IsNot Nothing Then
                    messages.Add(MessageText(window))
                    window.Close()
                End If
            End Sub)
        Dim login As New Frm_login
        Try
            login.Show()
            ' A fresh database puts user 001 first in the combo, so only the password needs
            ' typing.
            Assert.Equal("001 : Admin", login.ComboUserName.Text)
            login.TxtPassword.Text = password
            login.Btnlogin.PerformClick()
            WaitFor(Function() messages.Count > 0)

            ' Assert.Single also proves that exactly one message box appeared.
            Assert.StartsWith(message, Assert.Single(messages))
            ' A refused login leaves both shared fields empty and the login window still shown.
            Assert.Equal("", myModule.myFormParameterStrA)
            Assert.Equal("", myModule.myUserCode)
            Assert.True(login.Visible)
        Finally
            answering.Dispose()
            login.Close()
        End Try
    End Sub

    ''' <summary>
    ''' With Canopen True one screen is expected, and with False none.
    ''' </summary>
    <Theory>
    <InlineData(True, 1)>
    <InlineData(False, 0)>
    Public Sub RibbonItemOpensItsScreenOnceWhenPermitted(ByVal canopen As Boolean, ByVal opened As Integer)
        ' The permission row for user 001 on Frm_nationcode sets every other right to 1, so
        ' Canopen alone decides the outcome.
        NewDatabase()
        Execute("Insert Into Permission (Personcode, Formname, Canopen, Canadd, Canedit, Candelete, Canprint, Candesign) Values (?, ?, ?, 1, 1, 1, 1, 1)",
                "001", "Frm_nationcode", canopen)
        Dim main As Frm_main = ShowMain()       ' the screens open inside it
        Try
            ' The second click checks that an already open screen is not opened again: with
            ' Canopen True the count stays 1, not 2.
            main.mnuNationcode.PerformClick()
            main.mnuNationcode.PerformClick()
            ' Pending window messages are processed before the forms are counted.
            Application.DoEvents()

            Assert.Equal(opened, OpenCount("Frm_nationcode"))
        Finally
            CloseMain(screensFirst:=True)
        End Try
    End Sub

End Class
