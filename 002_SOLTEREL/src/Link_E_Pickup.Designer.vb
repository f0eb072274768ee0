<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Link_E_Pickup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Link_E_Pickup))
        Me.Btn_Visitor_Delete = New System.Windows.Forms.Button()
        Me.Btn_Visitor_Add = New System.Windows.Forms.Button()
        Me.Btn_Family_File_Pickup_Properties = New System.Windows.Forms.Button()
        Me.Btn_Visitor_Properties = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Create_Link = New System.Windows.Forms.Button()
        Me.btn_filters_Parent = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Pickup_Family_File = New System.Windows.Forms.CheckedListBox()
        Me.Pickup_Visitor = New System.Windows.Forms.CheckedListBox()
        Me.Pickup_PC = New System.Windows.Forms.CheckedListBox()
        Me.Btn_Pickup_From_DB = New System.Windows.Forms.Button()
        Me.Panel_Pickup_Family_File = New System.Windows.Forms.Panel()
        Me.Panel_Pickup_Visitors = New System.Windows.Forms.Panel()
        Me.Panel_Pickup_PC = New System.Windows.Forms.Panel()
        Me.Step3 = New System.Windows.Forms.GroupBox()
        Me.Pickup_Tab = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Tab3_Select = New System.Windows.Forms.CheckBox()
        Me.Dont_Exit = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Student_label = New System.Windows.Forms.Label()
        Me.Panel_Pickup_Family_File.SuspendLayout()
        Me.Panel_Pickup_Visitors.SuspendLayout()
        Me.Panel_Pickup_PC.SuspendLayout()
        Me.Step3.SuspendLayout()
        Me.Pickup_Tab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Visitor_Delete
        '
        Me.Btn_Visitor_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Visitor_Delete.Image = CType(resources.GetObject("Btn_Visitor_Delete.Image"), System.Drawing.Image)
        Me.Btn_Visitor_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Visitor_Delete.Location = New System.Drawing.Point(3, 3)
        Me.Btn_Visitor_Delete.Name = "Btn_Visitor_Delete"
        Me.Btn_Visitor_Delete.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Visitor_Delete.TabIndex = 7
        Me.Btn_Visitor_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Visitor_Delete, "Delete Pickup")
        Me.Btn_Visitor_Delete.UseVisualStyleBackColor = True
        '
        'Btn_Visitor_Add
        '
        Me.Btn_Visitor_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Visitor_Add.ForeColor = System.Drawing.Color.Black
        Me.Btn_Visitor_Add.Image = CType(resources.GetObject("Btn_Visitor_Add.Image"), System.Drawing.Image)
        Me.Btn_Visitor_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Visitor_Add.Location = New System.Drawing.Point(9, 6)
        Me.Btn_Visitor_Add.Name = "Btn_Visitor_Add"
        Me.Btn_Visitor_Add.Size = New System.Drawing.Size(107, 33)
        Me.Btn_Visitor_Add.TabIndex = 8
        Me.Btn_Visitor_Add.Text = "New Visitor"
        Me.Btn_Visitor_Add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Visitor_Add, "Create a New Visiting Pickup")
        Me.Btn_Visitor_Add.UseVisualStyleBackColor = True
        '
        'Btn_Family_File_Pickup_Properties
        '
        Me.Btn_Family_File_Pickup_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_File_Pickup_Properties.Image = CType(resources.GetObject("Btn_Family_File_Pickup_Properties.Image"), System.Drawing.Image)
        Me.Btn_Family_File_Pickup_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_File_Pickup_Properties.Location = New System.Drawing.Point(90, 3)
        Me.Btn_Family_File_Pickup_Properties.Name = "Btn_Family_File_Pickup_Properties"
        Me.Btn_Family_File_Pickup_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Family_File_Pickup_Properties.TabIndex = 1
        Me.Btn_Family_File_Pickup_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Family_File_Pickup_Properties, "Pickup Properties")
        Me.Btn_Family_File_Pickup_Properties.UseVisualStyleBackColor = True
        '
        'Btn_Visitor_Properties
        '
        Me.Btn_Visitor_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Visitor_Properties.Image = CType(resources.GetObject("Btn_Visitor_Properties.Image"), System.Drawing.Image)
        Me.Btn_Visitor_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Visitor_Properties.Location = New System.Drawing.Point(38, 3)
        Me.Btn_Visitor_Properties.Name = "Btn_Visitor_Properties"
        Me.Btn_Visitor_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Visitor_Properties.TabIndex = 6
        Me.Btn_Visitor_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Visitor_Properties, "Pickup Properties")
        Me.Btn_Visitor_Properties.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(323, 447)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 11
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Create_Link
        '
        Me.Btn_Create_Link.Enabled = False
        Me.Btn_Create_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Create_Link.Image = CType(resources.GetObject("Btn_Create_Link.Image"), System.Drawing.Image)
        Me.Btn_Create_Link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Create_Link.Location = New System.Drawing.Point(323, 496)
        Me.Btn_Create_Link.Name = "Btn_Create_Link"
        Me.Btn_Create_Link.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Create_Link.TabIndex = 9
        Me.Btn_Create_Link.Text = "C&reate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Link"
        Me.Btn_Create_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Create_Link.UseVisualStyleBackColor = True
        '
        'btn_filters_Parent
        '
        Me.btn_filters_Parent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_filters_Parent.Image = CType(resources.GetObject("btn_filters_Parent.Image"), System.Drawing.Image)
        Me.btn_filters_Parent.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_filters_Parent.Location = New System.Drawing.Point(210, 6)
        Me.btn_filters_Parent.Name = "btn_filters_Parent"
        Me.btn_filters_Parent.Size = New System.Drawing.Size(33, 33)
        Me.btn_filters_Parent.TabIndex = 4
        Me.btn_filters_Parent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_filters_Parent, "Filter Families")
        Me.btn_filters_Parent.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(323, 545)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 10
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Pickup_Family_File
        '
        Me.Pickup_Family_File.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup_Family_File.FormattingEnabled = True
        Me.Pickup_Family_File.Location = New System.Drawing.Point(9, 45)
        Me.Pickup_Family_File.Name = "Pickup_Family_File"
        Me.Pickup_Family_File.Size = New System.Drawing.Size(269, 429)
        Me.Pickup_Family_File.TabIndex = 0
        '
        'Pickup_Visitor
        '
        Me.Pickup_Visitor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup_Visitor.FormattingEnabled = True
        Me.Pickup_Visitor.Location = New System.Drawing.Point(9, 45)
        Me.Pickup_Visitor.Name = "Pickup_Visitor"
        Me.Pickup_Visitor.Size = New System.Drawing.Size(269, 429)
        Me.Pickup_Visitor.TabIndex = 5
        '
        'Pickup_PC
        '
        Me.Pickup_PC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup_PC.FormattingEnabled = True
        Me.Pickup_PC.Location = New System.Drawing.Point(9, 45)
        Me.Pickup_PC.Name = "Pickup_PC"
        Me.Pickup_PC.Size = New System.Drawing.Size(269, 429)
        Me.Pickup_PC.TabIndex = 2
        '
        'Btn_Pickup_From_DB
        '
        Me.Btn_Pickup_From_DB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Pickup_From_DB.Image = CType(resources.GetObject("Btn_Pickup_From_DB.Image"), System.Drawing.Image)
        Me.Btn_Pickup_From_DB.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Pickup_From_DB.Location = New System.Drawing.Point(2, 3)
        Me.Btn_Pickup_From_DB.Name = "Btn_Pickup_From_DB"
        Me.Btn_Pickup_From_DB.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Pickup_From_DB.TabIndex = 3
        Me.Btn_Pickup_From_DB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Pickup_From_DB, "Pickup Properties")
        Me.Btn_Pickup_From_DB.UseVisualStyleBackColor = True
        '
        'Panel_Pickup_Family_File
        '
        Me.Panel_Pickup_Family_File.Controls.Add(Me.Btn_Family_File_Pickup_Properties)
        Me.Panel_Pickup_Family_File.Enabled = False
        Me.Panel_Pickup_Family_File.Location = New System.Drawing.Point(155, 3)
        Me.Panel_Pickup_Family_File.Name = "Panel_Pickup_Family_File"
        Me.Panel_Pickup_Family_File.Size = New System.Drawing.Size(125, 38)
        Me.Panel_Pickup_Family_File.TabIndex = 461
        '
        'Panel_Pickup_Visitors
        '
        Me.Panel_Pickup_Visitors.Controls.Add(Me.Btn_Visitor_Properties)
        Me.Panel_Pickup_Visitors.Controls.Add(Me.Btn_Visitor_Delete)
        Me.Panel_Pickup_Visitors.Enabled = False
        Me.Panel_Pickup_Visitors.Location = New System.Drawing.Point(207, 3)
        Me.Panel_Pickup_Visitors.Name = "Panel_Pickup_Visitors"
        Me.Panel_Pickup_Visitors.Size = New System.Drawing.Size(80, 38)
        Me.Panel_Pickup_Visitors.TabIndex = 462
        '
        'Panel_Pickup_PC
        '
        Me.Panel_Pickup_PC.Controls.Add(Me.Btn_Pickup_From_DB)
        Me.Panel_Pickup_PC.Enabled = False
        Me.Panel_Pickup_PC.Location = New System.Drawing.Point(243, 3)
        Me.Panel_Pickup_PC.Name = "Panel_Pickup_PC"
        Me.Panel_Pickup_PC.Size = New System.Drawing.Size(45, 38)
        Me.Panel_Pickup_PC.TabIndex = 463
        '
        'Step3
        '
        Me.Step3.Controls.Add(Me.Pickup_Tab)
        Me.Step3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Step3.ForeColor = System.Drawing.Color.Navy
        Me.Step3.Location = New System.Drawing.Point(9, 57)
        Me.Step3.Name = "Step3"
        Me.Step3.Size = New System.Drawing.Size(306, 531)
        Me.Step3.TabIndex = 468
        Me.Step3.TabStop = False
        Me.Step3.Text = "Select the Pickup Person"
        '
        'Pickup_Tab
        '
        Me.Pickup_Tab.Controls.Add(Me.TabPage1)
        Me.Pickup_Tab.Controls.Add(Me.TabPage2)
        Me.Pickup_Tab.Controls.Add(Me.TabPage3)
        Me.Pickup_Tab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup_Tab.ItemSize = New System.Drawing.Size(97, 21)
        Me.Pickup_Tab.Location = New System.Drawing.Point(6, 25)
        Me.Pickup_Tab.Name = "Pickup_Tab"
        Me.Pickup_Tab.SelectedIndex = 0
        Me.Pickup_Tab.Size = New System.Drawing.Size(294, 500)
        Me.Pickup_Tab.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Pickup_Tab.TabIndex = 469
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Pickup_Family_File)
        Me.TabPage1.Controls.Add(Me.Panel_Pickup_Family_File)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(286, 471)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Family File"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Pickup_PC)
        Me.TabPage2.Controls.Add(Me.btn_filters_Parent)
        Me.TabPage2.Controls.Add(Me.Panel_Pickup_PC)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(286, 471)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "All Families"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.Btn_Visitor_Add)
        Me.TabPage3.Controls.Add(Me.Pickup_Visitor)
        Me.TabPage3.Controls.Add(Me.Panel_Pickup_Visitors)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(286, 471)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Visiting"
        '
        'Tab3_Select
        '
        Me.Tab3_Select.AutoSize = True
        Me.Tab3_Select.Checked = True
        Me.Tab3_Select.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Tab3_Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab3_Select.Location = New System.Drawing.Point(30, 668)
        Me.Tab3_Select.Name = "Tab3_Select"
        Me.Tab3_Select.Size = New System.Drawing.Size(378, 20)
        Me.Tab3_Select.TabIndex = 33
        Me.Tab3_Select.Text = "Automatically select step 3 tab after selecting step 1 student"
        Me.Tab3_Select.UseVisualStyleBackColor = True
        '
        'Dont_Exit
        '
        Me.Dont_Exit.AutoSize = True
        Me.Dont_Exit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Dont_Exit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dont_Exit.Location = New System.Drawing.Point(245, 36)
        Me.Dont_Exit.Name = "Dont_Exit"
        Me.Dont_Exit.Size = New System.Drawing.Size(188, 20)
        Me.Dont_Exit.TabIndex = 12
        Me.Dont_Exit.Text = "Dont Exit after Creating Link"
        Me.Dont_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Dont_Exit.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 2000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 20
        '
        'Student_label
        '
        Me.Student_label.BackColor = System.Drawing.Color.LightGray
        Me.Student_label.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Student_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student_label.ForeColor = System.Drawing.Color.Navy
        Me.Student_label.Location = New System.Drawing.Point(11, 8)
        Me.Student_label.Name = "Student_label"
        Me.Student_label.Size = New System.Drawing.Size(422, 24)
        Me.Student_label.TabIndex = 517
        Me.Student_label.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Link_E_Pickup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 593)
        Me.ControlBox = False
        Me.Controls.Add(Me.Student_label)
        Me.Controls.Add(Me.Dont_Exit)
        Me.Controls.Add(Me.Tab3_Select)
        Me.Controls.Add(Me.Step3)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_Create_Link)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Link_E_Pickup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "340"
        Me.Text = "Create a New Pickup Link"
        Me.Panel_Pickup_Family_File.ResumeLayout(False)
        Me.Panel_Pickup_Visitors.ResumeLayout(False)
        Me.Panel_Pickup_PC.ResumeLayout(False)
        Me.Step3.ResumeLayout(False)
        Me.Pickup_Tab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_filters_Parent As System.Windows.Forms.Button
    Friend WithEvents Btn_Create_Link As System.Windows.Forms.Button
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Btn_Visitor_Properties As System.Windows.Forms.Button
    Friend WithEvents Btn_Family_File_Pickup_Properties As System.Windows.Forms.Button
    Friend WithEvents Btn_Visitor_Add As System.Windows.Forms.Button
    Friend WithEvents Btn_Visitor_Delete As System.Windows.Forms.Button
    Friend WithEvents Pickup_Family_File As System.Windows.Forms.CheckedListBox
    Friend WithEvents Pickup_Visitor As System.Windows.Forms.CheckedListBox
    Friend WithEvents Pickup_PC As System.Windows.Forms.CheckedListBox
    Friend WithEvents Btn_Pickup_From_DB As System.Windows.Forms.Button
    Friend WithEvents Panel_Pickup_Family_File As System.Windows.Forms.Panel
    Friend WithEvents Panel_Pickup_Visitors As System.Windows.Forms.Panel
    Friend WithEvents Panel_Pickup_PC As System.Windows.Forms.Panel
    Friend WithEvents Step3 As System.Windows.Forms.GroupBox
    Friend WithEvents Pickup_Tab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Tab3_Select As System.Windows.Forms.CheckBox
    Friend WithEvents Dont_Exit As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Student_label As System.Windows.Forms.Label
End Class
