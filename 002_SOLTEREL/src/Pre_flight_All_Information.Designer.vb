<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_flight_All_Information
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_flight_All_Information))
        Me.Post = New System.Windows.Forms.CheckBox
        Me.Res = New System.Windows.Forms.CheckBox
        Me.Date_To1 = New System.Windows.Forms.DateTimePicker
        Me.Date_From1 = New System.Windows.Forms.DateTimePicker
        Me.Date_filtering_in = New System.Windows.Forms.CheckBox
        Me.Date_To2 = New System.Windows.Forms.DateTimePicker
        Me.Date_From2 = New System.Windows.Forms.DateTimePicker
        Me.Date_filtering_Fm = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Date_To3 = New System.Windows.Forms.DateTimePicker
        Me.Op2 = New System.Windows.Forms.RadioButton
        Me.op1 = New System.Windows.Forms.RadioButton
        Me.Date_From3 = New System.Windows.Forms.DateTimePicker
        Me.Date_filtering_event = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Op3 = New System.Windows.Forms.RadioButton
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Label4 = New System.Windows.Forms.Label
        Me.Date_To4 = New System.Windows.Forms.DateTimePicker
        Me.Date_From4 = New System.Windows.Forms.DateTimePicker
        Me.Date_filtering_visit = New System.Windows.Forms.CheckBox
        Me.visit_op3 = New System.Windows.Forms.RadioButton
        Me.visit_op2 = New System.Windows.Forms.RadioButton
        Me.visit_op1 = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.post_notes = New System.Windows.Forms.CheckBox
        Me.Pre = New System.Windows.Forms.CheckBox
        Me.Btn_Cancel = New System.Windows.Forms.Button
        Me.Btn_ok = New System.Windows.Forms.Button
        Me.opt_family_Memo = New System.Windows.Forms.CheckBox
        Me.Notebook_Personal = New System.Windows.Forms.CheckBox
        Me.notebook_visitation = New System.Windows.Forms.CheckBox
        Me.notebook_general = New System.Windows.Forms.CheckBox
        Me.Portraits = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Post
        '
        Me.Post.AutoSize = True
        Me.Post.Checked = True
        Me.Post.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Post.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Post.Location = New System.Drawing.Point(21, 38)
        Me.Post.Name = "Post"
        Me.Post.Size = New System.Drawing.Size(165, 20)
        Me.Post.TabIndex = 1
        Me.Post.Text = "Include Postal Address"
        Me.Post.UseVisualStyleBackColor = True
        '
        'Res
        '
        Me.Res.AutoSize = True
        Me.Res.Checked = True
        Me.Res.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Res.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Res.Location = New System.Drawing.Point(21, 12)
        Me.Res.Name = "Res"
        Me.Res.Size = New System.Drawing.Size(195, 20)
        Me.Res.TabIndex = 0
        Me.Res.Text = "Include Residential Address"
        Me.Res.UseVisualStyleBackColor = True
        '
        'Date_To1
        '
        Me.Date_To1.Enabled = False
        Me.Date_To1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To1.Location = New System.Drawing.Point(42, 222)
        Me.Date_To1.Name = "Date_To1"
        Me.Date_To1.Size = New System.Drawing.Size(242, 22)
        Me.Date_To1.TabIndex = 9
        '
        'Date_From1
        '
        Me.Date_From1.Enabled = False
        Me.Date_From1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From1.Location = New System.Drawing.Point(42, 178)
        Me.Date_From1.Name = "Date_From1"
        Me.Date_From1.Size = New System.Drawing.Size(242, 22)
        Me.Date_From1.TabIndex = 8
        '
        'Date_filtering_in
        '
        Me.Date_filtering_in.AutoSize = True
        Me.Date_filtering_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering_in.Location = New System.Drawing.Point(21, 152)
        Me.Date_filtering_in.Name = "Date_filtering_in"
        Me.Date_filtering_in.Size = New System.Drawing.Size(217, 20)
        Me.Date_filtering_in.TabIndex = 7
        Me.Date_filtering_in.Text = "Activate Individual Date Filtering"
        Me.Date_filtering_in.UseVisualStyleBackColor = True
        '
        'Date_To2
        '
        Me.Date_To2.Enabled = False
        Me.Date_To2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To2.Location = New System.Drawing.Point(400, 222)
        Me.Date_To2.Name = "Date_To2"
        Me.Date_To2.Size = New System.Drawing.Size(242, 22)
        Me.Date_To2.TabIndex = 12
        '
        'Date_From2
        '
        Me.Date_From2.Enabled = False
        Me.Date_From2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From2.Location = New System.Drawing.Point(400, 178)
        Me.Date_From2.Name = "Date_From2"
        Me.Date_From2.Size = New System.Drawing.Size(242, 22)
        Me.Date_From2.TabIndex = 11
        '
        'Date_filtering_Fm
        '
        Me.Date_filtering_Fm.AutoSize = True
        Me.Date_filtering_Fm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering_Fm.Location = New System.Drawing.Point(379, 152)
        Me.Date_filtering_Fm.Name = "Date_filtering_Fm"
        Me.Date_filtering_Fm.Size = New System.Drawing.Size(200, 20)
        Me.Date_filtering_Fm.TabIndex = 10
        Me.Date_filtering_Fm.Text = "Activate Family Date Filtering"
        Me.Date_filtering_Fm.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(146, 203)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "To"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(503, 203)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 16)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "To"
        '
        'Date_To3
        '
        Me.Date_To3.Enabled = False
        Me.Date_To3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To3.Location = New System.Drawing.Point(42, 351)
        Me.Date_To3.Name = "Date_To3"
        Me.Date_To3.Size = New System.Drawing.Size(242, 22)
        Me.Date_To3.TabIndex = 15
        '
        'Op2
        '
        Me.Op2.AutoSize = True
        Me.Op2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Op2.Location = New System.Drawing.Point(118, 403)
        Me.Op2.Name = "Op2"
        Me.Op2.Size = New System.Drawing.Size(90, 20)
        Me.Op2.TabIndex = 17
        Me.Op2.Text = "Ascending"
        Me.Op2.UseVisualStyleBackColor = True
        '
        'op1
        '
        Me.op1.AutoSize = True
        Me.op1.Checked = True
        Me.op1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.op1.Location = New System.Drawing.Point(21, 403)
        Me.op1.Name = "op1"
        Me.op1.Size = New System.Drawing.Size(91, 20)
        Me.op1.TabIndex = 16
        Me.op1.TabStop = True
        Me.op1.Text = "As entered"
        Me.op1.UseVisualStyleBackColor = True
        '
        'Date_From3
        '
        Me.Date_From3.Enabled = False
        Me.Date_From3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From3.Location = New System.Drawing.Point(42, 307)
        Me.Date_From3.Name = "Date_From3"
        Me.Date_From3.Size = New System.Drawing.Size(242, 22)
        Me.Date_From3.TabIndex = 14
        '
        'Date_filtering_event
        '
        Me.Date_filtering_event.AutoSize = True
        Me.Date_filtering_event.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering_event.Location = New System.Drawing.Point(21, 281)
        Me.Date_filtering_event.Name = "Date_filtering_event"
        Me.Date_filtering_event.Size = New System.Drawing.Size(237, 20)
        Me.Date_filtering_event.TabIndex = 13
        Me.Date_filtering_event.Text = "Activate Family Event Date Filtering"
        Me.Date_filtering_event.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 384)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 16)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Family Event date order"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(146, 332)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 16)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "To"
        '
        'Op3
        '
        Me.Op3.AutoSize = True
        Me.Op3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Op3.Location = New System.Drawing.Point(211, 403)
        Me.Op3.Name = "Op3"
        Me.Op3.Size = New System.Drawing.Size(99, 20)
        Me.Op3.TabIndex = 18
        Me.Op3.Text = "Descending"
        Me.Op3.UseVisualStyleBackColor = True
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape1, Me.LineShape2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(664, 558)
        Me.ShapeContainer1.TabIndex = 35
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 19
        Me.LineShape3.X2 = 640
        Me.LineShape3.Y1 = 487
        Me.LineShape3.Y2 = 487
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 21
        Me.LineShape1.X2 = 642
        Me.LineShape1.Y1 = 262
        Me.LineShape1.Y2 = 262
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 21
        Me.LineShape2.X2 = 642
        Me.LineShape2.Y1 = 133
        Me.LineShape2.Y2 = 133
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(498, 332)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 16)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "To"
        '
        'Date_To4
        '
        Me.Date_To4.Enabled = False
        Me.Date_To4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To4.Location = New System.Drawing.Point(400, 351)
        Me.Date_To4.Name = "Date_To4"
        Me.Date_To4.Size = New System.Drawing.Size(242, 22)
        Me.Date_To4.TabIndex = 21
        '
        'Date_From4
        '
        Me.Date_From4.Enabled = False
        Me.Date_From4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From4.Location = New System.Drawing.Point(400, 307)
        Me.Date_From4.Name = "Date_From4"
        Me.Date_From4.Size = New System.Drawing.Size(242, 22)
        Me.Date_From4.TabIndex = 20
        '
        'Date_filtering_visit
        '
        Me.Date_filtering_visit.AutoSize = True
        Me.Date_filtering_visit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering_visit.Location = New System.Drawing.Point(379, 281)
        Me.Date_filtering_visit.Name = "Date_filtering_visit"
        Me.Date_filtering_visit.Size = New System.Drawing.Size(214, 20)
        Me.Date_filtering_visit.TabIndex = 19
        Me.Date_filtering_visit.Text = "Activate Visitation Date Filtering"
        Me.Date_filtering_visit.UseVisualStyleBackColor = True
        '
        'visit_op3
        '
        Me.visit_op3.AutoSize = True
        Me.visit_op3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visit_op3.Location = New System.Drawing.Point(567, 403)
        Me.visit_op3.Name = "visit_op3"
        Me.visit_op3.Size = New System.Drawing.Size(99, 20)
        Me.visit_op3.TabIndex = 24
        Me.visit_op3.Text = "Descending"
        Me.visit_op3.UseVisualStyleBackColor = True
        '
        'visit_op2
        '
        Me.visit_op2.AutoSize = True
        Me.visit_op2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visit_op2.Location = New System.Drawing.Point(476, 403)
        Me.visit_op2.Name = "visit_op2"
        Me.visit_op2.Size = New System.Drawing.Size(90, 20)
        Me.visit_op2.TabIndex = 23
        Me.visit_op2.Text = "Ascending"
        Me.visit_op2.UseVisualStyleBackColor = True
        '
        'visit_op1
        '
        Me.visit_op1.AutoSize = True
        Me.visit_op1.Checked = True
        Me.visit_op1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visit_op1.Location = New System.Drawing.Point(379, 403)
        Me.visit_op1.Name = "visit_op1"
        Me.visit_op1.Size = New System.Drawing.Size(91, 20)
        Me.visit_op1.TabIndex = 22
        Me.visit_op1.TabStop = True
        Me.visit_op1.Text = "As entered"
        Me.visit_op1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(377, 384)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(177, 16)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "Visitation dates ordered by..."
        '
        'post_notes
        '
        Me.post_notes.AutoSize = True
        Me.post_notes.Checked = True
        Me.post_notes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.post_notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.post_notes.Location = New System.Drawing.Point(379, 457)
        Me.post_notes.Name = "post_notes"
        Me.post_notes.Size = New System.Drawing.Size(193, 20)
        Me.post_notes.TabIndex = 26
        Me.post_notes.Text = "Include Post Visitation notes"
        Me.post_notes.UseVisualStyleBackColor = True
        '
        'Pre
        '
        Me.Pre.AutoSize = True
        Me.Pre.Checked = True
        Me.Pre.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pre.Location = New System.Drawing.Point(379, 431)
        Me.Pre.Name = "Pre"
        Me.Pre.Size = New System.Drawing.Size(187, 20)
        Me.Pre.TabIndex = 25
        Me.Pre.Text = "Include Pre Visitation notes"
        Me.Pre.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(418, 502)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 28
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_ok
        '
        Me.Btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_ok.Image = CType(resources.GetObject("Btn_ok.Image"), System.Drawing.Image)
        Me.Btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_ok.Location = New System.Drawing.Point(532, 502)
        Me.Btn_ok.Name = "Btn_ok"
        Me.Btn_ok.Size = New System.Drawing.Size(110, 43)
        Me.Btn_ok.TabIndex = 27
        Me.Btn_ok.Text = "Con&tinue"
        Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ok.UseVisualStyleBackColor = True
        '
        'opt_family_Memo
        '
        Me.opt_family_Memo.AutoSize = True
        Me.opt_family_Memo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_family_Memo.Location = New System.Drawing.Point(379, 12)
        Me.opt_family_Memo.Name = "opt_family_Memo"
        Me.opt_family_Memo.Size = New System.Drawing.Size(133, 20)
        Me.opt_family_Memo.TabIndex = 3
        Me.opt_family_Memo.Text = "Family File Memo"
        Me.opt_family_Memo.UseVisualStyleBackColor = True
        '
        'Notebook_Personal
        '
        Me.Notebook_Personal.AutoSize = True
        Me.Notebook_Personal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Notebook_Personal.Location = New System.Drawing.Point(379, 90)
        Me.Notebook_Personal.Name = "Notebook_Personal"
        Me.Notebook_Personal.Size = New System.Drawing.Size(216, 20)
        Me.Notebook_Personal.TabIndex = 6
        Me.Notebook_Personal.Text = "Personal Notes  from NoteBook"
        Me.Notebook_Personal.UseVisualStyleBackColor = True
        '
        'notebook_visitation
        '
        Me.notebook_visitation.AutoSize = True
        Me.notebook_visitation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.notebook_visitation.Location = New System.Drawing.Point(379, 64)
        Me.notebook_visitation.Name = "notebook_visitation"
        Me.notebook_visitation.Size = New System.Drawing.Size(259, 20)
        Me.notebook_visitation.TabIndex = 5
        Me.notebook_visitation.Text = "Family Visitation Notes  from NoteBook"
        Me.notebook_visitation.UseVisualStyleBackColor = True
        '
        'notebook_general
        '
        Me.notebook_general.AutoSize = True
        Me.notebook_general.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.notebook_general.Location = New System.Drawing.Point(379, 38)
        Me.notebook_general.Name = "notebook_general"
        Me.notebook_general.Size = New System.Drawing.Size(250, 20)
        Me.notebook_general.TabIndex = 4
        Me.notebook_general.Text = "Family General Notes from NoteBook"
        Me.notebook_general.UseVisualStyleBackColor = True
        '
        'Portraits
        '
        Me.Portraits.AutoSize = True
        Me.Portraits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Portraits.Location = New System.Drawing.Point(21, 90)
        Me.Portraits.Name = "Portraits"
        Me.Portraits.Size = New System.Drawing.Size(122, 20)
        Me.Portraits.TabIndex = 2
        Me.Portraits.Text = "Include Portraits"
        Me.Portraits.UseVisualStyleBackColor = True
        '
        'Pre_flight_All_Information
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 558)
        Me.ControlBox = False
        Me.Controls.Add(Me.Portraits)
        Me.Controls.Add(Me.Notebook_Personal)
        Me.Controls.Add(Me.notebook_visitation)
        Me.Controls.Add(Me.notebook_general)
        Me.Controls.Add(Me.opt_family_Memo)
        Me.Controls.Add(Me.post_notes)
        Me.Controls.Add(Me.Pre)
        Me.Controls.Add(Me.visit_op3)
        Me.Controls.Add(Me.visit_op2)
        Me.Controls.Add(Me.visit_op1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Date_filtering_visit)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Date_To4)
        Me.Controls.Add(Me.Date_From4)
        Me.Controls.Add(Me.Op3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Date_To3)
        Me.Controls.Add(Me.Op2)
        Me.Controls.Add(Me.op1)
        Me.Controls.Add(Me.Date_From3)
        Me.Controls.Add(Me.Date_filtering_event)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Date_To2)
        Me.Controls.Add(Me.Date_From2)
        Me.Controls.Add(Me.Date_filtering_Fm)
        Me.Controls.Add(Me.Date_To1)
        Me.Controls.Add(Me.Date_From1)
        Me.Controls.Add(Me.Date_filtering_in)
        Me.Controls.Add(Me.Post)
        Me.Controls.Add(Me.Res)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_ok)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_flight_All_Information"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "All Information Report Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_ok As System.Windows.Forms.Button
    Friend WithEvents Post As System.Windows.Forms.CheckBox
    Friend WithEvents Res As System.Windows.Forms.CheckBox
    Friend WithEvents Date_To1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_From1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_filtering_in As System.Windows.Forms.CheckBox
    Friend WithEvents Date_To2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_From2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_filtering_Fm As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Date_To3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Op2 As System.Windows.Forms.RadioButton
    Friend WithEvents op1 As System.Windows.Forms.RadioButton
    Friend WithEvents Date_From3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_filtering_event As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Op3 As System.Windows.Forms.RadioButton
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Date_To4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_From4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_filtering_visit As System.Windows.Forms.CheckBox
    Friend WithEvents visit_op3 As System.Windows.Forms.RadioButton
    Friend WithEvents visit_op2 As System.Windows.Forms.RadioButton
    Friend WithEvents visit_op1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents post_notes As System.Windows.Forms.CheckBox
    Friend WithEvents Pre As System.Windows.Forms.CheckBox
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents opt_family_Memo As System.Windows.Forms.CheckBox
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Notebook_Personal As System.Windows.Forms.CheckBox
    Friend WithEvents notebook_visitation As System.Windows.Forms.CheckBox
    Friend WithEvents notebook_general As System.Windows.Forms.CheckBox
    Friend WithEvents Portraits As System.Windows.Forms.CheckBox
End Class
