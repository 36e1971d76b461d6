Imports System.IO
Imports Mono.Data.Sqlite

' The forms share myModule's state, so tests run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What every BradaRen test starts from: a fresh database built from the shipped schema and start
''' rows, opened as the program opens it, with the session of the logged-in user 001.
''' </summary>
Public Module TestSupport

    ''' <summary>The folder of the test assembly (Database/*.sql and Reports/ are copied there).</summary>
    Public ReadOnly TestFolder As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>The database file of the running test.</summary>
    Public DatabaseFile As String

    ''' <summary>
    ''' Builds a new database file from Database/*.sql in a temp folder and points myModule at it
    ''' as TimerLogin_Tick does for an Access database (or for a SQL Server one, when asked: the
    ''' catalog BradaRenSql, the file BradaRenSql.mdb in the program's folder), then sets the
    ''' session as login leaves it for user 001 (Frm_main_Load's defaults, which are also the
    ''' shipped Company row). Returns the file.
    ''' </summary>
    Public Function NewDatabase(Optional ByVal sqlServer As Boolean = False) As String
        Dim folder As String = If(sqlServer, TestFolder, Path.Combine(Path.GetTempPath(), "BradaRen.Tests", Guid.NewGuid().ToString("N")))
        Directory.CreateDirectory(folder)
        DatabaseFile = Path.Combine(folder, If(sqlServer, "BradaRenSql.mdb", "BradaRen.mdb"))
        IO.File.Delete(DatabaseFile)
        Dim sql As New Text.StringBuilder
        For Each file As String In Directory.GetFiles(Path.Combine(TestFolder, "Database"), "*.sql").OrderBy(Function(f) f)
            sql.AppendLine(IO.File.ReadAllText(file))
        Next
        Using connection As New SqliteConnection("Data Source=" & DatabaseFile)
            connection.Open()
            Using command As SqliteCommand = connection.CreateCommand()
                command.CommandText = sql.ToString()
                command.ExecuteNonQuery()
            End Using
        End Using

        If myModule.myConn IsNot Nothing Then myModule.myConn.Close()
        myModule.myDatabasetype = If(sqlServer, 1, 0)
        myModule.myStrConn = If(sqlServer, "Provider=sqloledb;Data Source=localhost;Initial Catalog=BradaRenSql;Persist Security Info=True;User ID=sa;Password=",
                                "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & DatabaseFile)
        myModule.myConn = Activator.CreateInstance(myModule.myConn.GetType(), myModule.myStrConn)

        ' Login writes the business day into the Company row (Frm_login.SetCompany).
        Execute("Update Company Set Transdays=?", Now.Date)
        myModule.myUserCode = "001"
        myModule.myUserName = "Admin"
        myModule.myCompanyName = "Example Hospitality Systems Co."
        myModule.myCompanySName = "EH"
        myModule.myCompanyAddr1 = "123 ถนนตัวอย่าง ตำบลตัวอย่าง"
        myModule.myCompanyAddr2 = "อำเภอตัวอย่าง จังหวัดตัวอย่าง 10000"
        myModule.myCompanyTel = "02-5550100"
        myModule.myCompanyFax = "02-5550101"
        myModule.myCompanyReg = "REG-0000"
        myModule.myCompanyTax = "0 00 0 00000 0"
        myModule.myCompanyWeb = "http://www.examplehospitality.example"
        myModule.myCompanyEmail = "info@examplehospitality.example"
        myModule.myTaxrate = 7
        myModule.mySetTax = "1"
        myModule.myRunDoc = "Y"
        myModule.myRunDigit = 5
        myModule.myClearText = "Y"
        myModule.myDatebegin = #1/1/2006#
        myModule.myTransdays = Now.Date
        myModule.myPrintbilltype = "1"
        myModule.myFolioPrinttype = "1"
        myModule.myBilltaxfile = "" : myModule.myBilltmpfile = "" : myModule.myDepositfile = "" : myModule.myFoliofile = ""
        myModule.myBilltaxpreview = "Y" : myModule.myBilltmppreview = "Y" : myModule.myDepositpreview = "Y" : myModule.myFoliopreview = "Y"
        myModule.myFormcolor = "3"
        myModule.mySeekauto = "N"
        myModule.myTimechkin = "06:00"
        myModule.myTimechkout = "12:00"
        myModule.myLogclear = 0
        myModule.mySaleMode = "I"
        myModule.myActivate = "N"
        myModule.myReportPath = Path.Combine(TestFolder, "Reports")
        myModule.myFormParameterStrA = ""
        myModule.myFormParameterStrB = ""
        myModule.myFormParameterStrC = ""
        myModule.myFormParameterStrD = ""
        Return DatabaseFile
    End Function

    ''' <summary>A day from today as the database keeps it (yyyy-MM-dd 00:00:00).</summary>
    Public Function Day(ByVal offset As Integer) As String
        Return Now.Date.AddDays(offset).ToString("yyyy-MM-dd HH:mm:ss")
    End Function

    ''' <summary>Runs a statement on the test database directly (to arrange rows); ? takes the values.</summary>
    Public Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
        ReadValue(sql, values)
    End Sub

    ''' <summary>The first value of a query on the test database, read directly (Nothing without a row).</summary>
    Public Function ReadValue(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using connection As New SqliteConnection("Data Source=" & DatabaseFile & ";FailIfMissing=True")
            connection.Open()
            Using command As SqliteCommand = connection.CreateCommand()
                command.CommandText = sql
                For Each value As Object In values
                    command.Parameters.Add(New SqliteParameter() With {.Value = value})
                Next
                Dim result As Object = command.ExecuteScalar()
                Return If(IsDBNull(result), Nothing, result)
            End Using
        End Using
    End Function

    ' Statements through the program's own connection (myModule.myConn, opened by the caller). The
    ' OleDb classes can't be named here, the framework declares them too: commands are made beside
    ' myConn's class.

    Public Function Command(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Dim cmd As Object = Activator.CreateInstance(myModule.myConn.GetType().Assembly.GetType("System.Data.OleDb.OleDbCommand"))
        cmd.CommandText = sql
        cmd.Connection = myModule.myConn
        For Each value As Object In values
            cmd.Parameters.AddWithValue("?", value)
        Next
        Return cmd
    End Function

    Public Function Query(ByVal sql As String) As Object
        Dim reader As Object = Command(sql).ExecuteReader()
        reader.Read()
        Dim value As Object = If(reader.HasRows, reader(0), Nothing)
        reader.Close()
        Return value
    End Function

    Public Sub Run(ByVal sql As String, ByVal ParamArray values() As Object)
        Command(sql, values).ExecuteNonQuery()
    End Sub

End Module
