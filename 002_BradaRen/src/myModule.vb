Imports System.Globalization

''' <summary>
''' Values shared by every form (connection, user, company settings, values handed between forms)
''' and the helpers they call.
''' </summary>
Module myModule

#Region "Connection"
    Public myConn As New OleDb.OleDbConnection
    Public myStrConn As String
    ' 0 = Access (Jet), 1 = SQL Server, line 0 of DatabaseOption.txt.
    Public myDatabasetype As Integer
    ' The Access file of the last connect made in Frm_datalogin.
    Public myAccData As String
    Public myDataReader As OleDb.OleDbDataReader
#End Region

#Region "Session, licence and paths"
    Public myUserCode As String
    Public myUserName As String
    Public myActivate As String
    Public mySN As String
    ' Frm_login tests "SS" and "SN"; Frm_about shows it before the build text.
    Public myVersion As String = "SS"
    ' Most rooms the program takes (Frm_login, Frm_roomcode, Frm_about).
    Public myRoommax As Integer = 50
    ' File name of the start counter, kept in myFilepath.
    Public myXFile As String = "BradaRen.dat"
    Public myFilepath As String
#End Region

#Region "Company settings (table Company)"
    Public myCompanyName As String
    Public myCompanySName As String
    Public myCompanyAddr1 As String
    Public myCompanyAddr2 As String
    Public myCompanyTel As String
    Public myCompanyFax As String
    Public myCompanyEmail As String
    Public myCompanyWeb As String
    Public myCompanyTax As String
    Public myCompanyReg As String
    Public mySetTax As String
    Public myTaxrate As Decimal
    Public myRunDoc As String
    Public myRunDigit As Integer
    Public myDatebegin As Date
    Public myTransdays As Date
    Public myClearText As String
    Public myPrintbilltype As String
    Public myBilltaxfile As String
    Public myBilltaxpreview As String
    Public myBilltmpfile As String
    Public myBilltmppreview As String
    Public myDepositfile As String
    Public myDepositpreview As String
    Public myFolioPrinttype As String
    Public myFoliofile As String
    Public myFoliopreview As String
    Public myTimechkin As String
    Public myTimechkout As String
    Public myFormcolor As String
    Public mySeekauto As String
    Public myLogclear As Integer
#End Region

#Region "Values handed between forms"
    Public myFormParameterStrA As String = ""
    Public myFormParameterStrB As String = ""
    Public myFormParameterStrC As String = ""
    Public myFormParameterStrD As String = ""
    ' I = check-in, O = check-out, A = adjust, C = cancel (Frm_sale).
    Public mySaleMode As String
    ' Folder of the report templates, without a trailing backslash.
    Public myReportPath As String
#End Region

#Region "Dates and times"
    ''' <summary>
    ''' A complete SQL date literal, spaces around it, for the text of a query:
    ''' " #MM/dd/yyyy# " for Access, " 'yyyyMMdd' " for SQL Server. The time part is dropped.
    ''' </summary>
    Public Function SeekDate(ByVal d As Date) As String
        If myDatabasetype = 0 Then
            Return " #" & d.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "# "
        Else
            Return " '" & d.ToString("yyyyMMdd", CultureInfo.InvariantCulture) & "' "
        End If
    End Function

    ''' <summary>
    ''' The date as MM/dd/yyyy text, which the caller puts in quotes or passes as a value. The year
    ''' stands at characters 7-10.
    ''' </summary>
    Public Function CheckDate(ByVal d As Date) As String
        Return d.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>The time now, HH:mm (24 hours).</summary>
    Public Function Timenow() As String
        Return Now.ToString("HH:mm", CultureInfo.InvariantCulture)
    End Function
#End Region

#Region "Forms and rights"
    ''' <summary>True when a form with this Name is open.</summary>
    Public Function CheckForm(ByVal xFormName As String) As Boolean
        For Each xForm As Form In Application.OpenForms
            If String.Equals(xForm.Name, xFormName, StringComparison.OrdinalIgnoreCase) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Canopen of the user's Permission row for the key (a form name or a sale mode key). With no
    ''' row every right is granted, as in each form's CleckPermission.
    ''' </summary>
    Public Function OpenPermission(ByVal xFormName As String) As Boolean
        Dim mCmdTmp As New OleDb.OleDbCommand
        Dim mDr As OleDb.OleDbDataReader
        Dim mCanopen As Boolean = True
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            With mCmdTmp
                .CommandType = CommandType.Text
                .CommandText = "Select Canopen From Permission Where Personcode=? And Formname=?"
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", xFormName)
                mDr = .ExecuteReader
            End With
            If mDr.Read() Then
                mCanopen = CBool(mDr("Canopen"))
            End If
            mDr.Close()
            myConn.Close()
            Return mCanopen
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Return False
        End Try
    End Function
#End Region

#Region "Add / Edit mode in the form title"
    Private Const mAddMark As String = " [ Add ]"
    Private Const mEditMark As String = " [ Edit ]"

    ''' <summary>The title with the mode marker: SetMode("บันทึกรหัสสัญชาติ", "Add") gives "บันทึกรหัสสัญชาติ [ Add ]".</summary>
    Public Function SetMode(ByVal xFormtext As String, ByVal xMode As String) As String
        If xMode = "Add" Then
            Return xFormtext & mAddMark
        Else
            Return xFormtext & mEditMark
        End If
    End Function

    ''' <summary>The title in the other mode: Add becomes Edit, Edit (or no marker) becomes Add.</summary>
    Public Function SwitchMode(ByVal xFormtext As String) As String
        If ChkMode(xFormtext) = "A" Then
            Return SetMode(BaseTitle(xFormtext), "Edit")
        Else
            Return SetMode(BaseTitle(xFormtext), "Add")
        End If
    End Function

    ''' <summary>"A" for a title in Add mode, "E" otherwise.</summary>
    Public Function ChkMode(ByVal xFormtext As String) As String
        If (xFormtext & "").EndsWith(mAddMark) Then
            Return "A"
        Else
            Return "E"
        End If
    End Function

    Private Function BaseTitle(ByVal xFormtext As String) As String
        xFormtext = xFormtext & ""
        If xFormtext.EndsWith(mAddMark) Then Return xFormtext.Substring(0, xFormtext.Length - mAddMark.Length)
        If xFormtext.EndsWith(mEditMark) Then Return xFormtext.Substring(0, xFormtext.Length - mEditMark.Length)
        Return xFormtext
    End Function
#End Region

#Region "Document numbers"
    ''' <summary>The running number padded with zeros to myRunDigit digits: RunDigit(42) gives "00042" with 5.</summary>
    Public Function RunDigit(ByVal xNum As Object) As String
        Return CLng(xNum).ToString(CultureInfo.InvariantCulture).PadLeft(myRunDigit, "0"c)
    End Function
#End Region

#Region "Amount in words"
    Private ReadOnly mThaiDigit() As String = {"ศูนย์", "หนึ่ง", "สอง", "สาม", "สี่", "ห้า", "หก", "เจ็ด", "แปด", "เก้า"}
    Private ReadOnly mThaiPlace() As String = {"", "สิบ", "ร้อย", "พัน", "หมื่น", "แสน"}
    Private ReadOnly mEngOnes() As String = {"Zero", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten",
        "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
    Private ReadOnly mEngTens() As String = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}
    Private ReadOnly mEngScale() As String = {"", " Thousand", " Million", " Billion", " Trillion"}

    ''' <summary>The amount in Thai words: 1234.50 gives "หนึ่งพันสองร้อยสามสิบสี่บาทห้าสิบสตางค์", 0 gives "ศูนย์บาทถ้วน".</summary>
    Public Function ThaiBaht(ByVal xAmount As Decimal) As String
        Dim xStr As String = ""
        If xAmount < 0 Then
            xStr = "ลบ"
            xAmount = -xAmount
        End If
        xAmount = Math.Round(xAmount, 2, MidpointRounding.AwayFromZero)
        Dim xBaht As Decimal = Decimal.Truncate(xAmount)
        Dim xSatang As Decimal = (xAmount - xBaht) * 100
        If xBaht = 0 And xSatang = 0 Then Return "ศูนย์บาทถ้วน"
        If xBaht > 0 Then xStr = xStr & ThaiNumber(xBaht) & "บาท"
        If xSatang = 0 Then
            xStr = xStr & "ถ้วน"
        Else
            xStr = xStr & ThaiNumber(xSatang) & "สตางค์"
        End If
        Return xStr
    End Function

    ' A whole number in Thai words, read in groups of six digits (ล้าน).
    Private Function ThaiNumber(ByVal xNum As Decimal) As String
        If xNum >= 1000000 Then
            Dim xHigh As String = ThaiNumber(Decimal.Truncate(xNum / 1000000)) & "ล้าน"
            Dim xLow As Integer = CInt(xNum Mod 1000000)
            If xLow = 0 Then Return xHigh
            Return xHigh & ThaiGroup(xLow, True)
        End If
        Return ThaiGroup(CInt(xNum), False)
    End Function

    ' Up to six digits. A last digit 1 after higher digits reads "เอ็ด", a ten of 2 reads "ยี่สิบ".
    Private Function ThaiGroup(ByVal xNum As Integer, ByVal xHigher As Boolean) As String
        Dim xStr As String = ""
        Dim xDigits As String = xNum.ToString(CultureInfo.InvariantCulture)
        For i As Integer = 0 To xDigits.Length - 1
            Dim xDigit As Integer = AscW(xDigits(i)) - AscW("0"c)
            Dim xPlace As Integer = xDigits.Length - 1 - i
            If xDigit = 0 Then Continue For
            If xPlace = 0 Then
                If xDigit = 1 And (xNum > 9 Or xHigher) Then
                    xStr = xStr & "เอ็ด"
                Else
                    xStr = xStr & mThaiDigit(xDigit)
                End If
            ElseIf xPlace = 1 Then
                If xDigit = 1 Then
                    xStr = xStr & "สิบ"
                ElseIf xDigit = 2 Then
                    xStr = xStr & "ยี่สิบ"
                Else
                    xStr = xStr & mThaiDigit(xDigit) & "สิบ"
                End If
            Else
                xStr = xStr & mThaiDigit(xDigit) & mThaiPlace(xPlace)
            End If
        Next
        Return xStr
    End Function

    ''' <summary>The amount in English words: 1234.50 gives "One Thousand Two Hundred Thirty Four Baht and Fifty Satang", 0 gives "Zero Baht Only".</summary>
    Public Function EngBaht(ByVal xAmount As Decimal) As String
        Dim xStr As String = ""
        If xAmount < 0 Then
            xStr = "Minus "
            xAmount = -xAmount
        End If
        xAmount = Math.Round(xAmount, 2, MidpointRounding.AwayFromZero)
        Dim xBaht As Decimal = Decimal.Truncate(xAmount)
        Dim xSatang As Decimal = (xAmount - xBaht) * 100
        If xBaht = 0 And xSatang = 0 Then Return "Zero Baht Only"
        If xBaht > 0 Then xStr = xStr & EngNumber(xBaht) & " Baht"
        If xSatang = 0 Then
            xStr = xStr & " Only"
        Else
            If xBaht > 0 Then xStr = xStr & " and "
            xStr = xStr & EngNumber(xSatang) & " Satang"
        End If
        Return xStr
    End Function

    ' A whole number in English words, read in groups of three digits.
    Private Function EngNumber(ByVal xNum As Decimal) As String
        Dim xStr As String = ""
        Dim xScale As Integer = 0
        Do While xNum > 0 And xScale < mEngScale.Length
            Dim xGroup As Integer = CInt(xNum Mod 1000)
            If xGroup > 0 Then
                xStr = (EngGroup(xGroup) & mEngScale(xScale) & " " & xStr).Trim()
            End If
            xNum = Decimal.Truncate(xNum / 1000)
            xScale += 1
        Loop
        Return xStr
    End Function

    Private Function EngGroup(ByVal xNum As Integer) As String
        Dim xStr As String = ""
        If xNum >= 100 Then
            xStr = mEngOnes(xNum \ 100) & " Hundred"
            xNum = xNum Mod 100
        End If
        If xNum >= 20 Then
            xStr = (xStr & " " & mEngTens(xNum \ 10)).Trim()
            xNum = xNum Mod 10
        End If
        If xNum > 0 Then xStr = (xStr & " " & mEngOnes(xNum)).Trim()
        Return xStr
    End Function
#End Region

#Region "Grid"
    ''' <summary>
    ''' The handle of the first row from startRowHandle on, other than the focused row, whose cells
    ''' in the given columns equal the given values; a negative handle when no row does. The callers
    ''' ask whether another row already holds the focused row's code.
    ''' </summary>
    Public Function LocateRowByMultipleValues(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView,
                                              ByVal columns() As DevExpress.XtraGrid.Columns.GridColumn,
                                              ByVal values() As Object, ByVal startRowHandle As Integer) As Integer
        Dim xFocused As Integer = view.FocusedRowHandle
        For xRow As Integer = Math.Max(startRowHandle, 0) To view.RowCount - 1
            If xRow = xFocused Then Continue For
            Dim xMatch As Boolean = True
            For i As Integer = 0 To columns.Length - 1
                If (view.GetRowCellValue(xRow, columns(i)) & "") <> (values(i) & "") Then
                    xMatch = False
                    Exit For
                End If
            Next
            If xMatch Then Return xRow
        Next
        Return -1
    End Function
#End Region

#Region "Pictures"
    ''' <summary>
    ''' Shows the image file in the box and disposes the image the box held. A file that is not an
    ''' image gives a message and leaves the box as it was.
    ''' </summary>
    Public Sub ShowImageFile(ByVal xBox As PictureBox, ByVal xFileName As String)
        Try
            Dim myImage As Image = Image.FromFile(xFileName)
            Dim oldImage As Image = xBox.Image
            xBox.Image = myImage
            If oldImage IsNot Nothing Then oldImage.Dispose()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
#End Region

End Module
