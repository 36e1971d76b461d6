' Declares part of a Windows form class. The constructor builds the controls, and Dispose frees
' the component container before the base form. It also holds private flags and decimal totals as
' state shared by the class's members. All six Boolean flags start as True.
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_rsv
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container may be Nothing, so it is checked first; it is released only on an explicit
        ' dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed after the container in every case, whatever the value of
        ' disposing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents LabelTotalmoney As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LabelTotalremain As System.Windows.Forms.Label
    Friend WithEvents LabelTotalrsv As System.Windows.Forms.Label
    Friend WithEvents BtnAddRSV As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

    '----------------------------------------------------------------------------------------------------------
    Private mCanopen As Boolean = True, mCanadd As Boolean = True, mCanedit As Boolean = True, mCandelete As Boolean = True
    Private mCanprint As Boolean = True, mCandesign As Boolean = True
    ''' <summary>
    ''' mChkrundoc starts as "N" and mChkLoop starts as True.
    ''' </summary>
    Private mChkrundoc As String = "N", mChkLoop As Boolean = True, mFormtext As String = ""
    ''' <summary>
    ''' These totals start at zero, because Decimal fields default to 0.
    ''' </summary>
    Private mTotalroomcostAll As Decimal, mTotalbfcostAll As Decimal, mTotalroompriceAll As Decimal, mTotalbfpriceAll As Decimal
    Private mItems As Decimal, mAmount As Decimal, mPrice As Decimal, mRoomcostamount As Decimal, mBfcostamount As Decimal

    ''' <summary>
    ''' mUsercode is Nothing until something assigns it.
    ''' </summary>
    Private mUsercode As String

    '-----------------------------------------------------------------------------------------------------------

End Class
