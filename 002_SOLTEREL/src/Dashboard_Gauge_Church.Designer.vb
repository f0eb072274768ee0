<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard_Gauge_Church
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
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dashboard_Gauge_Church))
        Me.SpeedoMeter1 = New PC_Speed_Meter_Version1.SpeedoMeter()
        Me.SpeedoMeter2 = New PC_Speed_Meter_Version1.SpeedoMeter()
        Me.SpeedoMeter3 = New PC_Speed_Meter_Version1.SpeedoMeter()
        Me.Options2 = New System.Windows.Forms.ComboBox()
        Me.Options1 = New System.Windows.Forms.ComboBox()
        Me.Options3 = New System.Windows.Forms.ComboBox()
        Me.Display_gauge = New System.Windows.Forms.CheckBox()
        Me.All_scales = New System.Windows.Forms.CheckBox()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.btn_button = New System.Windows.Forms.Button()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SpeedoMeter1
        '
        Me.SpeedoMeter1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpeedoMeter1.ForeColor = System.Drawing.Color.Blue
        Me.SpeedoMeter1.Location = New System.Drawing.Point(297, 16)
        Me.SpeedoMeter1.Name = "SpeedoMeter1"
        Me.SpeedoMeter1.ScaleBackground = System.Drawing.Color.White
        Me.SpeedoMeter1.ScaleNeedleColor = System.Drawing.Color.Black
        Me.SpeedoMeter1.ScaleTickColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SpeedoMeter1.Size = New System.Drawing.Size(328, 271)
        Me.SpeedoMeter1.TabIndex = 2
        Me.SpeedoMeter1.Text = "SpeedoMeter1"
        '
        'SpeedoMeter2
        '
        Me.SpeedoMeter2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpeedoMeter2.ForeColor = System.Drawing.Color.Blue
        Me.SpeedoMeter2.Location = New System.Drawing.Point(13, 67)
        Me.SpeedoMeter2.Maximum = 450
        Me.SpeedoMeter2.Name = "SpeedoMeter2"
        Me.SpeedoMeter2.ScaleBackground = System.Drawing.Color.White
        Me.SpeedoMeter2.ScaleNeedleColor = System.Drawing.Color.Black
        Me.SpeedoMeter2.ScaleTickColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SpeedoMeter2.Size = New System.Drawing.Size(278, 220)
        Me.SpeedoMeter2.TabIndex = 3
        Me.SpeedoMeter2.Text = "SpeedoMeter2"
        Me.SpeedoMeter2.TickEvery = 45
        Me.SpeedoMeter2.Value = 50
        '
        'SpeedoMeter3
        '
        Me.SpeedoMeter3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpeedoMeter3.ForeColor = System.Drawing.Color.Blue
        Me.SpeedoMeter3.Location = New System.Drawing.Point(631, 67)
        Me.SpeedoMeter3.Name = "SpeedoMeter3"
        Me.SpeedoMeter3.ScaleBackground = System.Drawing.Color.White
        Me.SpeedoMeter3.ScaleNeedleColor = System.Drawing.Color.Black
        Me.SpeedoMeter3.ScaleTickColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SpeedoMeter3.Size = New System.Drawing.Size(278, 220)
        Me.SpeedoMeter3.TabIndex = 4
        Me.SpeedoMeter3.Text = "SpeedoMeter3"
        '
        'Options2
        '
        Me.Options2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Options2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Options2.FormattingEnabled = True
        Me.Options2.Location = New System.Drawing.Point(47, 289)
        Me.Options2.Name = "Options2"
        Me.Options2.Size = New System.Drawing.Size(212, 28)
        Me.Options2.TabIndex = 3
        '
        'Options1
        '
        Me.Options1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Options1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Options1.FormattingEnabled = True
        Me.Options1.Location = New System.Drawing.Point(336, 289)
        Me.Options1.Name = "Options1"
        Me.Options1.Size = New System.Drawing.Size(250, 28)
        Me.Options1.TabIndex = 2
        '
        'Options3
        '
        Me.Options3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Options3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Options3.FormattingEnabled = True
        Me.Options3.Location = New System.Drawing.Point(664, 289)
        Me.Options3.Name = "Options3"
        Me.Options3.Size = New System.Drawing.Size(212, 28)
        Me.Options3.TabIndex = 4
        '
        'Display_gauge
        '
        Me.Display_gauge.AutoSize = True
        Me.Display_gauge.BackColor = System.Drawing.Color.Transparent
        Me.Display_gauge.Checked = True
        Me.Display_gauge.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Display_gauge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_gauge.ForeColor = System.Drawing.Color.White
        Me.Display_gauge.Location = New System.Drawing.Point(13, 12)
        Me.Display_gauge.Name = "Display_gauge"
        Me.Display_gauge.Size = New System.Drawing.Size(263, 20)
        Me.Display_gauge.TabIndex = 5
        Me.Display_gauge.Text = "Display Gauge when Dashboard opens"
        Me.Display_gauge.UseVisualStyleBackColor = False
        '
        'All_scales
        '
        Me.All_scales.AutoSize = True
        Me.All_scales.BackColor = System.Drawing.Color.Transparent
        Me.All_scales.Checked = True
        Me.All_scales.CheckState = System.Windows.Forms.CheckState.Checked
        Me.All_scales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_scales.ForeColor = System.Drawing.Color.White
        Me.All_scales.Location = New System.Drawing.Point(13, 38)
        Me.All_scales.Name = "All_scales"
        Me.All_scales.Size = New System.Drawing.Size(195, 20)
        Me.All_scales.TabIndex = 6
        Me.All_scales.Text = "Make all meters same scale"
        Me.All_scales.UseVisualStyleBackColor = False
        '
        'Chart1
        '
        ChartArea1.Area3DStyle.Enable3D = True
        ChartArea1.Area3DStyle.PointDepth = 30
        ChartArea1.Area3DStyle.WallWidth = 5
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.Enabled = False
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(-24, 334)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(964, 224)
        Me.Chart1.TabIndex = 10
        Me.Chart1.Text = "Chart1"
        '
        'btn_button
        '
        Me.btn_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_button.Image = CType(resources.GetObject("btn_button.Image"), System.Drawing.Image)
        Me.btn_button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_button.Location = New System.Drawing.Point(799, 16)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(110, 43)
        Me.btn_button.TabIndex = 0
        Me.btn_button.Text = "&Close"
        Me.btn_button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_button.UseVisualStyleBackColor = True
        '
        'Dashboard_Gauge_Church
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(924, 554)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.All_scales)
        Me.Controls.Add(Me.Display_gauge)
        Me.Controls.Add(Me.Options3)
        Me.Controls.Add(Me.Options1)
        Me.Controls.Add(Me.Options2)
        Me.Controls.Add(Me.SpeedoMeter3)
        Me.Controls.Add(Me.SpeedoMeter2)
        Me.Controls.Add(Me.SpeedoMeter1)
        Me.Controls.Add(Me.btn_button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dashboard_Gauge_Church"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dashboard Gauge"
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_button As System.Windows.Forms.Button
    Friend WithEvents SpeedoMeter1 As PC_Speed_Meter_Version1.SpeedoMeter
    Friend WithEvents SpeedoMeter2 As PC_Speed_Meter_Version1.SpeedoMeter
    Friend WithEvents SpeedoMeter3 As PC_Speed_Meter_Version1.SpeedoMeter
    Friend WithEvents Options2 As System.Windows.Forms.ComboBox
    Friend WithEvents Options1 As System.Windows.Forms.ComboBox
    Friend WithEvents Options3 As System.Windows.Forms.ComboBox
    Friend WithEvents Display_gauge As System.Windows.Forms.CheckBox
    Friend WithEvents All_scales As System.Windows.Forms.CheckBox
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
End Class
