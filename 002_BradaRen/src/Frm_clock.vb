''' <summary>
''' Drives a digital and analog clock: on each TimerClock tick it reads the local time, shifts it by
''' a whole-hour offset chosen by the timezone combo's index, and then writes the result to a label
''' and to three gauge pointers. The load handler sets the combo to index 0, so the clock starts on
''' unshifted local time. Double-clicking the title label swaps the gauge for a picture. Clicking
''' the picture swaps them back.
''' </summary>
Public Class Frm_clock
#Region " Coding "

    Private Sub TimerClock_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerClock.Tick
        ' If SelectedIndex matches none of 0 to 14, for example -1 when nothing is selected, dtNow
        ' keeps Date's default value.
        Dim dtNow As Date
        If ComboTimezone.SelectedIndex = 0 Then
            dtNow = Now
        End If
        If ComboTimezone.SelectedIndex = 1 Then
            ' A negative offset moves the time back, so index 1 turns 00:30 into 23:30 of the
            ' previous day.
            dtNow = DateAdd(DateInterval.Hour, -1, Now)
        End If
        If ComboTimezone.SelectedIndex = 2 Then
            dtNow = DateAdd(DateInterval.Hour, -4, Now)
        End If
        If ComboTimezone.SelectedIndex = 3 Then
            dtNow = DateAdd(DateInterval.Hour, -5, Now)
        End If
        If ComboTimezone.SelectedIndex = 4 Then
            dtNow = DateAdd(DateInterval.Hour, -6, Now)
        End If
        If ComboTimezone.SelectedIndex = 5 Then
            dtNow = DateAdd(DateInterval.Hour, -7, Now)
        End If
        If ComboTimezone.SelectedIndex = 6 Then
            dtNow = DateAdd(DateInterval.Hour, -11, Now)
        End If
        If ComboTimezone.SelectedIndex = 7 Then
            dtNow = DateAdd(DateInterval.Hour, -12, Now)
        End If
        If ComboTimezone.SelectedIndex = 8 Then
            dtNow = DateAdd(DateInterval.Hour, -13, Now)
        End If
        If ComboTimezone.SelectedIndex = 9 Then
            dtNow = DateAdd(DateInterval.Hour, -15, Now)
        End If
        If ComboTimezone.SelectedIndex = 10 Then
            dtNow = DateAdd(DateInterval.Hour, -17, Now)
        End If
        If ComboTimezone.SelectedIndex = 11 Then
            ' Indexes 11 to 14 add hours instead of subtracting them.
            dtNow = DateAdd(DateInterval.Hour, 5, Now)
        End If
        If ComboTimezone.SelectedIndex = 12 Then
            dtNow = DateAdd(DateInterval.Hour, 3, Now)
        End If
        If ComboTimezone.SelectedIndex = 13 Then
            dtNow = DateAdd(DateInterval.Hour, 2, Now)
        End If
        If ComboTimezone.SelectedIndex = 14 Then
            dtNow = DateAdd(DateInterval.Hour, 1, Now)
        End If
        LabelTimenow.Text = dtNow
        ' Folds the 24-hour clock onto a 12-hour dial, so 15:00 becomes 3, while 0 and 12 stay as
        ' they are.
        If dtNow.Hour > 12 Then
            GaugeContainer.CircularGauges.Item("Default").Pointers.Item("Hour").Value = dtNow.Hour - 12
        Else
            GaugeContainer.CircularGauges.Item("Default").Pointers.Item("Hour").Value = dtNow.Hour
        End If
        ' Dividing by 5 maps 0 to 59 onto the 12-mark dial; 47 minutes gives 9.4.
        GaugeContainer.CircularGauges.Item("Default").Pointers.Item("Min").Value = dtNow.Minute / 5
        GaugeContainer.CircularGauges.Item("Default").Pointers.Item("Sec").Value = dtNow.Second / 5
    End Sub

    Private Sub LabelPrisarix_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPrisarix.DoubleClick
        LabelPrisarix.Text = "Hi ! my name is printer"
        ' PicturePrinter_Click reverses both visibility flags and restores the title text.
        GaugeContainer.Visible = False
        PicturePrinter.Visible = True
    End Sub

    Private Sub PicturePrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicturePrinter.Click
        LabelPrisarix.Text = "Prisarix Clock"
        GaugeContainer.Visible = True
        PicturePrinter.Visible = False
    End Sub

    Private Sub Frm_clock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboTimezone.SelectedIndex = 0
    End Sub

#End Region

End Class
