' Declares the controls and shared state of a sale form, as one part of a designer-generated
' partial class. Alongside the grid columns, buttons, total labels and date editor, it holds
' permission flags, two form-level OleDb connections, running cost and price totals, status
' strings and five data-adapter and DataSet pairs. The class's methods share all of this state.
Imports System.Data
Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports System.ComponentModel
Imports Stimulsoft.Report
Imports Microsoft.VisualBasic.Interaction
Imports System.Data.OleDb


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets methods in any part of this partial class handle
    ''' their events through Handles clauses.
    ''' </summary>
    Friend WithEvents Bytrans As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Guestcomment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Btncopy As System.Windows.Forms.Button
    Friend WithEvents ToolStripCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnPrintGuestregis As System.Windows.Forms.Button
    Friend WithEvents BtnViewRSV As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelTotalremain As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents LabelTotalpay As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents LabelTotaldiposit As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents LabelTotalrsv As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents LabelTotalall As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents TxtSaleday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Saleday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BtnDesignGuestregis As System.Windows.Forms.Button

    ''' <summary>
    ''' Every right is granted until CleckPermission reads the user's Permission row for this
    ''' form, as in the other forms.
    ''' </summary>
    Private mCanopen As Boolean = True
    Private mCanadd As Boolean = True
    Private mCanedit As Boolean = True
    Private mCandelete As Boolean = True
    Private mCanprint As Boolean = True
    Private mCandesign As Boolean = True

    ''' <summary>
    ''' Both connections are held at form level, so any method of the class can reach them. Each
    ''' stays Nothing until assigned.
    ''' </summary>
    Dim mTempGuestConn As OleDbConnection
    Dim mTempStConn As OleDbConnection

    ''' <summary>
    ''' Until code assigns them, these two strings are Nothing rather than an empty string, and
    ''' mChkLoop is False.
    ''' </summary>
    Dim mChkrundoc As String
    Dim mChkrunbill As String
    Dim mChkLoop As Boolean

    ''' <summary>
    ''' The breakfast flag (ABF) a new or cleared room line starts with: "N", as in the other
    ''' room forms.
    ''' </summary>
    Dim mSetABF As String = "N"

    ''' <summary>
    ''' These Double totals all start at zero. Because System.Math is imported, calls such as Round
    ''' need no Math prefix.
    ''' </summary>
    Dim mTotalroomprice As Double
    Dim mTotalbfprice As Double
    Dim mTotalamount As Double
    Dim mTotalroomcost As Double
    Dim mTotalbfcost As Double
    Dim mTotalstcost As Double
    Dim mTotalcost As Double

    ''' <summary>
    ''' Both status strings are Nothing until set, so a comparison made before assignment sees
    ''' Nothing.
    ''' </summary>
    Dim mSalestatus As String
    Dim mArstatus As String

    ''' <summary>
    ''' Each adapter is declared next to a DataSet with the same suffix. Both stay Nothing until
    ''' created, so filling or reading one before that raises a NullReferenceException.
    ''' </summary>
    Dim daSaleguest As OleDbDataAdapter
    Dim dsSaleguest As DataSet

    Dim daSalest As OleDbDataAdapter
    Dim dsSalest As DataSet

    Dim daRecvPay As OleDbDataAdapter
    Dim dsRecvPay As DataSet

    Dim daRecvDiposit As OleDbDataAdapter
    Dim dsRecvDiposit As DataSet

    Dim daSale As OleDbDataAdapter
    Dim dsSale As DataSet

End Class
