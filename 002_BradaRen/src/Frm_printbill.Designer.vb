<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_printbill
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_printbill))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.CheckBoxDetail = New System.Windows.Forms.CheckBox
        Me.BtnClose = New System.Windows.Forms.Button
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.BtnDesign = New System.Windows.Forms.Button
        Me.ComboFOLIO = New System.Windows.Forms.ComboBox
        Me.GroupBoxPrinttype = New System.Windows.Forms.GroupBox
        Me.GroupBox.SuspendLayout()
        Me.GroupBoxPrinttype.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.RadioButton4)
        Me.GroupBox.Controls.Add(Me.RadioButton5)
        Me.GroupBox.Controls.Add(Me.RadioButton3)
        Me.GroupBox.Controls.Add(Me.RadioButton6)
        Me.GroupBox.Controls.Add(Me.RadioButton2)
        Me.GroupBox.Controls.Add(Me.RadioButton1)
        Me.GroupBox.Location = New System.Drawing.Point(9, 8)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(447, 174)
        Me.GroupBox.TabIndex = 0
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "ชนิดเอกสาร"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(33, 96)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(92, 17)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "ใบเสร็จรับเงิน"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RadioButton5.Location = New System.Drawing.Point(33, 119)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(170, 17)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Text = "ใบเสร็จรับเงินค่าประกันห้องพัก"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(33, 73)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(66, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "ใบส่งของ"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RadioButton6.Location = New System.Drawing.Point(33, 142)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.Text = "FOLIO"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(33, 48)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(156, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "ใบเสร็จรับเงิน/ใบกำกับภาษี"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(33, 23)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(129, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "ใบเสร็จรับเงินชั่วคราว"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'CheckBoxDetail
        '
        Me.CheckBoxDetail.AutoSize = True
        Me.CheckBoxDetail.Location = New System.Drawing.Point(299, 21)
        Me.CheckBoxDetail.Name = "CheckBoxDetail"
        Me.CheckBoxDetail.Size = New System.Drawing.Size(106, 17)
        Me.CheckBoxDetail.TabIndex = 6
        Me.CheckBoxDetail.Text = "แสดงรายละเอียด"
        Me.CheckBoxDetail.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Image = CType(resources.GetObject("BtnClose.Image"), System.Drawing.Image)
        Me.BtnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClose.Location = New System.Drawing.Point(318, 256)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(111, 44)
        Me.BtnClose.TabIndex = 2
        Me.BtnClose.Text = "   ออก (F9)"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnPrint
        '
        Me.BtnPrint.Image = CType(resources.GetObject("BtnPrint.Image"), System.Drawing.Image)
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.Location = New System.Drawing.Point(42, 256)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(111, 44)
        Me.BtnPrint.TabIndex = 1
        Me.BtnPrint.Text = "   พิมพ์ (F5)"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'BtnDesign
        '
        Me.BtnDesign.Image = CType(resources.GetObject("BtnDesign.Image"), System.Drawing.Image)
        Me.BtnDesign.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDesign.Location = New System.Drawing.Point(180, 256)
        Me.BtnDesign.Name = "BtnDesign"
        Me.BtnDesign.Size = New System.Drawing.Size(111, 44)
        Me.BtnDesign.TabIndex = 3
        Me.BtnDesign.Text = "ออกแบบ (F6)"
        Me.BtnDesign.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDesign.UseVisualStyleBackColor = True
        '
        'ComboFOLIO
        '
        Me.ComboFOLIO.FormattingEnabled = True
        Me.ComboFOLIO.Items.AddRange(New Object() {"1 = พิมพ์ทั้งหมด", "2 = พิมพ์เฉพาะค่าห้อง", "3 = พิมพ์เฉพาะค่าสินค้า"})
        Me.ComboFOLIO.Location = New System.Drawing.Point(33, 19)
        Me.ComboFOLIO.Name = "ComboFOLIO"
        Me.ComboFOLIO.Size = New System.Drawing.Size(240, 21)
        Me.ComboFOLIO.TabIndex = 7
        '
        'GroupBoxPrinttype
        '
        Me.GroupBoxPrinttype.Controls.Add(Me.ComboFOLIO)
        Me.GroupBoxPrinttype.Controls.Add(Me.CheckBoxDetail)
        Me.GroupBoxPrinttype.Location = New System.Drawing.Point(9, 188)
        Me.GroupBoxPrinttype.Name = "GroupBoxPrinttype"
        Me.GroupBoxPrinttype.Size = New System.Drawing.Size(447, 55)
        Me.GroupBoxPrinttype.TabIndex = 8
        Me.GroupBoxPrinttype.TabStop = False
        Me.GroupBoxPrinttype.Text = "เงื่อนไขการพิมพ์"
        '
        'Frm_printbill
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(468, 312)
        Me.Controls.Add(Me.GroupBoxPrinttype)
        Me.Controls.Add(Me.BtnDesign)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.GroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_printbill"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "เลือกชนิดเอกสารที่ต้องการพิมพ์"
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.GroupBoxPrinttype.ResumeLayout(False)
        Me.GroupBoxPrinttype.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxDetail As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnDesign As System.Windows.Forms.Button
    Friend WithEvents ComboFOLIO As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxPrinttype As System.Windows.Forms.GroupBox
End Class
