' A Windows Forms form built from a partial class, declaring DevExpress grid columns, repository
' editors, two buttons and a toolbar separator, plus form-level flag fields. The constructor
' builds the controls through InitializeComponent, and Dispose releases the component container
' before the base form disposes itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls, and reassigning a
    ''' field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents PriceD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit10 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents PriceE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit11 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemComboBox As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BtnRemoveRoomcode As System.Windows.Forms.Button
    Friend WithEvents BtnAddItemRoomcode As System.Windows.Forms.Button
    ''' <summary>
    ''' The room stock grid is shown through GridViewRoomstock, and each of its two columns,
    ''' Roomcode and Roomstquan, has its own Rp repository editor.
    ''' </summary>
    Friend WithEvents GridControlRoomstock As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewRoomstock As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Roomcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpRoomcode As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Roomstquan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpRoomstquan As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' All the Boolean flags start True and mChkrundoc starts as the string "N", so the form opens
    ''' with these settings until code changes them.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = True
    Dim mFormtext As String = ""

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents field stays Nothing until it
    ''' has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, and the Nothing check covers forms
        ' whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed on every path, whether or not a container existed.
        MyBase.Dispose(disposing)
    End Sub

End Class
