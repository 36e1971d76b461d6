Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite

' The forms share myModule's state and the main window, so tests run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What every ReportDesign test starts from: a fresh database built from the shipped schema, the
''' program's main window, and answers for the modal windows (message boxes, the table picker, the
''' report designer and its file dialog) that a user would give.
''' </summary>
Public Module TestSupport

    Public ReadOnly TestFolder As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>Builds a database file from Database/*.sql (a folder of its own unless given).</summary>
    Public Function NewDatabase(Optional ByVal file As String = Nothing) As String
        If file Is Nothing Then
            Dim folder As String = Path.Combine(Path.GetTempPath(), "ReportDesign.Tests", Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(folder)
            file = Path.Combine(folder, "BradaRen.mdb")
        End If
        IO.File.Delete(file)
        Dim sql As New Text.StringBuilder
        For Each part As String In Directory.GetFiles(Path.Combine(TestFolder, "Database"), "*.sql").OrderBy(Function(f) f)
            sql.AppendLine(IO.File.ReadAllText(part))
        Next
        Using connection As New SqliteConnection("Data Source=" & file)
            connection.Open()
            Using command As SqliteCommand = connection.CreateCommand()
                command.CommandText = sql.ToString()
                command.ExecuteNonQuery()
            End Using
        End Using
        Return file
    End Function

    ''' <summary>A new database, connected as Frm_datalogin leaves an Access connect.</summary>
    Public Function ConnectedDatabase() As String
        Dim file As String = NewDatabase()
        myModule.myConn.Close()
        myModule.myDatabasetype = 0
        myModule.myAccData = file
        myModule.myStrConn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & file
        Return file
    End Function

    ''' <summary>The main window (the default instance, which Frm_datalogin writes its status to), shown.</summary>
    Public Function MainWindow() As Frm_main
        Dim main As Frm_main = Global.ReportDesign.My.MyProject.Forms.Frm_main
        main.Show()
        Return main
    End Function

    ''' <summary>Clicks a menu item of the main window and returns the window it opened inside it.</summary>
    Public Function OpenFromMenu(Of T As Form)(ByVal item As ToolStripMenuItem) As T
        item.PerformClick()
        Return MainWindow().MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>A template in the form the report stand-in reads.</summary>
    Public Function NewTemplate(ByVal title As String, ByVal table As String, ByVal columns As String) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), "ReportDesign.Tests", Guid.NewGuid().ToString("N") & ".mrt")
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, "<Report Title=""" & title & """><DataBand Table=""" & table & """ Columns=""" & columns & """ /></Report>")
        Return file
    End Function

    ''' <summary>Hands each window that opens (a modal dialog or message box) to answerWindow once.</summary>
    Public Function Answer(ByVal answerWindow As Action(Of Form)) As Timer
        Dim seen As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each window As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    Dim shown As Form = window
                    If shown.Visible AndAlso shown.Modal AndAlso seen.Add(shown) Then shown.BeginInvoke(Sub() answerWindow(shown))
                Next
            End Sub
        timer.Start()
        Return timer
    End Function

    ''' <summary>The text of a message box (Mono keeps it in msgbox_text), or Nothing for another window.</summary>
    Public Function MessageText(ByVal window As Form) As String
        Dim field As FieldInfo = window.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(field Is Nothing, Nothing, CStr(field.GetValue(window)))
    End Function

    ''' <summary>Types a file name into a file dialog (Mono's) and presses its Open/Save button.</summary>
    Public Function AnswerFileDialog(ByVal window As Form, ByVal file As String) As Boolean
        Dim owner As FieldInfo = window.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim dialog As FileDialog = If(owner Is Nothing, Nothing, TryCast(owner.GetValue(window), FileDialog))
        If dialog Is Nothing Then Return False
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = file
        CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick()
        Return True
    End Function

    ''' <summary>
    ''' Presses a key in a control as the keyboard does: the message loop's preprocessing, then the
    ''' key-down message to the control, which its form sees first only with KeyPreview.
    ''' </summary>
    Public Sub PressKey(ByVal control As Control, ByVal key As Keys)
        Dim message As Message = Message.Create(control.Handle, &H100, New IntPtr(key), IntPtr.Zero)
        If control.PreProcessMessage(message) Then Return
        GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {message})
    End Sub

    ''' <summary>A control of a window by its name (the stand-ins' windows name theirs).</summary>
    Public Function Find(Of T As Control)(ByVal window As Form, ByVal name As String) As T
        Return CType(window.Controls.Find(name, True).Single(), T)
    End Function

    Public Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(30)
        Do Until done() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>The first value of a query on a database file, read directly.</summary>
    Public Function ReadValue(ByVal file As String, ByVal sql As String) As Object
        Using connection As New SqliteConnection("Data Source=" & file & ";FailIfMissing=True")
            connection.Open()
            Using command As SqliteCommand = connection.CreateCommand()
                command.CommandText = sql
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

End Module
