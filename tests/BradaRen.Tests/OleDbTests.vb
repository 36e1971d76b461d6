Imports System.IO
Imports System.Reflection

''' <summary>
''' The database as the programs reach it through stubs/OleDb: opened as Frm_main opens it. (The
''' OleDb classes can't be named here, the framework declares them too: TestSupport's Query makes them.)
''' </summary>
Public Class OleDbTests

    ''' <summary>A server given by its address (a digit first) is reached as TimerLogin_Tick builds
    ''' the string for it: port 1433 over TCP/IP. (An open login window stands for the login it shows.)</summary>
    <Fact>
    Public Sub StartConnectsToAServerGivenByAddress()
        Dim file As String = NewDatabase()
        Dim catalog As String = "BradaRenAddress"
        Dim catalogFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, catalog & ".mdb")
        Dim settings As String = Path.Combine(Application.StartupPath, "DatabaseOption.txt")
        IO.File.Copy(file, catalogFile, True)
        IO.File.WriteAllLines(settings, {"1", "", "127.0.0.1", catalog, "sa", "secret", "1"})
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerMessages(messages)
        Dim login As New Form With {.Name = "Frm_login"}
        Dim main As New Frm_main
        Try
            login.Show()
            GetType(Frm_main).GetMethod("TimerLogin_Tick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, {Nothing, EventArgs.Empty})
            Assert.Empty(messages)
            Assert.Equal("C-Database Status : SQL Server [ Server Name : 127.0.0.1 ]  [ Database Name : " & catalog & " ]", main.DataStatus.Text)
            Assert.Equal("Provider=sqloledb;Data Source=127.0.0.1,1433;Network Library=DBMSSOCN;Initial Catalog=" & catalog & ";User ID=sa;Password=secret;", myModule.myStrConn)
            myModule.myConn.Open()
            Assert.Equal("001", Query("Select * From Personcode Where Prguser='Y' Order By Personcode"))
        Finally
            myModule.myConn.Close()
            answering.Dispose()
            login.Dispose()
            main.Dispose()
            IO.File.Delete(settings)
            IO.File.Delete(catalogFile)
        End Try
    End Sub

End Class
