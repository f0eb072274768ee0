<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Visitation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Visitation))
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_ok = New System.Windows.Forms.Button()
        Me.Pre = New System.Windows.Forms.CheckBox()
        Me.post_notes = New System.Windows.Forms.CheckBox()
        Me.Date_filtering = New System.Windows.Forms.CheckBox()
        Me.Date_From = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.op1 = New System.Windows.Forms.RadioButton()
        Me.Op2 = New System.Windows.Forms.RadioButton()
        Me.Op3 = New System.Windows.Forms.RadioButton()
        Me.Date_To = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Visit_Completed = New System.Windows.Forms.CheckBox()
        Me.visit_request = New System.Windows.Forms.CheckBox()
        Me.Visit_Notes = New System.Windows.Forms.CheckBox()
        Me.Display_mode = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(196, 380)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 12
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_ok
        '
        Me.Btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_ok.Image = CType(resources.GetObject("Btn_ok.Image"), System.Drawing.Image)
        Me.Btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_ok.Location = New System.Drawing.Point(312, 380)
        Me.Btn_ok.Name = "Btn_ok"
        Me.Btn_ok.Size = New System.Drawing.Size(110, 43)
        Me.Btn_ok.TabIndex = 11
        Me.Btn_ok.Text = "Con&tinue"
        Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ok.UseVisualStyleBackColor = True
        '
        'Pre
        '
        Me.Pre.AutoSize = True
        Me.Pre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pre.Location = New System.Drawing.Point(63, 104)
        Me.Pre.Name = "Pre"
        Me.Pre.Size = New System.Drawing.Size(190, 20)
        Me.Pre.TabIndex = 3
        Me.Pre.Text = "Include Pre Visitation Notes"
        Me.Pre.UseVisualStyleBackColor = True
        '
        'post_notes
        '
        Me.post_notes.AutoSize = True
        Me.post_notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.post_notes.Location = New System.Drawing.Point(63, 130)
        Me.post_notes.Name = "post_notes"
        Me.post_notes.Size = New System.Drawing.Size(196, 20)
        Me.post_notes.TabIndex = 4
        Me.post_notes.Text = "Include Post Visitation Notes"
        Me.post_notes.UseVisualStyleBackColor = True
        '
        'Date_filtering
        '
        Me.Date_filtering.AutoSize = True
        Me.Date_filtering.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering.Location = New System.Drawing.Point(31, 262)
        Me.Date_filtering.Name = "Date_filtering"
        Me.Date_filtering.Size = New System.Drawing.Size(157, 20)
        Me.Date_filtering.TabIndex = 8
        Me.Date_filtering.Text = "Activate Date Filtering"
        Me.Date_filtering.UseVisualStyleBackColor = True
        '
        'Date_From
        '
        Me.Date_From.Enabled = False
        Me.Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From.Location = New System.Drawing.Point(64, 299)
        Me.Date_From.Name = "Date_From"
        Me.Date_From.Size = New System.Drawing.Size(242, 22)
        Me.Date_From.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(28, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Order dates By..."
        '
        'op1
        '
        Me.op1.AutoSize = True
        Me.op1.Checked = True
        Me.op1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.op1.Location = New System.Drawing.Point(63, 39)
        Me.op1.Name = "op1"
        Me.op1.Size = New System.Drawing.Size(91, 20)
        Me.op1.TabIndex = 0
        Me.op1.TabStop = True
        Me.op1.Text = "As entered"
        Me.op1.UseVisualStyleBackColor = True
        '
        'Op2
        '
        Me.Op2.AutoSize = True
        Me.Op2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Op2.Location = New System.Drawing.Point(168, 39)
        Me.Op2.Name = "Op2"
        Me.Op2.Size = New System.Drawing.Size(90, 20)
        Me.Op2.TabIndex = 1
        Me.Op2.Text = "Ascending"
        Me.Op2.UseVisualStyleBackColor = True
        '
        'Op3
        '
        Me.Op3.AutoSize = True
        Me.Op3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Op3.Location = New System.Drawing.Point(275, 39)
        Me.Op3.Name = "Op3"
        Me.Op3.Size = New System.Drawing.Size(99, 20)
        Me.Op3.TabIndex = 2
        Me.Op3.Text = "Descending"
        Me.Op3.UseVisualStyleBackColor = True
        '
        'Date_To
        '
        Me.Date_To.Enabled = False
        Me.Date_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To.Location = New System.Drawing.Point(64, 343)
        Me.Date_To.Name = "Date_To"
        Me.Date_To.Size = New System.Drawing.Size(242, 22)
        Me.Date_To.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(166, 324)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "To"
        '
        'Visit_Completed
        '
        Me.Visit_Completed.AutoSize = True
        Me.Visit_Completed.Checked = True
        Me.Visit_Completed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Visit_Completed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Visit_Completed.Location = New System.Drawing.Point(31, 78)
        Me.Visit_Completed.Name = "Visit_Completed"
        Me.Visit_Completed.Size = New System.Drawing.Size(359, 20)
        Me.Visit_Completed.TabIndex = 19
        Me.Visit_Completed.Text = "Include Completed Visitation Records from the family file"
        Me.Visit_Completed.UseVisualStyleBackColor = True
        '
        'visit_request
        '
        Me.visit_request.AutoSize = True
        Me.visit_request.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visit_request.Location = New System.Drawing.Point(31, 165)
        Me.visit_request.Name = "visit_request"
        Me.visit_request.Size = New System.Drawing.Size(181, 20)
        Me.visit_request.TabIndex = 5
        Me.visit_request.Text = "Include Visitation Request"
        Me.visit_request.UseVisualStyleBackColor = True
        '
        'Visit_Notes
        '
        Me.Visit_Notes.AutoSize = True
        Me.Visit_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Visit_Notes.Location = New System.Drawing.Point(31, 199)
        Me.Visit_Notes.Name = "Visit_Notes"
        Me.Visit_Notes.Size = New System.Drawing.Size(323, 20)
        Me.Visit_Notes.TabIndex = 6
        Me.Visit_Notes.Text = "Include Visitation Notes from the Family NoteBook"
        Me.Visit_Notes.UseVisualStyleBackColor = True
        '
        'Display_mode
        '
        Me.Display_mode.AutoSize = True
        Me.Display_mode.Checked = True
        Me.Display_mode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Display_mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_mode.Location = New System.Drawing.Point(31, 232)
        Me.Display_mode.Name = "Display_mode"
        Me.Display_mode.Size = New System.Drawing.Size(269, 20)
        Me.Display_mode.TabIndex = 7
        Me.Display_mode.Text = "Display only Families with Visitation Data"
        Me.Display_mode.UseVisualStyleBackColor = True
        '
        'Pre_Flight_Visitation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 434)
        Me.ControlBox = False
        Me.Controls.Add(Me.Display_mode)
        Me.Controls.Add(Me.Visit_Notes)
        Me.Controls.Add(Me.visit_request)
        Me.Controls.Add(Me.Visit_Completed)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Date_To)
        Me.Controls.Add(Me.Op3)
        Me.Controls.Add(Me.Op2)
        Me.Controls.Add(Me.op1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Date_From)
        Me.Controls.Add(Me.Date_filtering)
        Me.Controls.Add(Me.post_notes)
        Me.Controls.Add(Me.Pre)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Visitation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visitation Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_ok As System.Windows.Forms.Button
    Friend WithEvents Pre As System.Windows.Forms.CheckBox
    Friend WithEvents post_notes As System.Windows.Forms.CheckBox
    Friend WithEvents Date_filtering As System.Windows.Forms.CheckBox
    Friend WithEvents Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents op1 As System.Windows.Forms.RadioButton
    Friend WithEvents Op2 As System.Windows.Forms.RadioButton
    Friend WithEvents Op3 As System.Windows.Forms.RadioButton
    Friend WithEvents Date_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Visit_Completed As System.Windows.Forms.CheckBox
    Friend WithEvents visit_request As System.Windows.Forms.CheckBox
    Friend WithEvents Visit_Notes As System.Windows.Forms.CheckBox
    Friend WithEvents Display_mode As System.Windows.Forms.CheckBox
End Class
