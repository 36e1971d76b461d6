Imports System.Data.Common
Imports System.IO
Imports System.Reflection

''' <summary>
''' The database as the programs reach it through stubs/OleDb: opened as Frm_main opens it, and the
''' code's own statements in the Jet and SQL Server dialects. (The OleDb classes can't be named
''' here, the framework declares them too: TestSupport's Command, Query and Run make them.)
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

    <Fact>
    Public Sub MissingFileOrProviderFailsAsOleDb()
        NewDatabase()
        Assert.Throws(Of ArgumentException)(Sub() myModule.myConn.ConnectionString = "Data Source=BRADASERVER;Initial Catalog=BradaRen;User ID=sa;Password=x")
        myModule.myConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Path.Combine(Path.GetTempPath(), "none", "BradaRen.mdb")
        Assert.ThrowsAny(Of DbException)(Sub() myModule.myConn.Open())
        Assert.False(IO.File.Exists(Path.Combine(Path.GetTempPath(), "none", "BradaRen.mdb")))
    End Sub

    ''' <summary>A date written as the code writes it is found by = and Between as the code searches,
    ''' with the literals SeekDate makes for Access (#MM/dd/yyyy#) and SQL Server ('yyyyMMdd').</summary>
    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    Public Sub DateWrittenIsFoundBySeekDate(ByVal databaseType As Integer)
        NewDatabase()
        myModule.myDatabasetype = databaseType
        Dim day As Date = #2/5/2024#
        myModule.myConn.Open()
        ' Frm_guestmsg.vb:356, CheckDate in the text; Frm_roomtrans.5.vb:13, CheckDate as a value;
        ' a DateTime value; and the upgrade tool's Jet literal.
        Run("Insert Into Guestmsg (Msgday,Msgtime,Usercode,Username,Refdoc,Roomcode,Guestcode,Guesttitle,Guestname,Msg1,Msg2,Msg3,Msg4,Msg5,Msgstatus)" &
            " Values ('" & CheckDate(day) & "','10:00','001','Admin','','101','','','','hello','','','','','N')")
        Run("Insert Into Programlog(Systemevent,Refdoc,Days,Times,Eventdata,Usercode) Values ('SA',?,?,?,?,?)", "F1", CheckDate(day), "10:00", "move", "001")
        Run("Insert Into Programlog(Systemevent,Refdoc,Days,Times,Eventdata,Usercode) Values ('SA',?,?,?,?,?)", "F2", day.AddDays(1), "10:00", "move", "001")
        Run("Insert Into Salehead(Docno,Beginday,Endday) Values ('F3', #02/04/2024#, #02/06/2024#)")
        Assert.Equal("2024-02-05 00:00:00", ReadValue("Select Days || '' From Programlog Where Refdoc='F1'"))
        Assert.Equal("2024-02-06 00:00:00", ReadValue("Select Days || '' From Programlog Where Refdoc='F2'"))

        Assert.Equal("hello", Query("Select Msg1 From Guestmsg Where Msgday =" & SeekDate(day) & " "))
        Assert.Equal(2L, Query("Select Count(*) From Programlog Where Days Between" & SeekDate(day) & " And " & SeekDate(day.AddDays(1)) & " "))
        Assert.Equal("F3", Query("Select Docno From Salehead Where " & SeekDate(day) & " Between Beginday And Endday And " & SeekDate(day) & " <> Endday"))
        Assert.Equal(day, Query("Select Msgday From Guestmsg"))
        myModule.myConn.Close()
    End Sub

    ''' <summary>Frm_roomtrans.4.vb:278: the values bind by position, not by their names (the
    ''' room's new code is named @Roomcode, the old one @RoomBefore).</summary>
    <Fact>
    Public Sub ParametersBindByPosition()
        NewDatabase()
        Execute("Insert Into Saledetail(Docno,Roomcode,Night) Values ('F1','101',1)")
        Dim cmd As Object = Command("Update Saledetail Set Roomcode=?, Roomtypecode=?, Roomtypedes=?, Roompricetype=?, ABF=?, Roomprice=?, Roombfprice=?, Price=?, Night=?, Roomamount=?, Stamount=?, Stcostamount=?, Saleamount=?, Roomcost=?, Bfcost=?, Totalpax=?   Where Docno=? And Roomcode=? ")
        Dim names As String() = {"@Roomcode", "@Roomtypecode", "@Roomtypedes", "@Roompricetype", "@ABF", "@Roomprice", "@Roombfprice", "@Price", "@Night",
                                 "@Roomamount", "@Stamount", "@Stcostamount", "@Saleamount", "@Roomcost", "@Bfcost", "@Totalpax", "@Docno", "@RoomBefore"}
        Dim values As Object() = {"102", "STD", "Standard", "A", "Y", 1000D, 100D, 1100D, 2, 2200D, 0D, 0D, 2200D, 0D, 0D, 2, "F1", "101"}
        For i As Integer = 0 To names.Length - 1
            cmd.Parameters.AddWithValue(names(i), values(i))
        Next
        myModule.myConn.Open()
        cmd.ExecuteNonQuery()
        myModule.myConn.Close()
        Assert.Equal("102", ReadValue("Select Roomcode From Saledetail Where Docno='F1'"))
        Assert.Equal(2200D, CDec(ReadValue("Select Roomamount From Saledetail")))
    End Sub

    ''' <summary>Month() and Year() (Frm_reprsv.vb:455), / as a real division (Frm_open.vb:415, the
    ''' average cost), the update through View_stcode (Frm_open.vb:1069), and typed values.</summary>
    <Fact>
    Public Sub ReportAndStockStatementsRun()
        NewDatabase()
        Execute("Insert Into RSVhead(Docno,Days,Beginday,Endday,Rsvstatus) Values ('R1','2024-03-01 00:00:00','2024-03-10 00:00:00','2024-03-12 00:00:00','R')")
        Execute("Insert Into RSVdetail(Docno,Roomtypecode,Roomquan,Night) Values ('R1','STD',1,2)")
        Execute("Insert Into Recvsthead(Docno,Days) Values ('RC1','2024-03-01 00:00:00')")
        Execute("Insert Into Recvstdetail(Docno,Stcode,Addquan,Amount) Values ('RC1','S1',3,1000)")
        Execute("Insert Into Stcodehead(Stcode,Cuttype,Stquan,Totalstquan) Values ('S1','Y',10,10)")
        Execute("Insert Into Stcodedetail(Stcode,Stitem,Usecount,Stcut) Values ('S1',1,'pc',1)")
        myModule.myConn.Open()

        Assert.Equal("R1", Query("Select * From View_rsv  Where Rsvstatus='R'  And Roomtypecode = ?  And Month(Beginday) =3  And Year(Beginday) =2024  Order By Docno", "STD"))
        Dim cost As Object = Query("Select (Sum(Amount)/Sum(Addquan)) As Costs From View_recvst Where Days Between " & SeekDate(myDatebegin) & " And " & SeekDate(#3/31/2024#) & "And Stcode=?", "S1")
        Assert.Equal(333.33, Math.Round(CDbl(cost), 2))
        Run("Update View_stcode Set Stquan=7,Totalstquan=7 Where Stcode=?", "S1")
        Assert.Equal(7D, ReadValue("Select Stquan From Stcodehead"))

        Dim company As Object = Command("Select * From Company ").ExecuteReader()
        company.Read()
        Assert.IsType(Of Date)(company("Datebegin"))
        Assert.IsType(Of Decimal)(company("Taxrate"))
        company.Close()
        Dim template As New DataSet
        Dim adapter As Object = Activator.CreateInstance(myModule.myConn.GetType().Assembly.GetType("System.Data.OleDb.OleDbDataAdapter"),
            "SELECT Docno,Days,Roomcode,Totalnight ,Roomprice, Totalall As Sumstprice From View_sale  Where Docno ='Blank' ", myModule.myConn)
        adapter.Fill(template, "View_sale")
        Assert.Equal(GetType(Date), template.Tables("View_sale").Columns("Days").DataType)
        Assert.Equal(GetType(Decimal), template.Tables("View_sale").Columns("Sumstprice").DataType)
        myModule.myConn.Close()
    End Sub

    ''' <summary>The statements of the upgrade tool (Yes, dbo., a date string into a DATETIME column)
    ''' and of ReportDesign's table list (EXEC sp_tables) over a SQL Server connection.</summary>
    <Fact>
    Public Sub SqlServerAndJetStatementsOfTheOtherPrograms()
        Dim file As String = NewDatabase()
        Execute("Insert Into Permission(Personcode,Formname,Canopen,Candesign) Values ('001','Frm_sale',1,0)")
        Execute("Insert Into Salestlink(Docno,Roomcode,Item) Values ('F1','101',1)")
        myModule.myConn.Open()
        Run("Update Permission Set Candesign=Yes ")
        myModule.myConn.Close()
        Assert.Equal(True, ReadValue("Select Candesign From Permission"))

        Dim catalogFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BradaRenSql.mdb")
        IO.File.Copy(file, catalogFile, True)
        DatabaseFile = catalogFile
        Try
            myModule.myConn.ConnectionString = "Provider=sqloledb;Data Source=BRADASERVER;Initial Catalog=BradaRenSql;User ID=sa;Password=x;"
            Dim tables As New DataSet
            Dim adapter As Object = Activator.CreateInstance(myModule.myConn.GetType().Assembly.GetType("System.Data.OleDb.OleDbDataAdapter"),
                "EXEC sp_tables @table_type=""'TABLE'""", myModule.myConn)
            adapter.Fill(tables, "Showdata")
            Assert.Contains(tables.Tables("Showdata").Rows.Cast(Of DataRow), Function(r) r("TABLE_NAME").Equals("Salehead") AndAlso r("TABLE_TYPE").Equals("TABLE"))
            myModule.myConn.Open()
            Run(" Update Salestlink  Set Saleday= '01/01/2010' ")
            Run(" Drop View  View_recvst")
            Run(" CREATE VIEW dbo.View_recvst AS SELECT     dbo.Recvsthead.*, dbo.Recvstdetail.Stcode, dbo.Recvstdetail.Amount FROM         dbo.Recvsthead INNER JOIN dbo.Recvstdetail ON dbo.Recvsthead.Docno = dbo.Recvstdetail.Docno")
            myModule.myConn.Close()
            Assert.Equal("2010-01-01 00:00:00", ReadValue("Select Saleday || '' From Salestlink"))
            Assert.Equal(0L, ReadValue("Select Count(*) From View_recvst"))
        Finally
            myModule.myConn.Close()
            IO.File.Delete(catalogFile)
        End Try
    End Sub

End Class
