<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_clock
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CircularGauge1 As Dundas.Gauges.WinControl.CircularGauge = New Dundas.Gauges.WinControl.CircularGauge()
        Dim CircularPointer1 As Dundas.Gauges.WinControl.CircularPointer = New Dundas.Gauges.WinControl.CircularPointer()
        Dim CircularPointer2 As Dundas.Gauges.WinControl.CircularPointer = New Dundas.Gauges.WinControl.CircularPointer()
        Dim CircularPointer3 As Dundas.Gauges.WinControl.CircularPointer = New Dundas.Gauges.WinControl.CircularPointer()
        Dim CircularRange1 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularScale1 As Dundas.Gauges.WinControl.CircularScale = New Dundas.Gauges.WinControl.CircularScale()
        Dim InputValue1 As Dundas.Gauges.WinControl.InputValue = New Dundas.Gauges.WinControl.InputValue()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_clock))
        Me.GaugeContainer = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.TimerClock = New System.Windows.Forms.Timer(Me.components)
        Me.LabelPrisarix = New System.Windows.Forms.Label()
        Me.LabelTimenow = New System.Windows.Forms.Label()
        Me.PicturePrinter = New System.Windows.Forms.PictureBox()
        Me.ComboTimezone = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.GaugeContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicturePrinter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GaugeContainer
        '
        Me.GaugeContainer.BackColor = System.Drawing.Color.White
        Me.GaugeContainer.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        Me.GaugeContainer.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.None
        CircularGauge1.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Circular
        CircularGauge1.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Edged
        CircularGauge1.Location.X = 0!
        CircularGauge1.Location.Y = 0!
        CircularGauge1.Name = "Default"
        CircularGauge1.PivotPoint.X = 50.0!
        CircularGauge1.PivotPoint.Y = 50.0!
        CircularPointer1.BorderWidth = 0
        CircularPointer1.Name = "Hour"
        CircularPointer1.NeedleStyle = Dundas.Gauges.WinControl.NeedleStyle.NeedleStyle2
        CircularPointer1.Width = 9.0!
        CircularPointer2.BorderColor = System.Drawing.Color.Blue
        CircularPointer2.BorderWidth = 0
        CircularPointer2.FillGradientEndColor = System.Drawing.Color.Blue
        CircularPointer2.Name = "Min"
        CircularPointer2.NeedleStyle = Dundas.Gauges.WinControl.NeedleStyle.NeedleStyle3
        CircularPointer2.Width = 6.0!
        CircularPointer3.BorderColor = System.Drawing.Color.Orange
        CircularPointer3.BorderWidth = 0
        CircularPointer3.FillColor = System.Drawing.Color.Orange
        CircularPointer3.FillGradientEndColor = System.Drawing.Color.Orange
        CircularPointer3.Name = "Sec"
        CircularPointer3.NeedleStyle = Dundas.Gauges.WinControl.NeedleStyle.NeedleStyle2
        CircularPointer3.Width = 3.0!
        CircularGauge1.Pointers.Add(CircularPointer1)
        CircularGauge1.Pointers.Add(CircularPointer2)
        CircularGauge1.Pointers.Add(CircularPointer3)
        CircularRange1.Name = "Range1"
        CircularGauge1.Ranges.Add(CircularRange1)
        CircularScale1.LabelStyle.DistanceFromScale = 6.0!
        CircularScale1.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        CircularScale1.Maximum = 12.0R
        CircularScale1.Name = "Default"
        CircularScale1.Radius = 39.0!
        CircularScale1.StartAngle = 180.0!
        CircularScale1.SweepAngle = 360.0!
        CircularGauge1.Scales.Add(CircularScale1)
        CircularGauge1.Size.Height = 100.0!
        CircularGauge1.Size.Width = 100.0!
        Me.GaugeContainer.CircularGauges.Add(CircularGauge1)
        Me.GaugeContainer.Location = New System.Drawing.Point(12, 75)
        Me.GaugeContainer.Name = "GaugeContainer"
        Me.GaugeContainer.Size = New System.Drawing.Size(318, 261)
        Me.GaugeContainer.TabIndex = 4
        InputValue1.Name = "Default"
        Me.GaugeContainer.Values.Add(InputValue1)
        '
        'TimerClock
        '
        Me.TimerClock.Enabled = True
        Me.TimerClock.Interval = 1000
        '
        'LabelPrisarix
        '
        Me.LabelPrisarix.BackColor = System.Drawing.Color.Gray
        Me.LabelPrisarix.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelPrisarix.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelPrisarix.ForeColor = System.Drawing.Color.Yellow
        Me.LabelPrisarix.Location = New System.Drawing.Point(0, 0)
        Me.LabelPrisarix.Name = "LabelPrisarix"
        Me.LabelPrisarix.Size = New System.Drawing.Size(343, 23)
        Me.LabelPrisarix.TabIndex = 5
        Me.LabelPrisarix.Text = "Prisarix Clock"
        Me.LabelPrisarix.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelTimenow
        '
        Me.LabelTimenow.BackColor = System.Drawing.Color.Gray
        Me.LabelTimenow.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelTimenow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelTimenow.ForeColor = System.Drawing.Color.White
        Me.LabelTimenow.Location = New System.Drawing.Point(0, 344)
        Me.LabelTimenow.Name = "LabelTimenow"
        Me.LabelTimenow.Size = New System.Drawing.Size(343, 23)
        Me.LabelTimenow.TabIndex = 6
        Me.LabelTimenow.Text = "xx:xx:xx"
        Me.LabelTimenow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicturePrinter
        '
        Me.PicturePrinter.Image = CType(resources.GetObject("PicturePrinter.Image"), System.Drawing.Image)
        Me.PicturePrinter.Location = New System.Drawing.Point(16, 80)
        Me.PicturePrinter.Name = "PicturePrinter"
        Me.PicturePrinter.Size = New System.Drawing.Size(314, 252)
        Me.PicturePrinter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicturePrinter.TabIndex = 7
        Me.PicturePrinter.TabStop = False
        Me.PicturePrinter.Visible = False
        '
        'ComboTimezone
        '
        Me.ComboTimezone.FormattingEnabled = True
        Me.ComboTimezone.Items.AddRange(New Object() {"BangKok , Hanoi , Jakarta", "New Delhi , Colombo", "Moscow , Baghdad , Nairobi", "Cairo , Athens , Sofia", "Paris , Rome , Geneva", "London , Lisbon , Bamako", "Santiago , San Juan", "Washington , Ottawa , Havana", "Maxico", "Los angeles , San Francisco , Vancouver", "Honolulu", "Auckland , Wellington", "Sydney , Melbourne , Canberra", "Tokyo , Seoul , Pyonyang", "Beijing , Hongkong , Taipei , Singapole"})
        Me.ComboTimezone.Location = New System.Drawing.Point(12, 48)
        Me.ComboTimezone.Name = "ComboTimezone"
        Me.ComboTimezone.Size = New System.Drawing.Size(318, 21)
        Me.ComboTimezone.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Select Time Zone"
        '
        'Frm_clock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(343, 367)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboTimezone)
        Me.Controls.Add(Me.LabelTimenow)
        Me.Controls.Add(Me.LabelPrisarix)
        Me.Controls.Add(Me.GaugeContainer)
        Me.Controls.Add(Me.PicturePrinter)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_clock"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Prisarix Clock"
        CType(Me.GaugeContainer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicturePrinter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GaugeContainer As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents TimerClock As System.Windows.Forms.Timer
    Friend WithEvents LabelPrisarix As System.Windows.Forms.Label
    Friend WithEvents LabelTimenow As System.Windows.Forms.Label
    Friend WithEvents PicturePrinter As System.Windows.Forms.PictureBox
    Friend WithEvents ComboTimezone As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
