' Stands in for Infragistics.Win.UltraWinEditors.UltraWinCalc.UltraCalculator (Infragistics NetAdvantage),
' which can't be had here. Only what Frm_calculator uses: a desk calculator control set up in the designer
' (Location, Name, Size, TabIndex, Text, ISupportInitialize). It works: digit and decimal keys, + - x /, =,
' clear, the result shown in its display (and as its Text); the keyboard works too (digits, ".", + - * x /,
' Enter or "=", Esc or Delete to clear).
Namespace Infragistics.Win.UltraWinEditors.UltraWinCalc

    Public Class UltraCalculator
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Shared ReadOnly KeyTexts As String() = {"C", "7", "8", "9", "/", "4", "5", "6", "x", "1", "2", "3", "-", "0", ".", "=", "+"}
        Private ReadOnly Display As New Label
        Private ReadOnly Buttons As New List(Of Button)
        Private Accumulator As Decimal
        Private PendingOp As String = ""
        Private NewEntry As Boolean = True
        Private Entry As String = ""

        Public Sub New()
            SuspendLayout()
            Display.BorderStyle = BorderStyle.Fixed3D
            Display.BackColor = Color.White
            Display.TextAlign = ContentAlignment.MiddleRight
            Display.Font = New Font(FontFamily.GenericSansSerif, 14.0!)
            Controls.Add(Display)
            For Each k As String In KeyTexts
                Dim b As New Button
                b.Text = k
                b.Font = New Font(FontFamily.GenericSansSerif, 11.0!, FontStyle.Bold)
                AddHandler b.Click, AddressOf Key_Click
                AddHandler b.KeyPress, AddressOf Child_KeyPress
                Buttons.Add(b)
                Controls.Add(b)
            Next
            Text = "0."
            ResumeLayout()
        End Sub

        ''' <summary>The display's text.</summary>
        Public Overrides Property Text() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
                If Display IsNot Nothing Then Display.Text = value
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ' Laid out after any scaling of the form, so the keys always fill the control once.
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            LayoutKeys()
        End Sub

        ' Display on top, "C" across the first row, then four rows of four keys.
        Private Sub LayoutKeys()
            Dim w As Integer = ClientSize.Width, h As Integer = ClientSize.Height
            Dim rowH As Integer = h \ 6, colW As Integer = w \ 4
            Display.SetBounds(2, 2, w - 4, rowH - 4)
            Buttons(0).SetBounds(2, rowH + 2, w - 4, rowH - 4)
            For i As Integer = 1 To Buttons.Count - 1
                Dim r As Integer = (i - 1) \ 4, c As Integer = (i - 1) Mod 4
                Buttons(i).SetBounds(c * colW + 2, (r + 2) * rowH + 2, colW - 4, rowH - 4)
            Next
        End Sub

        Private Sub Key_Click(ByVal sender As Object, ByVal e As EventArgs)
            Press(CType(sender, Button).Text)
        End Sub

        Private Sub Child_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            Dim k As String = e.KeyChar.ToString().ToLower()
            If k = "*" Then k = "x"
            If k = "," Then k = "."
            If k = "c" OrElse Array.IndexOf(KeyTexts, k) >= 0 Then
                Press(k.ToUpper().Replace("X", "x"))
                e.Handled = True
            End If
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            Select Case keyData
                Case Keys.Enter
                    Press("=")
                    Return True
                Case Keys.Escape, Keys.Delete
                    Press("C")
                    Return True
            End Select
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        ' One key of the calculator: the display shows the number being typed, or the last result.
        Private Sub Press(ByVal k As String)
            If Text = "Error" AndAlso k <> "C" Then Clear()
            Select Case k
                Case "C"
                    Clear()
                Case "0" To "9", "."
                    If NewEntry Then Entry = ""
                    NewEntry = False
                    If k = "." Then
                        If Entry = "" Then Entry = "0"
                        If Not Entry.Contains(".") Then Entry &= "."
                    ElseIf Entry.Length < 16 Then
                        If Entry = "0" Then Entry = ""
                        Entry &= k
                    End If
                    Text = If(Entry.Contains("."), Entry, Entry & ".")
                Case "+", "-", "x", "/"
                    If PendingOp <> "" AndAlso Not NewEntry Then
                        If Not Apply() Then Exit Sub
                    Else
                        Accumulator = Current()
                    End If
                    PendingOp = k
                    NewEntry = True
                Case "="
                    If PendingOp <> "" Then
                        If Not Apply() Then Exit Sub
                        PendingOp = ""
                    End If
                    NewEntry = True
            End Select
        End Sub

        Private Function Current() As Decimal
            Return Decimal.Parse(Text.TrimEnd("."c), Globalization.CultureInfo.InvariantCulture)
        End Function

        ' Works out the pending operation on the shown number and shows the result.
        Private Function Apply() As Boolean
            Dim b As Decimal = Current()
            Try
                Select Case PendingOp
                    Case "+" : Accumulator += b
                    Case "-" : Accumulator -= b
                    Case "x" : Accumulator *= b
                    Case "/" : Accumulator /= b
                End Select
            Catch ex As Exception When TypeOf ex Is DivideByZeroException OrElse TypeOf ex Is OverflowException
                Clear()
                Text = "Error"
                Return False
            End Try
            Accumulator = Math.Round(Accumulator, 10)
            Dim s As String = Accumulator.ToString("0.##########", Globalization.CultureInfo.InvariantCulture)
            Text = If(s.Contains("."), s, s & ".")
            Return True
        End Function

        Private Sub Clear()
            Accumulator = 0
            PendingOp = ""
            NewEntry = True
            Text = "0."
        End Sub
    End Class

End Namespace
