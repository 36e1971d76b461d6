' Declares one part of a Windows Forms designer class for a form built from standard WinForms
' controls and DevExpress grid editors: a contact grid with its columns and repository editors, a
' picture box with a path text box and file dialog, and text boxes for several code and document
' numbers. The `WithEvents` fields are only populated by `InitializeComponent`, so the constructor
' must call it before any control is touched. Private flags hold per-form settings with defaults,
' and `Dispose` releases the designer's component container.
Imports DevExpress.XtraEditors.Controls


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each `WithEvents` field stays Nothing until `InitializeComponent` assigns it, so handlers
    ''' declared with `Handles` attach only after that call.
    ''' </summary>
    Friend WithEvents BtnAddPhone As System.Windows.Forms.Button
    Friend WithEvents GridControlContact As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewContact As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnRemoveContact As System.Windows.Forms.Button
    Friend WithEvents BtnAddContact As System.Windows.Forms.Button
    Friend WithEvents Arcontacttitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactposition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactbirthday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontacttel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactemail As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents BtnOpenmap As System.Windows.Forms.Button
    Friend WithEvents TxtArmappath As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Map As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BtnSeekOcc As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtOcccode As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekNation As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtNationcode As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtIDCard As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtPassportNo As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtVisaNo As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' These five flags all start as True, so every one of them holds until other code sets it
    ''' False.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True

    ''' <summary>
    ''' This flag is a String holding "N" rather than a Boolean, so any test on it must compare text
    ''' values.
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string operations on it do not need a null
    ''' check.
    ''' </summary>
    Dim mFormtext As String = ""

    ''' <summary>
    ''' `InitializeComponent` creates and lays out the controls, so code placed before this call
    ''' would find every control field still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' `components` stays Nothing when the form has no container-managed components. Cleanup
        ' runs only on an explicit `Dispose` (disposing is True), not on the finalizer path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form's window handle and its child controls are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
