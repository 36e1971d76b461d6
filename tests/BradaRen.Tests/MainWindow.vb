Imports System.Reflection

''' <summary>
''' Driving the program's windows as a user does: answering the windows a job opens (a modal
''' login, a seek dialog, a message box, a report window), the main window as the program runs it
''' (the default instance of Frm_main, which Frm_login, Frm_company, Frm_roomstatus and Frm_sale
''' reach by name, shown without its Load: the trial counter), and the boxes, keys and grids of a form.
''' </summary>
Public Module MainWindow

    ''' <summary>Hands each window that shows to answerWindow once, after it shows.</summary>
    Public Function Answer(ByVal answerWindow As Action(Of Form)) As Timer
        Dim seen As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each window As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    Dim shown As Form = window
                    If shown.Visible AndAlso seen.Add(shown) Then shown.BeginInvoke(Sub() answerWindow(shown))
                Next
            End Sub
        timer.Start()
        Return timer
    End Function

    ''' <summary>
    ''' Answers the windows that show after it starts: a message box is noted and answered Yes; any
    ''' other window (a seek dialog, a report window) is handed to answerWindow once.
    ''' </summary>
    Public Function AnswerYes(ByVal messages As List(Of String), Optional ByVal answerWindow As Action(Of Form) = Nothing) As Timer
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each window As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If Not window.Visible OrElse Not seen.Add(window) Then Continue For
                    If MessageText(window) IsNot Nothing Then
                        messages.Add(MessageText(window))
                        window.DialogResult = DialogResult.Yes
                    ElseIf answerWindow IsNot Nothing Then
                        Dim shown As Form = window
                        shown.BeginInvoke(Sub() answerWindow(shown))
                    End If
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

    ''' <summary>Keeps the text of each message box and answers a question Yes, any other message OK.</summary>
    Public Function AnswerMessages(ByVal messages As List(Of String)) As Timer
        Return Answer(
            Sub(window)
                If MessageText(window) IsNot Nothing Then
                    messages.Add(MessageText(window))
                    window.DialogResult = If(MessageText(window).EndsWith("?"), DialogResult.Yes, DialogResult.OK)
                End If
            End Sub)
    End Function

    ''' <summary>Runs the message loop until done, for at most the seconds given.</summary>
    Public Sub WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until done() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>The program's main window, shown without its Load, connected as TimerLogin_Tick leaves it.</summary>
    Public Function ShowMain() As Frm_main
        Dim main As Frm_main = Global.BradaRen.My.MyProject.Forms.Frm_main
        GetType(Form).GetEvent("Load").RemoveEventHandler(main, [Delegate].CreateDelegate(GetType(EventHandler), main, "Frm_main_Load"))
        main.DataStatus.Text = "C-Database Status : Access Database [ " & DatabaseFile & " ]"
        main.Show()
        Return main
    End Function

    ''' <summary>
    ''' Shows the main window and clicks its items in turn (a ribbon tab, then the screen's button or
    ''' menu item); returns the screen they opened in it.
    ''' </summary>
    Public Function OpenScreen(Of T As Form)(ByVal ParamArray items() As Func(Of Frm_main, Object)) As T
        Dim main As Frm_main = ShowMain()
        For Each item As Func(Of Frm_main, Object) In items
            item(main).PerformClick()
        Next
        Return main.MdiChildren.OfType(Of T)().Single()
    End Function

    ''' <summary>Waits (at most the seconds given) until a screen of the kind opens in the main window (its timers open some) and returns it.</summary>
    Public Function Opened(Of T As Form)(ByVal main As Frm_main, ByVal seconds As Integer) As T
        WaitFor(Function() main.MdiChildren.OfType(Of T)().Any(), seconds)
        Return main.MdiChildren.OfType(Of T)().Single()
    End Function

    ''' <summary>
    ''' Closes the main window (its screens go with it; when asked, they are closed first, as a user
    ''' closes them, which runs their FormClosed); the next ShowMain makes a new one.
    ''' </summary>
    Public Sub CloseMain(Optional ByVal screensFirst As Boolean = False)
        If screensFirst Then
            For Each screen As Form In Global.BradaRen.My.MyProject.Forms.Frm_main.MdiChildren
                screen.Close()
            Next
        End If
        Global.BradaRen.My.MyProject.Forms.Frm_main = Nothing
    End Sub

    ''' <summary>A control of a window by its name (the stand-ins' windows name theirs).</summary>
    Public Function Find(Of T As Control)(ByVal window As Form, ByVal name As String) As T
        Return CType(window.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>Leaves a box, as tabbing out of it does.</summary>
    Public Sub LeaveBox(ByVal box As Control)
        GetType(Control).GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>Calls a handler of the form that the user would reach by leaving a box.</summary>
    Public Sub Leave(ByVal form As Form, ByVal handler As String)
        form.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {form, EventArgs.Empty})
    End Sub

    ''' <summary>Presses a key on the form (F2 save, F5 print, F6 design...).</summary>
    Public Sub PressKey(ByVal form As Form, ByVal key As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {New KeyEventArgs(key)})
    End Sub

    Public Sub SetCell(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal row As Integer, ByVal field As String, ByVal value As Object)
        view.FocusedRowHandle = row
        view.SetFocusedRowCellValue(view.Columns(field), value)
    End Sub

    ''' <summary>Clicks a button as the mouse does: the button takes the focus, then its Click runs.</summary>
    Public Sub ClickButton(ByVal button As Button)
        button.Focus()
        Application.DoEvents()
        button.PerformClick()
    End Sub

    ''' <summary>Clicks a row of a grid on screen (a double click when asked), as the mouse does.</summary>
    Public Sub ClickRow(ByVal grid As Control, ByVal row As Integer, Optional ByVal twice As Boolean = False)
        Dim cells As DataGridView = CType(grid.Controls(0), DataGridView)
        Dim args As New DataGridViewCellMouseEventArgs(0, row, 5, 5, New MouseEventArgs(MouseButtons.Left, If(twice, 2, 1), 5, 5, 0))
        GetType(DataGridView).GetMethod(If(twice, "OnCellMouseDoubleClick", "OnCellMouseClick"), BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(cells, {args})
    End Sub

    ''' <summary>Clicks the button at the right of a grid cell (its lookup).</summary>
    Public Sub ClickCellButton(ByVal grid As DevExpress.XtraGrid.GridControl, ByVal row As Integer, ByVal field As String)
        Dim cells As DataGridView = CType(grid.Controls(0), DataGridView)
        Dim column As DataGridViewColumn = cells.Columns(field)
        cells.CurrentCell = cells.Rows(row).Cells(column.Index)
        GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(
            cells, {New DataGridViewCellMouseEventArgs(column.Index, row, column.Width - 3, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
    End Sub

    ''' <summary>Searches in a seek dialog (its first search: today's documents, or every row) and double-clicks a row of what it found.</summary>
    Public Sub Pick(ByVal seek As Form, Optional ByVal row As Integer = 0, Optional ByVal grid As String = "GridControl")
        Find(Of Button)(seek, "BtnSeek").PerformClick()
        ClickRow(Find(Of Control)(seek, grid), row, True)
    End Sub

    ''' <summary>Prints (F5): the rows of the table in the report window (-1 without its band), which is then closed.</summary>
    Public Function Print(ByVal form As Form, ByVal table As String) As Integer
        PressKey(form, Keys.F5)
        Dim preview As Form = Application.OpenForms.OfType(Of Stimulsoft.Report.StiPreviewForm)().Single()
        Dim found As Control() = preview.Controls.Find(table, True)
        Print = If(found.Length = 0, -1, CType(found(0), ListView).Items.Count)
        preview.Close()
    End Function

    ''' <summary>Designs (F6): the title of the template the designer opens, which is then closed.</summary>
    Public Function Design(ByVal form As Form) As String
        Dim title As String = Nothing
        Dim designing As Timer = AnswerYes(New List(Of String),
            Sub(w)
                If TypeOf w Is Stimulsoft.Report.StiDesignerForm Then
                    title = w.Controls.Find("Title", True)(0).Text
                    w.Close()
                End If
            End Sub)
        PressKey(form, Keys.F6)
        designing.Dispose()
        Return title
    End Function

    ''' <summary>The open report preview, or Nothing.</summary>
    Public Function Preview() As Form
        Return Application.OpenForms.Cast(Of Form)().SingleOrDefault(Function(f) f.GetType().Name = "StiPreviewForm")
    End Function

    ''' <summary>The cell texts of each row of a report window's list (a data band, its variables).</summary>
    Public Function Cells(ByVal window As Form, ByVal list As String) As String()()
        Return Find(Of ListView)(window, list).Items.Cast(Of ListViewItem)().Select(
            Function(item) item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()).ToArray()
    End Function

    ''' <summary>The tables a report designer window was given (its Data tree).</summary>
    Public Function DesignerTables(ByVal designer As Form) As String()
        Return Find(Of TreeView)(designer, "Data").Nodes.Cast(Of TreeNode)().Select(Function(node) node.Text).ToArray()
    End Function

End Module
