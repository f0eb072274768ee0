<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Custom_Dates_Filter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Custom_Dates_Filter))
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
        Me.In_Date_Panel = New System.Windows.Forms.Panel()
        Me.Family_Date_Panel = New System.Windows.Forms.Panel()
        Me.Family_Event_Panel = New System.Windows.Forms.Panel()
        Me.Visitation_Panel = New System.Windows.Forms.Panel()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.In_Date_Panel.SuspendLayout()
        Me.Family_Date_Panel.SuspendLayout()
        Me.Family_Event_Panel.SuspendLayout()
        Me.Visitation_Panel.SuspendLayout()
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
        Me.Btn_ok.TabIndex = 21
        Me.Btn_ok.Text = "Con&tinue"
        Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ok.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(135, 73)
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
        Me.Label2.Location = New System.Drawing.Point(141, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "To"
        '
        'Date_To2
        '
        Me.Date_To2.Enabled = False
        Me.Date_To2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To2.Location = New System.Drawing.Point(32, 92)
        Me.Date_To2.Name = "Date_To2"
        Me.Date_To2.Size = New System.Drawing.Size(242, 22)
        Me.Date_To2.TabIndex = 14
        '
        'Date_From2
        '
        Me.Date_From2.Enabled = False
        Me.Date_From2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From2.Location = New System.Drawing.Point(32, 48)
        Me.Date_From2.Name = "Date_From2"
        Me.Date_From2.Size = New System.Drawing.Size(242, 22)
        Me.Date_From2.TabIndex = 13
        '
        'Date_filtering_Fm
        '
        Me.Date_filtering_Fm.AutoSize = True
        Me.Date_filtering_Fm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering_Fm.Location = New System.Drawing.Point(11, 22)
        Me.Date_filtering_Fm.Name = "Date_filtering_Fm"
        Me.Date_filtering_Fm.Size = New System.Drawing.Size(207, 20)
        Me.Date_filtering_Fm.TabIndex = 12
        Me.Date_filtering_Fm.Text = "Activate Family Date Filtering"
        Me.Date_filtering_Fm.UseVisualStyleBackColor = True
        '
        'Date_To1
        '
        Me.Date_To1.Enabled = False
        Me.Date_To1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To1.Location = New System.Drawing.Point(37, 88)
        Me.Date_To1.Name = "Date_To1"
        Me.Date_To1.Size = New System.Drawing.Size(242, 22)
        Me.Date_To1.TabIndex = 2
        '
        'Date_From1
        '
        Me.Date_From1.Enabled = False
        Me.Date_From1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From1.Location = New System.Drawing.Point(37, 44)
        Me.Date_From1.Name = "Date_From1"
        Me.Date_From1.Size = New System.Drawing.Size(242, 22)
        Me.Date_From1.TabIndex = 1
        '
        'Date_filtering_in
        '
        Me.Date_filtering_in.AutoSize = True
        Me.Date_filtering_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering_in.Location = New System.Drawing.Point(16, 18)
        Me.Date_filtering_in.Name = "Date_filtering_in"
        Me.Date_filtering_in.Size = New System.Drawing.Size(224, 20)
        Me.Date_filtering_in.TabIndex = 0
        Me.Date_filtering_in.Text = "Activate Individual Date Filtering"
        Me.Date_filtering_in.UseVisualStyleBackColor = True
        '
        'visit_op3
        '
        Me.visit_op3.AutoSize = True
        Me.visit_op3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visit_op3.Location = New System.Drawing.Point(197, 133)
        Me.visit_op3.Name = "visit_op3"
        Me.visit_op3.Size = New System.Drawing.Size(99, 20)
        Me.visit_op3.TabIndex = 20
        Me.visit_op3.Text = "Descending"
        Me.visit_op3.UseVisualStyleBackColor = True
        '
        'visit_op2
        '
        Me.visit_op2.AutoSize = True
        Me.visit_op2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visit_op2.Location = New System.Drawing.Point(106, 133)
        Me.visit_op2.Name = "visit_op2"
        Me.visit_op2.Size = New System.Drawing.Size(90, 20)
        Me.visit_op2.TabIndex = 19
        Me.visit_op2.Text = "Ascending"
        Me.visit_op2.UseVisualStyleBackColor = True
        '
        'visit_op1
        '
        Me.visit_op1.AutoSize = True
        Me.visit_op1.Checked = True
        Me.visit_op1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visit_op1.Location = New System.Drawing.Point(9, 133)
        Me.visit_op1.Name = "visit_op1"
        Me.visit_op1.Size = New System.Drawing.Size(91, 20)
        Me.visit_op1.TabIndex = 18
        Me.visit_op1.TabStop = True
        Me.visit_op1.Text = "As entered"
        Me.visit_op1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(184, 16)
        Me.Label7.TabIndex = 56
        Me.Label7.Text = "Visitation dates ordered by..."
        '
        'Date_filtering_visit
        '
        Me.Date_filtering_visit.AutoSize = True
        Me.Date_filtering_visit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering_visit.Location = New System.Drawing.Point(9, 11)
        Me.Date_filtering_visit.Name = "Date_filtering_visit"
        Me.Date_filtering_visit.Size = New System.Drawing.Size(221, 20)
        Me.Date_filtering_visit.TabIndex = 15
        Me.Date_filtering_visit.Text = "Activate Visitation Date Filtering"
        Me.Date_filtering_visit.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(128, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 16)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "To"
        '
        'Date_To4
        '
        Me.Date_To4.Enabled = False
        Me.Date_To4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To4.Location = New System.Drawing.Point(30, 81)
        Me.Date_To4.Name = "Date_To4"
        Me.Date_To4.Size = New System.Drawing.Size(242, 22)
        Me.Date_To4.TabIndex = 17
        '
        'Date_From4
        '
        Me.Date_From4.Enabled = False
        Me.Date_From4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From4.Location = New System.Drawing.Point(30, 37)
        Me.Date_From4.Name = "Date_From4"
        Me.Date_From4.Size = New System.Drawing.Size(242, 22)
        Me.Date_From4.TabIndex = 16
        '
        'Op3
        '
        Me.Op3.AutoSize = True
        Me.Op3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Op3.Location = New System.Drawing.Point(202, 134)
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
        Me.Label6.Location = New System.Drawing.Point(137, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 16)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "To"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(157, 16)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Family Event date order"
        '
        'Date_To3
        '
        Me.Date_To3.Enabled = False
        Me.Date_To3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To3.Location = New System.Drawing.Point(33, 82)
        Me.Date_To3.Name = "Date_To3"
        Me.Date_To3.Size = New System.Drawing.Size(242, 22)
        Me.Date_To3.TabIndex = 8
        '
        'Op2
        '
        Me.Op2.AutoSize = True
        Me.Op2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Op2.Location = New System.Drawing.Point(109, 134)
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
        Me.op1.Location = New System.Drawing.Point(12, 134)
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
        Me.Date_From3.Location = New System.Drawing.Point(33, 38)
        Me.Date_From3.Name = "Date_From3"
        Me.Date_From3.Size = New System.Drawing.Size(242, 22)
        Me.Date_From3.TabIndex = 7
        '
        'Date_filtering_event
        '
        Me.Date_filtering_event.AutoSize = True
        Me.Date_filtering_event.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering_event.Location = New System.Drawing.Point(12, 12)
        Me.Date_filtering_event.Name = "Date_filtering_event"
        Me.Date_filtering_event.Size = New System.Drawing.Size(244, 20)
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
        'In_Date_Panel
        '
        Me.In_Date_Panel.Controls.Add(Me.Label2)
        Me.In_Date_Panel.Controls.Add(Me.Date_To1)
        Me.In_Date_Panel.Controls.Add(Me.Date_From1)
        Me.In_Date_Panel.Controls.Add(Me.Date_filtering_in)
        Me.In_Date_Panel.Enabled = False
        Me.In_Date_Panel.Location = New System.Drawing.Point(20, 13)
        Me.In_Date_Panel.Name = "In_Date_Panel"
        Me.In_Date_Panel.Size = New System.Drawing.Size(297, 120)
        Me.In_Date_Panel.TabIndex = 61
        '
        'Family_Date_Panel
        '
        Me.Family_Date_Panel.Controls.Add(Me.Label3)
        Me.Family_Date_Panel.Controls.Add(Me.Date_To2)
        Me.Family_Date_Panel.Controls.Add(Me.Date_From2)
        Me.Family_Date_Panel.Controls.Add(Me.Date_filtering_Fm)
        Me.Family_Date_Panel.Enabled = False
        Me.Family_Date_Panel.Location = New System.Drawing.Point(383, 9)
        Me.Family_Date_Panel.Name = "Family_Date_Panel"
        Me.Family_Date_Panel.Size = New System.Drawing.Size(290, 123)
        Me.Family_Date_Panel.TabIndex = 62
        '
        'Family_Event_Panel
        '
        Me.Family_Event_Panel.Controls.Add(Me.Op3)
        Me.Family_Event_Panel.Controls.Add(Me.Label6)
        Me.Family_Event_Panel.Controls.Add(Me.Label5)
        Me.Family_Event_Panel.Controls.Add(Me.Date_To3)
        Me.Family_Event_Panel.Controls.Add(Me.Op2)
        Me.Family_Event_Panel.Controls.Add(Me.op1)
        Me.Family_Event_Panel.Controls.Add(Me.Date_From3)
        Me.Family_Event_Panel.Controls.Add(Me.Date_filtering_event)
        Me.Family_Event_Panel.Enabled = False
        Me.Family_Event_Panel.Location = New System.Drawing.Point(24, 153)
        Me.Family_Event_Panel.Name = "Family_Event_Panel"
        Me.Family_Event_Panel.Size = New System.Drawing.Size(302, 186)
        Me.Family_Event_Panel.TabIndex = 63
        '
        'Visitation_Panel
        '
        Me.Visitation_Panel.Controls.Add(Me.visit_op3)
        Me.Visitation_Panel.Controls.Add(Me.visit_op2)
        Me.Visitation_Panel.Controls.Add(Me.visit_op1)
        Me.Visitation_Panel.Controls.Add(Me.Label7)
        Me.Visitation_Panel.Controls.Add(Me.Date_filtering_visit)
        Me.Visitation_Panel.Controls.Add(Me.Label4)
        Me.Visitation_Panel.Controls.Add(Me.Date_To4)
        Me.Visitation_Panel.Controls.Add(Me.Date_From4)
        Me.Visitation_Panel.Enabled = False
        Me.Visitation_Panel.Location = New System.Drawing.Point(385, 154)
        Me.Visitation_Panel.Name = "Visitation_Panel"
        Me.Visitation_Panel.Size = New System.Drawing.Size(298, 162)
        Me.Visitation_Panel.TabIndex = 64
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(448, 327)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 22
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Pre_Flight_Custom_Dates_Filter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 380)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Visitation_Panel)
        Me.Controls.Add(Me.Family_Event_Panel)
        Me.Controls.Add(Me.Family_Date_Panel)
        Me.Controls.Add(Me.In_Date_Panel)
        Me.Controls.Add(Me.Btn_ok)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Custom_Dates_Filter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Date Filtering"
        Me.In_Date_Panel.ResumeLayout(False)
        Me.In_Date_Panel.PerformLayout()
        Me.Family_Date_Panel.ResumeLayout(False)
        Me.Family_Date_Panel.PerformLayout()
        Me.Family_Event_Panel.ResumeLayout(False)
        Me.Family_Event_Panel.PerformLayout()
        Me.Visitation_Panel.ResumeLayout(False)
        Me.Visitation_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Btn_ok As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Date_To2 As DateTimePicker
    Friend WithEvents Date_From2 As DateTimePicker
    Friend WithEvents Date_filtering_Fm As CheckBox
    Friend WithEvents Date_To1 As DateTimePicker
    Friend WithEvents Date_From1 As DateTimePicker
    Friend WithEvents Date_filtering_in As CheckBox
    Friend WithEvents visit_op3 As RadioButton
    Friend WithEvents visit_op2 As RadioButton
    Friend WithEvents visit_op1 As RadioButton
    Friend WithEvents Label7 As Label
    Friend WithEvents Date_filtering_visit As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Date_To4 As DateTimePicker
    Friend WithEvents Date_From4 As DateTimePicker
    Friend WithEvents Op3 As RadioButton
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Date_To3 As DateTimePicker
    Friend WithEvents Op2 As RadioButton
    Friend WithEvents op1 As RadioButton
    Friend WithEvents Date_From3 As DateTimePicker
    Friend WithEvents Date_filtering_event As CheckBox
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents In_Date_Panel As Panel
    Friend WithEvents Family_Date_Panel As Panel
    Friend WithEvents Family_Event_Panel As Panel
    Friend WithEvents Visitation_Panel As Panel
    Friend WithEvents Btn_Cancel As Button
End Class
