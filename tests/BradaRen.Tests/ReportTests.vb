Imports System.IO

''' <summary>
''' The print (F5) and design (F6) jobs of a form through the report stand-in: the template the
''' form loads, the variables it sets and the table it registers reach the preview; a template
''' edited and saved in the designer is the one the next print loads; a missing template stops
''' the print with the form's message.
''' </summary>
Public Class ReportTests

    ''' <summary>Runs the action on every tick while a dialog is open (the designer, a message box).</summary>
    Private Shared Function OnDialog(ByVal action As Action(Of Form)) As Timer
        ' The timer ticks on the UI thread whenever a message loop runs, including the loop of a
        ' modal dialog. The action can therefore reach a dialog while the click that opened it has
        ' not yet returned.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' The open forms are copied to a list first because the action may close a window,
                ' and changing Application.OpenForms while enumerating it would throw.
                For Each window As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    ' Only visible modal windows are handed over, so the form under test is left
                    ' alone. A window keeps getting the action on every tick until it closes, so
                    ' the actions must tolerate a repeat.
                    If window.Modal AndAlso window.Visible Then action(window)
                Next
            End Sub
        timer.Start()
        ' The caller owns the timer and disposes it in its Finally; until then it keeps acting on
        ' any later dialog.
        Return timer
    End Function

    <Fact>
    Public Sub PrintShowsTheTemplateWithTheFormsVariablesAndRows()
        NewDatabase()
        ' Row 02 goes in before 01, so the order 01, 02 expected in the preview comes from the
        ' print, not from the insertion order.
        Execute("Insert Into Occcode(Occcode,Occdes) Values ('02','ครู')")
        Execute("Insert Into Occcode(Occcode,Occdes) Values ('01','แพทย์')")
        Dim form As New Frm_occcode
        Try
            form.Show()
            form.ToolStripPrint.PerformClick()
            Dim shown As Form = Preview()
            Assert.NotNull(shown)
            Try
                Assert.Equal("รายงานรหัสอาชีพ", Find(Of Control)(shown, "Title").Text)
                ' Companyname and Printname are the two variables the form sets before the print,
                ' in that order.
                Assert.Equal({New String() {"Companyname", "Example Hospitality Systems Co."}, New String() {"Printname", "Admin"}},
                             Cells(shown, "Variables"))
                Assert.Equal({New String() {"01", "แพทย์"}, New String() {"02", "ครู"}}, Cells(shown, "Occcode"))
            Finally
                shown.Close()
            End Try
        Finally
            form.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DesignSavesTheEditedTemplateThatTheNextPrintLoads()
        NewDatabase()
        Execute("Insert Into Occcode(Occcode,Occdes) Values ('01','แพทย์')")
        ' The template is copied into a fresh Reports folder beside the test database, and
        ' myReportPath points there. The designer saves over the copy while both the design and
        ' the print read it.
        Dim folder As String = Path.Combine(Path.GetDirectoryName(DatabaseFile), "Reports")
        Directory.CreateDirectory(folder)
        File.Copy(Path.Combine(myReportPath, "Rep_occcode.mrt"), Path.Combine(folder, "Rep_occcode.mrt"))
        myReportPath = folder
        Dim designed As Boolean = False
        Dim designing As Timer = OnDialog(
            Sub(window)
                ' Other modal windows also reach this action, so only the designer is edited.
                If window.GetType().Name <> "StiDesignerForm" Then Return
                Find(Of Control)(window, "Title").Text = "Occupations"
                ' Cell 1 of band row 0 becomes Occdes, which is why the print below shows one cell
                ' per row, the description alone.
                Find(Of DataGridView)(window, "Bands").Rows(0).Cells(1).Value = "Occdes"
                Find(Of Button)(window, "Save").PerformClick()
                designed = True
                window.Close()
            End Sub)
        Dim form As New Frm_occcode
        Try
            form.Show()
            form.ToolStripDesign.PerformClick()
            ' The designer is modal, so PerformClick returns only after the timer has saved and
            ' closed it; the flag proves the handler ran.
            Assert.True(designed)
            form.ToolStripPrint.PerformClick()
            Dim shown As Form = Preview()
            Assert.NotNull(shown)
            Try
                Assert.Equal("Occupations", Find(Of Control)(shown, "Title").Text)
                Assert.Equal({New String() {"แพทย์"}}, Cells(shown, "Occcode"))
            Finally
                shown.Close()
            End Try
        Finally
            designing.Dispose()
            form.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PrintWithoutItsTemplateShowsTheFormsMessage()
        NewDatabase()
        Execute("Insert Into Occcode(Occcode,Occdes) Values ('01','แพทย์')")
        ' The database folder holds no Rep_occcode.mrt, so pointing the report path there makes
        ' the template missing.
        myReportPath = Path.GetDirectoryName(DatabaseFile)
        Dim messages As New List(Of String)
        Dim closing As Timer = OnDialog(
            Sub(window)
                ' A box whose DialogResult is set closes only when its loop next runs, so a later
                ' tick may still see it; the None check keeps one box from being recorded twice.
                If MessageText(window) Is Nothing OrElse window.DialogResult <> DialogResult.None Then Return
                messages.Add(MessageText(window))
                window.DialogResult = DialogResult.OK
            End Sub)
        Dim form As New Frm_occcode
        Try
            form.Show()
            form.ToolStripPrint.PerformClick()
            ' No preview may appear, and exactly one box is expected, naming the missing file.
            Assert.Null(Preview())
            Dim message As String = Assert.Single(messages)
            Assert.StartsWith("ไม่สามารถจัดการข้อมูล เนื่องจาก ", message)
            Assert.Contains("Rep_occcode.mrt", message)
        Finally
            closing.Dispose()
            form.Dispose()
        End Try
    End Sub

End Class
