Imports System.Reflection

''' <summary>
''' Answering the windows a job opens (a modal login, a message box) and the main window as the
''' program runs it: the default instance of Frm_main (My.Forms.Frm_main, which Frm_login,
''' Frm_company and Frm_datalogin reach by name), shown without its Load (the trial counter).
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

    Public Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(30)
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

    ''' <summary>Closes the main window and its screens; the next ShowMain makes a new one.</summary>
    Public Sub CloseMain()
        Global.BradaRen.My.MyProject.Forms.Frm_main = Nothing
    End Sub

End Module
