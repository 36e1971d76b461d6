<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_simplan
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.LabelBegin = New System.Windows.Forms.Label
        Me.TxtBeginday = New DevExpress.XtraEditors.DateEdit
        Me.LabelEnd = New System.Windows.Forms.Label
        Me.TxtEndday = New DevExpress.XtraEditors.DateEdit
        Me.BtnSeek = New System.Windows.Forms.Button
        Me.GridControlPlan = New DevExpress.XtraGrid.GridControl
        Me.GridViewPlan = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Days = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Allroom = New DevExpress.XtraGrid.Columns.GridColumn
        Me.AllRSV = New DevExpress.XtraGrid.Columns.GridColumn
        Me.AllIN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.AllNouse = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Allremain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridControlRoom = New DevExpress.XtraGrid.GridControl
        Me.GridViewRoom = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Roomtypecode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Roomtypedes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GAll = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GRSV = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GIN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GNouse = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Gremain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripClear, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 0
        '
        'ToolStripClear
        '
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(74, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)"
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripExit
        '
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.LabelBegin)
        Me.GroupBox.Controls.Add(Me.TxtBeginday)
        Me.GroupBox.Controls.Add(Me.LabelEnd)
        Me.GroupBox.Controls.Add(Me.TxtEndday)
        Me.GroupBox.Controls.Add(Me.BtnSeek)
        Me.GroupBox.Location = New System.Drawing.Point(12, 40)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(818, 60)
        Me.GroupBox.TabIndex = 1
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เงื่อนไข"
        '
        'LabelBegin
        '
        Me.LabelBegin.AutoSize = True
        Me.LabelBegin.Location = New System.Drawing.Point(15, 27)
        Me.LabelBegin.Name = "LabelBegin"
        Me.LabelBegin.Size = New System.Drawing.Size(55, 13)
        Me.LabelBegin.TabIndex = 0
        Me.LabelBegin.Text = "ตั้งแต่วันที่"
        '
        'LabelEnd
        '
        Me.LabelEnd.AutoSize = True
        Me.LabelEnd.Location = New System.Drawing.Point(245, 27)
        Me.LabelEnd.Name = "LabelEnd"
        Me.LabelEnd.Size = New System.Drawing.Size(55, 13)
        Me.LabelEnd.TabIndex = 2
        Me.LabelEnd.Text = "ถึงวันที่"
        '
        'TxtBeginday
        '
        Me.TxtBeginday.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtBeginday.Location = New System.Drawing.Point(90, 24)
        Me.TxtBeginday.Name = "TxtBeginday"
        Me.TxtBeginday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBeginday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtBeginday.Size = New System.Drawing.Size(123, 20)
        Me.TxtBeginday.TabIndex = 1
        '
        'TxtEndday
        '
        Me.TxtEndday.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtEndday.Location = New System.Drawing.Point(300, 24)
        Me.TxtEndday.Name = "TxtEndday"
        Me.TxtEndday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtEndday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtEndday.Size = New System.Drawing.Size(123, 20)
        Me.TxtEndday.TabIndex = 3
        '
        'BtnSeek
        '
        Me.BtnSeek.Location = New System.Drawing.Point(700, 15)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(100, 35)
        Me.BtnSeek.TabIndex = 4
        Me.BtnSeek.Text = "คำนวณ (F7)"
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'GridControlPlan
        '
        Me.GridControlPlan.EmbeddedNavigator.Name = ""
        Me.GridControlPlan.Location = New System.Drawing.Point(12, 106)
        Me.GridControlPlan.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlPlan.MainView = Me.GridViewPlan
        Me.GridControlPlan.Name = "GridControlPlan"
        Me.GridControlPlan.Size = New System.Drawing.Size(440, 454)
        Me.GridControlPlan.TabIndex = 2
        Me.GridControlPlan.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewPlan})
        '
        'GridViewPlan
        '
        Me.GridViewPlan.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Days, Me.Allroom, Me.AllRSV, Me.AllIN, Me.AllNouse, Me.Allremain})
        Me.GridViewPlan.GridControl = Me.GridControlPlan
        Me.GridViewPlan.Name = "GridViewPlan"
        Me.GridViewPlan.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewPlan.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewPlan.OptionsCustomization.AllowGroup = False
        Me.GridViewPlan.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewPlan.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewPlan.OptionsView.ShowGroupPanel = False
        Me.GridViewPlan.PaintStyleName = "Office2003"
        '
        'Days
        '
        Me.Days.Caption = "วันที่"
        Me.Days.FieldName = "Days"
        Me.Days.Name = "Days"
        Me.Days.OptionsColumn.AllowEdit = False
        Me.Days.OptionsColumn.AllowFocus = False
        Me.Days.Visible = True
        Me.Days.VisibleIndex = 0
        Me.Days.Width = 83
        '
        'Allroom
        '
        Me.Allroom.Caption = "ห้องทั้งหมด"
        Me.Allroom.FieldName = "Allroom"
        Me.Allroom.Name = "Allroom"
        Me.Allroom.OptionsColumn.AllowEdit = False
        Me.Allroom.OptionsColumn.AllowFocus = False
        Me.Allroom.Visible = True
        Me.Allroom.VisibleIndex = 1
        Me.Allroom.Width = 70
        '
        'AllRSV
        '
        Me.AllRSV.Caption = "จอง"
        Me.AllRSV.FieldName = "AllRSV"
        Me.AllRSV.Name = "AllRSV"
        Me.AllRSV.OptionsColumn.AllowEdit = False
        Me.AllRSV.OptionsColumn.AllowFocus = False
        Me.AllRSV.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.AllRSV.Visible = True
        Me.AllRSV.VisibleIndex = 2
        Me.AllRSV.Width = 57
        '
        'AllIN
        '
        Me.AllIN.Caption = "พัก"
        Me.AllIN.FieldName = "AllIN"
        Me.AllIN.Name = "AllIN"
        Me.AllIN.OptionsColumn.AllowEdit = False
        Me.AllIN.OptionsColumn.AllowFocus = False
        Me.AllIN.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.AllIN.Visible = True
        Me.AllIN.VisibleIndex = 3
        Me.AllIN.Width = 57
        '
        'AllNouse
        '
        Me.AllNouse.Caption = "งดใช้งาน"
        Me.AllNouse.FieldName = "AllNouse"
        Me.AllNouse.Name = "AllNouse"
        Me.AllNouse.OptionsColumn.AllowEdit = False
        Me.AllNouse.OptionsColumn.AllowFocus = False
        Me.AllNouse.Visible = True
        Me.AllNouse.VisibleIndex = 4
        Me.AllNouse.Width = 57
        '
        'Allremain
        '
        Me.Allremain.Caption = "คงเหลือ"
        Me.Allremain.FieldName = "Allremain"
        Me.Allremain.Name = "Allremain"
        Me.Allremain.OptionsColumn.AllowEdit = False
        Me.Allremain.OptionsColumn.AllowFocus = False
        Me.Allremain.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.Allremain.Visible = True
        Me.Allremain.VisibleIndex = 5
        Me.Allremain.Width = 64
        '
        'GridControlRoom
        '
        Me.GridControlRoom.EmbeddedNavigator.Name = ""
        Me.GridControlRoom.Location = New System.Drawing.Point(458, 106)
        Me.GridControlRoom.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlRoom.MainView = Me.GridViewRoom
        Me.GridControlRoom.Name = "GridControlRoom"
        Me.GridControlRoom.Size = New System.Drawing.Size(372, 454)
        Me.GridControlRoom.TabIndex = 3
        Me.GridControlRoom.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewRoom})
        '
        'GridViewRoom
        '
        Me.GridViewRoom.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Roomtypecode, Me.Roomtypedes, Me.GAll, Me.GRSV, Me.GIN, Me.GNouse, Me.Gremain})
        Me.GridViewRoom.GridControl = Me.GridControlRoom
        Me.GridViewRoom.Name = "GridViewRoom"
        Me.GridViewRoom.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewRoom.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewRoom.OptionsCustomization.AllowGroup = False
        Me.GridViewRoom.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewRoom.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewRoom.OptionsView.ShowGroupPanel = False
        Me.GridViewRoom.PaintStyleName = "Office2003"
        '
        'Roomtypecode
        '
        Me.Roomtypecode.Caption = "รหัส"
        Me.Roomtypecode.FieldName = "Roomtypecode"
        Me.Roomtypecode.Name = "Roomtypecode"
        Me.Roomtypecode.OptionsColumn.AllowEdit = False
        Me.Roomtypecode.OptionsColumn.AllowFocus = False
        Me.Roomtypecode.Visible = True
        Me.Roomtypecode.VisibleIndex = 0
        Me.Roomtypecode.Width = 50
        '
        'Roomtypedes
        '
        Me.Roomtypedes.Caption = "ประเภทห้องพัก"
        Me.Roomtypedes.FieldName = "Roomtypedes"
        Me.Roomtypedes.Name = "Roomtypedes"
        Me.Roomtypedes.OptionsColumn.AllowEdit = False
        Me.Roomtypedes.OptionsColumn.AllowFocus = False
        Me.Roomtypedes.Visible = True
        Me.Roomtypedes.VisibleIndex = 1
        Me.Roomtypedes.Width = 110
        '
        'GAll
        '
        Me.GAll.Caption = "ทั้งหมด"
        Me.GAll.FieldName = "GAll"
        Me.GAll.Name = "GAll"
        Me.GAll.OptionsColumn.AllowEdit = False
        Me.GAll.OptionsColumn.AllowFocus = False
        Me.GAll.Visible = True
        Me.GAll.VisibleIndex = 2
        Me.GAll.Width = 45
        '
        'GRSV
        '
        Me.GRSV.Caption = "จอง"
        Me.GRSV.FieldName = "GRSV"
        Me.GRSV.Name = "GRSV"
        Me.GRSV.OptionsColumn.AllowEdit = False
        Me.GRSV.OptionsColumn.AllowFocus = False
        Me.GRSV.Visible = True
        Me.GRSV.VisibleIndex = 3
        Me.GRSV.Width = 40
        '
        'GIN
        '
        Me.GIN.Caption = "พัก"
        Me.GIN.FieldName = "GIN"
        Me.GIN.Name = "GIN"
        Me.GIN.OptionsColumn.AllowEdit = False
        Me.GIN.OptionsColumn.AllowFocus = False
        Me.GIN.Visible = True
        Me.GIN.VisibleIndex = 4
        Me.GIN.Width = 40
        '
        'GNouse
        '
        Me.GNouse.Caption = "งดใช้"
        Me.GNouse.FieldName = "GNouse"
        Me.GNouse.Name = "GNouse"
        Me.GNouse.OptionsColumn.AllowEdit = False
        Me.GNouse.OptionsColumn.AllowFocus = False
        Me.GNouse.Visible = True
        Me.GNouse.VisibleIndex = 5
        Me.GNouse.Width = 40
        '
        'Gremain
        '
        Me.Gremain.Caption = "คงเหลือ"
        Me.Gremain.FieldName = "Gremain"
        Me.Gremain.Name = "Gremain"
        Me.Gremain.OptionsColumn.AllowEdit = False
        Me.Gremain.OptionsColumn.AllowFocus = False
        Me.Gremain.Visible = True
        Me.Gremain.VisibleIndex = 6
        Me.Gremain.Width = 45
        '
        'Frm_simplan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.GridControlPlan)
        Me.Controls.Add(Me.GridControlRoom)
        Me.Controls.Add(Me.GroupBox)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_simplan"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ผังการใช้งานห้องพัก"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewRoom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents LabelBegin As System.Windows.Forms.Label
    Friend WithEvents TxtBeginday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelEnd As System.Windows.Forms.Label
    Friend WithEvents TxtEndday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents GridControlPlan As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewPlan As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Days As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Allroom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AllRSV As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AllIN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AllNouse As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Allremain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridControlRoom As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewRoom As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Roomtypecode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Roomtypedes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GAll As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GRSV As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GIN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GNouse As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Gremain As DevExpress.XtraGrid.Columns.GridColumn
End Class
