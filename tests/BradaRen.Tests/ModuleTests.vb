''' <summary>
''' The helpers of myModule that the forms build on: the Add/Edit marker of a form title, document
''' numbers, and amounts in words for the printed bills.
''' </summary>
Public Class ModuleTests

    <Fact>
    Public Sub ModeMarkerSwitchesBetweenAddAndEdit()
        Dim title As String = SetMode("บันทึกรหัสสัญชาติ", "Add")
        Assert.Equal("A", ChkMode(title))
        Dim switched As String = SwitchMode(title)   ' F12 in every entry form
        Assert.NotEqual("A", ChkMode(switched))
        Assert.Equal(SetMode("บันทึกรหัสสัญชาติ", "Edit"), switched)
        Assert.Equal(title, SwitchMode(switched))
        Assert.NotEqual("A", ChkMode("บันทึกรหัสสัญชาติ"))   ' a title without a marker saves as an edit
    End Sub

    <Fact>
    Public Sub RunDigitPadsToTheCompanyDigits()
        myModule.myRunDigit = 5
        Assert.Equal("RE00042", "RE" & RunDigit(CDbl(41) + 1))   ' a Docno counter read from the database, plus one
        myModule.myRunDigit = 3
        Assert.Equal("042", RunDigit(42))
        Assert.Equal("12345", RunDigit(12345))
    End Sub

    <Theory>
    <InlineData("0", "ศูนย์บาทถ้วน", "Zero Baht Only")>
    <InlineData("21", "ยี่สิบเอ็ดบาทถ้วน", "Twenty One Baht Only")>
    <InlineData("101.25", "หนึ่งร้อยเอ็ดบาทยี่สิบห้าสตางค์", "One Hundred One Baht and Twenty Five Satang")>
    <InlineData("1234.5", "หนึ่งพันสองร้อยสามสิบสี่บาทห้าสิบสตางค์", "One Thousand Two Hundred Thirty Four Baht and Fifty Satang")>
    <InlineData("11000001", "สิบเอ็ดล้านเอ็ดบาทถ้วน", "Eleven Million One Baht Only")>
    <InlineData("0.75", "เจ็ดสิบห้าสตางค์", "Seventy Five Satang")>
    Public Sub AmountInWords(ByVal amount As String, ByVal thai As String, ByVal english As String)
        Dim value As Decimal = Decimal.Parse(amount, Globalization.CultureInfo.InvariantCulture)
        Assert.Equal(thai, ThaiBaht(value))
        Assert.Equal(english, EngBaht(value))
    End Sub

End Class
