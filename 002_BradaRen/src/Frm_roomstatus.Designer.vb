Imports System.Data.OleDb
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_roomstatus
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Image As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents Tablecode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Roomtypecode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Roomtypedes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Docno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Guestname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Beginday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Endday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Totalnight As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Totalpax As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Pay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Remain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Roomstatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TxtDaychart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents BtnCalstatus As System.Windows.Forms.Button
    Friend WithEvents TxtGuestname As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboSeekstatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelRoom As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCalreservation As System.Windows.Forms.Button
    Friend WithEvents TxtDayrsvbegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtDayrsvend As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GridControlRSV As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewRSV As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RSVBeginday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RSVNight As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RSVRoomtypecode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RSVDocno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RSVRoomtypedes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RSVName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RSVRoomquan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RSVTotalrsv As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RSVEndday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents BtnGuestseek As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtRSVName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnRSVseek As System.Windows.Forms.Button
    Friend WithEvents GridControlPlan As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewPlan As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Days As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Allroom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AllRSV As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AllIN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AllNouse As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Allremain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtEndday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnCalplan As System.Windows.Forms.Button
    Friend WithEvents TxtBeginday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemCalcEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit8 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit9 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit10 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridControlRoom As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewRoom As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Gtypecode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Gtypedes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GAll As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GRSV As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GIN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit11 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GNouse As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit12 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Gremain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit13 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit14 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemDateEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents TxtTotalrsv As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtTotalsale As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolStripIN As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripAdjust As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripOUT As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelDocno As System.Windows.Forms.Label
    Friend WithEvents LabelRoomstatus As System.Windows.Forms.Label
    Friend WithEvents ComboSeekroomtype As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BtnRoomseek As System.Windows.Forms.Button
    Friend WithEvents TxtRoomcode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LabelShowRoomstatus As System.Windows.Forms.Label
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCalmessage As System.Windows.Forms.Button
    Friend WithEvents TxtDaymsg As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GridControlMessage As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewMessage As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemCalcEdit15 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit16 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit17 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit18 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit19 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemDateEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents Msgday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Msgtime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MsgRefdoc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MsgRoomcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MsgGuestname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Msg1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Msg2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Msg3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Msg4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Msg5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Msgstatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelMsg3 As System.Windows.Forms.Label
    Friend WithEvents LabelMsg2 As System.Windows.Forms.Label
    Friend WithEvents LabelMsg1 As System.Windows.Forms.Label
    Friend WithEvents LabelMsg5 As System.Windows.Forms.Label
    Friend WithEvents LabelMsg4 As System.Windows.Forms.Label
    Friend WithEvents Msgitem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnAdjmsg As System.Windows.Forms.Button
    Friend WithEvents ComboMsgstatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Msgusercode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Msgusername As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelMsgUsername As System.Windows.Forms.Label

    Dim da As OleDbDataAdapter
    Dim ds As DataSet
    Dim daRSV As OleDbDataAdapter
    Dim dsRSV As DataSet
    Dim mCancheckin As Boolean = True
    Dim mCancheckout As Boolean = True
    Dim mCanadjust As Boolean = True
End Class
