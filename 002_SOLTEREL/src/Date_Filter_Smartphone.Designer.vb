<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Date_Filter_Smartphone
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Date_Filter_Smartphone))
        Me.Btn_ok = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Date_To2 = New System.Windows.Forms.DateTimePicker()
        Me.Date_From2 = New System.Windows.Forms.DateTimePicker()
        Me.Date_filtering_Fm = New System.Windows.Forms.CheckBox()
        Me.Date_To1 = New System.Windows.Forms.DateTimePicker()
        Me.Date_From1 = New System.Windows.Forms.DateTimePicker()
        Me.Date_filtering_in = New System.Windows.Forms.CheckBox()
        Me.visit_op3 = New System.Windows.Forms.RadioButton()
        Me.visit_op2 = New System.Windows.Forms.RadioButton()
        Me.visit_op1 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Date_filtering_visit = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Date_To4 = New System.Windows.Forms.DateTimePicker()
        Me.Date_From4 = New System.Windows.Forms.DateTimePicker()
        Me.Op3 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Date_To3 = New System.Windows.Forms.DateTimePicker()
        Me.Op2 = New System.Windows.Forms.RadioButton()
        Me.op1 = New System.Windows.Forms.RadioButton()
        Me.Date_From3 = New System.Windows.Forms.DateTimePicker()
        Me.Date_filtering_event = New System.Windows.Forms.CheckBox()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.in_panel = New System.Windows.Forms.Panel()
        Me.fm_panel = New System.Windows.Forms.Panel()
        Me.events_panel = New System.Windows.Forms.Panel()
        Me.visit_panel = New System.Windows.Forms.Panel()
        Me.in_panel.SuspendLayout()
        Me.fm_panel.SuspendLayout()
        Me.events_panel.SuspendLayout()
        Me.visit_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_ok
        '
        Me.Btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_ok.Image = CType(resources.GetObject("Btn_ok.Image"), System.Drawing.Image)
        Me.Btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_ok.Location = New System.Drawing.Point(564, 327)
        Me.Btn_ok.Name = "Btn_ok"
        Me.Btn_ok.Size = New System.Drawing.Size(110, 43)
        Me.Btn_ok.TabIndex = 17
        Me.Btn_ok.Text = "Con&tinue"
        Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ok.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(141, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 16)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "To"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(144, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "To"
        '
        'Date_To2
        '
        Me.Date_To2.Enabled = False
        Me.Date_To2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To2.Location = New System.Drawing.Point(38, 85)
        Me.Date_To2.Name = "Date_To2"
        Me.Date_To2.Size = New System.Drawing.Size(242, 22)
        Me.Date_To2.TabIndex = 5
        '
        'Date_From2
        '
        Me.Date_From2.Enabled = False
        Me.Date_From2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From2.Location = New System.Drawing.Point(38, 41)
        Me.Date_From2.Name = "Date_From2"
        Me.Date_From2.Size = New System.Drawing.Size(242, 22)
        Me.Date_From2.TabIndex = 4
        '
        'Date_filtering_Fm
        '
        Me.Date_filtering_Fm.AutoSize = True
        Me.Date_filtering_Fm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering_Fm.Location = New System.Drawing.Point(17, 15)
        Me.Date_filtering_Fm.Name = "Date_filtering_Fm"
        Me.Date_filtering_Fm.Size = New System.Drawing.Size(200, 20)
        Me.Date_filtering_Fm.TabIndex = 3
        Me.Date_filtering_Fm.Text = "Activate Family Date Filtering"
        Me.Date_filtering_Fm.UseVisualStyleBackColor = True
        '
        'Date_To1
        '
        Me.Date_To1.Enabled = False
        Me.Date_To1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To1.Location = New System.Drawing.Point(40, 83)
        Me.Date_To1.Name = "Date_To1"
        Me.Date_To1.Size = New System.Drawing.Size(242, 22)
        Me.Date_To1.TabIndex = 2
        '
        'Date_From1
        '
        Me.Date_From1.Enabled = False
        Me.Date_From1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From1.Location = New System.Drawing.Point(40, 39)
        Me.Date_From1.Name = "Date_From1"
        Me.Date_From1.Size = New System.Drawing.Size(242, 22)
        Me.Date_From1.TabIndex = 1
        '
        'Date_filtering_in
        '
        Me.Date_filtering_in.AutoSize = True
        Me.Date_filtering_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering_in.Location = New System.Drawing.Point(19, 13)
        Me.Date_filtering_in.Name = "Date_filtering_in"
        Me.Date_filtering_in.Size = New System.Drawing.Size(217, 20)
        Me.Date_filtering_in.TabIndex = 0
        Me.Date_filtering_in.Text = "Activate Individual Date Filtering"
        Me.Date_filtering_in.UseVisualStyleBackColor = True
        '
        'visit_op3
        '
        Me.visit_op3.AutoSize = True
        Me.visit_op3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visit_op3.Location = New System.Drawing.Point(202, 127)
        Me.visit_op3.Name = "visit_op3"
        Me.visit_op3.Size = New System.Drawing.Size(99, 20)
        Me.visit_op3.TabIndex = 59
        Me.visit_op3.Text = "Descending"
        Me.visit_op3.UseVisualStyleBackColor = True
        '
        'visit_op2
        '
        Me.visit_op2.AutoSize = True
        Me.visit_op2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visit_op2.Location = New System.Drawing.Point(111, 127)
        Me.visit_op2.Name = "visit_op2"
        Me.visit_op2.Size = New System.Drawing.Size(90, 20)
        Me.visit_op2.TabIndex = 16
        Me.visit_op2.Text = "Ascending"
        Me.visit_op2.UseVisualStyleBackColor = True
        '
        'visit_op1
        '
        Me.visit_op1.AutoSize = True
        Me.visit_op1.Checked = True
        Me.visit_op1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visit_op1.Location = New System.Drawing.Point(14, 127)
        Me.visit_op1.Name = "visit_op1"
        Me.visit_op1.Size = New System.Drawing.Size(91, 20)
        Me.visit_op1.TabIndex = 15
        Me.visit_op1.TabStop = True
        Me.visit_op1.Text = "As entered"
        Me.visit_op1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(177, 16)
        Me.Label7.TabIndex = 56
        Me.Label7.Text = "Visitation dates ordered by..."
        '
        'Date_filtering_visit
        '
        Me.Date_filtering_visit.AutoSize = True
        Me.Date_filtering_visit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering_visit.Location = New System.Drawing.Point(14, 5)
        Me.Date_filtering_visit.Name = "Date_filtering_visit"
        Me.Date_filtering_visit.Size = New System.Drawing.Size(214, 20)
        Me.Date_filtering_visit.TabIndex = 12
        Me.Date_filtering_visit.Text = "Activate Visitation Date Filtering"
        Me.Date_filtering_visit.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(133, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 16)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "To"
        '
        'Date_To4
        '
        Me.Date_To4.Enabled = False
        Me.Date_To4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To4.Location = New System.Drawing.Point(35, 75)
        Me.Date_To4.Name = "Date_To4"
        Me.Date_To4.Size = New System.Drawing.Size(242, 22)
        Me.Date_To4.TabIndex = 14
        '
        'Date_From4
        '
        Me.Date_From4.Enabled = False
        Me.Date_From4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From4.Location = New System.Drawing.Point(35, 31)
        Me.Date_From4.Name = "Date_From4"
        Me.Date_From4.Size = New System.Drawing.Size(242, 22)
        Me.Date_From4.TabIndex = 13
        '
        'Op3
        '
        Me.Op3.AutoSize = True
        Me.Op3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Op3.Location = New System.Drawing.Point(205, 132)
        Me.Op3.Name = "Op3"
        Me.Op3.Size = New System.Drawing.Size(99, 20)
        Me.Op3.TabIndex = 11
        Me.Op3.Text = "Descending"
        Me.Op3.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(140, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 16)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "To"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 113)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 16)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Family Event date order"
        '
        'Date_To3
        '
        Me.Date_To3.Enabled = False
        Me.Date_To3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To3.Location = New System.Drawing.Point(36, 80)
        Me.Date_To3.Name = "Date_To3"
        Me.Date_To3.Size = New System.Drawing.Size(242, 22)
        Me.Date_To3.TabIndex = 8
        '
        'Op2
        '
        Me.Op2.AutoSize = True
        Me.Op2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Op2.Location = New System.Drawing.Point(112, 132)
        Me.Op2.Name = "Op2"
        Me.Op2.Size = New System.Drawing.Size(90, 20)
        Me.Op2.TabIndex = 10
        Me.Op2.Text = "Ascending"
        Me.Op2.UseVisualStyleBackColor = True
        '
        'op1
        '
        Me.op1.AutoSize = True
        Me.op1.Checked = True
        Me.op1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.op1.Location = New System.Drawing.Point(15, 132)
        Me.op1.Name = "op1"
        Me.op1.Size = New System.Drawing.Size(91, 20)
        Me.op1.TabIndex = 9
        Me.op1.TabStop = True
        Me.op1.Text = "As entered"
        Me.op1.UseVisualStyleBackColor = True
        '
        'Date_From3
        '
        Me.Date_From3.Enabled = False
        Me.Date_From3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From3.Location = New System.Drawing.Point(36, 36)
        Me.Date_From3.Name = "Date_From3"
        Me.Date_From3.Size = New System.Drawing.Size(242, 22)
        Me.Date_From3.TabIndex = 7
        '
        'Date_filtering_event
        '
        Me.Date_filtering_event.AutoSize = True
        Me.Date_filtering_event.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering_event.Location = New System.Drawing.Point(15, 10)
        Me.Date_filtering_event.Name = "Date_filtering_event"
        Me.Date_filtering_event.Size = New System.Drawing.Size(237, 20)
        Me.Date_filtering_event.TabIndex = 6
        Me.Date_filtering_event.Text = "Activate Family Event Date Filtering"
        Me.Date_filtering_event.UseVisualStyleBackColor = True
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 33
        Me.LineShape2.X2 = 654
        Me.LineShape2.Y1 = 144
        Me.LineShape2.Y2 = 144
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(696, 380)
        Me.ShapeContainer1.TabIndex = 60
        Me.ShapeContainer1.TabStop = False
        '
        'in_panel
        '
        Me.in_panel.Controls.Add(Me.Label2)
        Me.in_panel.Controls.Add(Me.Date_To1)
        Me.in_panel.Controls.Add(Me.Date_From1)
        Me.in_panel.Controls.Add(Me.Date_filtering_in)
        Me.in_panel.Location = New System.Drawing.Point(17, 18)
        Me.in_panel.Name = "in_panel"
        Me.in_panel.Size = New System.Drawing.Size(313, 117)
        Me.in_panel.TabIndex = 61
        '
        'fm_panel
        '
        Me.fm_panel.Controls.Add(Me.Label3)
        Me.fm_panel.Controls.Add(Me.Date_To2)
        Me.fm_panel.Controls.Add(Me.Date_From2)
        Me.fm_panel.Controls.Add(Me.Date_filtering_Fm)
        Me.fm_panel.Location = New System.Drawing.Point(377, 16)
        Me.fm_panel.Name = "fm_panel"
        Me.fm_panel.Size = New System.Drawing.Size(296, 118)
        Me.fm_panel.TabIndex = 62
        '
        'events_panel
        '
        Me.events_panel.Controls.Add(Me.Op3)
        Me.events_panel.Controls.Add(Me.Label6)
        Me.events_panel.Controls.Add(Me.Label5)
        Me.events_panel.Controls.Add(Me.Date_To3)
        Me.events_panel.Controls.Add(Me.Op2)
        Me.events_panel.Controls.Add(Me.op1)
        Me.events_panel.Controls.Add(Me.Date_From3)
        Me.events_panel.Controls.Add(Me.Date_filtering_event)
        Me.events_panel.Location = New System.Drawing.Point(21, 155)
        Me.events_panel.Name = "events_panel"
        Me.events_panel.Size = New System.Drawing.Size(308, 172)
        Me.events_panel.TabIndex = 63
        '
        'visit_panel
        '
        Me.visit_panel.Controls.Add(Me.visit_op2)
        Me.visit_panel.Controls.Add(Me.visit_op1)
        Me.visit_panel.Controls.Add(Me.Label7)
        Me.visit_panel.Controls.Add(Me.Date_filtering_visit)
        Me.visit_panel.Controls.Add(Me.Label4)
        Me.visit_panel.Controls.Add(Me.Date_To4)
        Me.visit_panel.Controls.Add(Me.Date_From4)
        Me.visit_panel.Location = New System.Drawing.Point(380, 160)
        Me.visit_panel.Name = "visit_panel"
        Me.visit_panel.Size = New System.Drawing.Size(293, 157)
        Me.visit_panel.TabIndex = 64
        '
        'Date_Filter_Smartphone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 380)
        Me.ControlBox = False
        Me.Controls.Add(Me.visit_panel)
        Me.Controls.Add(Me.events_panel)
        Me.Controls.Add(Me.fm_panel)
        Me.Controls.Add(Me.in_panel)
        Me.visit_panel.Controls.Add(Me.visit_op3)
        Me.Controls.Add(Me.Btn_ok)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Manual_Report_Date_Filter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Date Filtering"
        Me.in_panel.ResumeLayout(False)
        Me.in_panel.PerformLayout()
        Me.fm_panel.ResumeLayout(False)
        Me.fm_panel.PerformLayout()
        Me.events_panel.ResumeLayout(False)
        Me.events_panel.PerformLayout()
        Me.visit_panel.ResumeLayout(False)
        Me.visit_panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_ok As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Date_To2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_From2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_filtering_Fm As System.Windows.Forms.CheckBox
    Friend WithEvents Date_To1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_From1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_filtering_in As System.Windows.Forms.CheckBox
    Friend WithEvents visit_op3 As System.Windows.Forms.RadioButton
    Friend WithEvents visit_op2 As System.Windows.Forms.RadioButton
    Friend WithEvents visit_op1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Date_filtering_visit As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Date_To4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_From4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Op3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Date_To3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Op2 As System.Windows.Forms.RadioButton
    Friend WithEvents op1 As System.Windows.Forms.RadioButton
    Friend WithEvents Date_From3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_filtering_event As System.Windows.Forms.CheckBox
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents in_panel As System.Windows.Forms.Panel
    Friend WithEvents fm_panel As System.Windows.Forms.Panel
    Friend WithEvents events_panel As System.Windows.Forms.Panel
    Friend WithEvents visit_panel As System.Windows.Forms.Panel
End Class
