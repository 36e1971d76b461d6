' On load, the main form fills the shared myModule settings with fixed defaults and sets
' myFilepath to the common application data folder. It then calls CreateFile and ReadFile on
' myModule.myXFile, arms TimerLogin, keeps TimerClose off and picks the ribbon colour scheme from
' myFormcolor. The theme is chosen only after the file calls, so it uses whatever myFormcolor
' holds at that point.
Imports System.Drawing.Printing
Imports System.IO
Imports DevComponents.DotNetBar

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    Private WithEvents ControlBtnHide As DevComponents.DotNetBar.ButtonItem
    Public WithEvents WebBrowser As System.Windows.Forms.WebBrowser

    ''' <summary>
    ''' Each setting gets a fixed value here, so any setting not changed later keeps these defaults.
    ''' </summary>
    Private Sub Frm_main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        myModule.myCompanyName = "Example Hospitality Systems Co."
        myModule.myCompanySName = "EH"
        myModule.myCompanyAddr1 = "123 ถนนตัวอย่าง ตำบลตัวอย่าง"
        myModule.myCompanyAddr2 = "อำเภอตัวอย่าง จังหวัดตัวอย่าง 10000"
        myModule.myCompanyTel = "02-5550100"
        myModule.myCompanyFax = "02-5550101"
        myModule.myCompanyReg = "REG-0000"
        myModule.myCompanyTax = "0 00 0 00000 0"
        myModule.myCompanyWeb = "http://www.examplehospitality.example"
        myModule.myCompanyEmail = "info@examplehospitality.example"

        myModule.myUserCode = "001"
        myModule.myUserName = "Admin"

        ' myTaxrate is numeric, while the flags around it are strings such as "Y", "N" or digit
        ' text.
        myModule.myTaxrate = 7
        myModule.mySetTax = "1"
        myModule.myRunDoc = "Y"
        myModule.myRunDigit = "5"
        myModule.myClearText = "Y"
        myModule.myDatebegin = #1/1/2006#
        ' Now.Date drops the time part, so the transaction day starts at midnight of the current
        ' day.
        myModule.myTransdays = Now.Date

        ' The reports folder sits under the executable's startup directory, not under myFilepath.
        myModule.myReportPath = Application.StartupPath & "\Reports"

        myModule.myFormcolor = "3"
        myModule.mySeekauto = "N"
        myModule.myTimechkin = "06:00"
        myModule.myTimechkout = "12:00"
        myModule.mySaleMode = "I" 'B/Branch

        ' The form parameter slots start empty on every load.
        myModule.myFormParameterStrA = ""
        myModule.myFormParameterStrB = ""
        myModule.myFormParameterStrC = ""
        myModule.myFormParameterStrD = ""

        myModule.myActivate = "N"

        UserStatus.Text = ""

        ' myFilepath is set before CreateFile and ReadFile are called.
        SetFilepath() 'Set local file configaration
        CreateFile(myModule.myXFile)
        ReadFile(myModule.myXFile)
        ' The interval is in milliseconds, so TimerLogin first fires about two seconds after it is
        ' enabled.
        TimerLogin.Interval = 2000
        TimerLogin.Enabled = True

        TimerClose.Enabled = False

        UserStatus.Text = ""
        '----------------------------------------------------------------
        'setting color theme
        '----------------------------------------------------------------
        If myModule.myFormcolor = "1" Then MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black
        ' Only "1", "2" or "3" change the scheme, and any other value leaves the ribbon's current
        ' colour table in place.
        If myModule.myFormcolor = "2" Then MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Silver
        If myModule.myFormcolor = "3" Then MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue

        MainRibbonControl.SelectFirstVisibleRibbonTab()
        MainRibbonControl.Focus()

    End Sub

    ''' <summary>
    ''' Clears myFilepath and then rebuilds it as the machine-wide CommonApplicationData path with a
    ''' trailing backslash, so file names can be appended directly.
    ''' </summary>
    Private Sub SetFilepath()
        myModule.myFilepath = ""
        myModule.myFilepath = System.Environment.GetFolderPath( _
                    System.Environment.SpecialFolder.CommonApplicationData) & "\"
    End Sub

End Class
