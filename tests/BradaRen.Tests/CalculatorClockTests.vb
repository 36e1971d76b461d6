''' <summary>
''' The Calculator and the Clock as Frm_main opens them: a sum keyed into Frm_calculator, and
''' Frm_clock's tick moving the Hour, Min and Sec pointers to the time of the chosen zone.
''' </summary>
Public Class CalculatorClockTests

    <Fact>
    Public Sub CalculatorWorksOutWhatIsKeyedIn()
        Using f As New Frm_calculator
            f.Show()
            For Each k As String In {"1", "2", ".", "5", "x", "4", "-", "8", "="}
                f.Calc.Controls.OfType(Of Button)().First(Function(b) b.Text = k).PerformClick()
            Next
            Assert.Equal("42.", f.Calc.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClockTickSetsThePointersFromTheZoneTime()
        Using f As New Frm_clock
            f.Show()
            ' The sixth zone is seven hours behind the machine's time.
            f.ComboTimezone.SelectedIndex = 5
            Dim before, after As Date
            Do
                before = Now
                GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.TimerClock, {EventArgs.Empty})
                after = Now
            Loop Until before.Second = after.Second
            Dim t As Date = before.AddHours(-7)
            Dim gauge = f.GaugeContainer.CircularGauges("Default")
            Assert.Equal(CDbl(If(t.Hour > 12, t.Hour - 12, t.Hour)), gauge.Pointers("Hour").Value)
            Assert.Equal(t.Minute / 5, gauge.Pointers("Min").Value)
            Assert.Equal(t.Second / 5, gauge.Pointers("Sec").Value)
        End Using
    End Sub

End Class
