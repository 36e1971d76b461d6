<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_main
    Inherits System.Windows.Forms.Form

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.MenuDatalogin = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuNewreport = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuEditreport = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuShowreport = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.DataStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.UserStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDatalogin, Me.MenuNewreport, Me.MenuEditreport, Me.MenuShowreport})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1000, 24)
        Me.MenuStrip.TabIndex = 0
        '
        'MenuDatalogin
        '
        Me.MenuDatalogin.Name = "MenuDatalogin"
        Me.MenuDatalogin.Text = "Connect Database"
        '
        'MenuNewreport
        '
        Me.MenuNewreport.Name = "MenuNewreport"
        Me.MenuNewreport.Text = "สร้างแฟ้มรายงาน"
        '
        'MenuEditreport
        '
        Me.MenuEditreport.Name = "MenuEditreport"
        Me.MenuEditreport.Text = "แก้ไขแฟ้มรายงาน"
        '
        'MenuShowreport
        '
        Me.MenuShowreport.Name = "MenuShowreport"
        Me.MenuShowreport.Text = "แสดงรายงาน"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataStatus, Me.UserStatus})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 678)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1000, 22)
        Me.StatusStrip.TabIndex = 1
        '
        'DataStatus
        '
        Me.DataStatus.ForeColor = System.Drawing.Color.Red
        Me.DataStatus.Name = "DataStatus"
        Me.DataStatus.Text = "N-Database Status : No Connection"
        '
        'UserStatus
        '
        Me.UserStatus.Name = "UserStatus"
        Me.UserStatus.Text = ""
        '
        'Frm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "Frm_main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Design"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuDatalogin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuNewreport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEditreport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuShowreport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Public WithEvents DataStatus As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents UserStatus As System.Windows.Forms.ToolStripStatusLabel
End Class
