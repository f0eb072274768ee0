<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main_Menu_Load_Filters
    Inherits Pre_Flight_Class2_Common

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Shadows Sub InitializeComponent()
        Me.Load_Classes = New System.Windows.Forms.RadioButton()
        Me.Load_No_Pickups = New System.Windows.Forms.RadioButton()
        Me.Load_No_Class = New System.Windows.Forms.RadioButton()
        Me.Load_All = New System.Windows.Forms.RadioButton()
        Me.Filter_Medical = New System.Windows.Forms.CheckBox()
        Me.Filter_Custody = New System.Windows.Forms.CheckBox()
        Me.Filter_Protection = New System.Windows.Forms.CheckBox()
        Me.Filter_Violence = New System.Windows.Forms.CheckBox()
        Me.Filter_Portrait = New System.Windows.Forms.CheckBox()
        Me.Show_Portraits = New System.Windows.Forms.CheckBox()
        Me.Portrait_Size = New System.Windows.Forms.ComboBox()
        Me.Sort_Department = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Load_Classes
        '
        Me.Load_Classes.Location = New System.Drawing.Point(340, 14)
        Me.Load_Classes.Name = "Load_Classes"
        Me.Load_Classes.Size = New System.Drawing.Size(250, 22)
        Me.Load_Classes.TabIndex = 0
        Me.Load_Classes.Text = "Students in the chosen Classes"
        Me.Load_Classes.Checked = True
        '
        'Load_No_Pickups
        '
        Me.Load_No_Pickups.Location = New System.Drawing.Point(340, 40)
        Me.Load_No_Pickups.Name = "Load_No_Pickups"
        Me.Load_No_Pickups.Size = New System.Drawing.Size(250, 22)
        Me.Load_No_Pickups.TabIndex = 1
        Me.Load_No_Pickups.Text = "Chosen Classes, no Pickup Person"
        '
        'Load_No_Class
        '
        Me.Load_No_Class.Location = New System.Drawing.Point(340, 66)
        Me.Load_No_Class.Name = "Load_No_Class"
        Me.Load_No_Class.Size = New System.Drawing.Size(250, 22)
        Me.Load_No_Class.TabIndex = 2
        Me.Load_No_Class.Text = "Students not in a Class"
        '
        'Load_All
        '
        Me.Load_All.Location = New System.Drawing.Point(340, 92)
        Me.Load_All.Name = "Load_All"
        Me.Load_All.Size = New System.Drawing.Size(250, 22)
        Me.Load_All.TabIndex = 3
        Me.Load_All.Text = "All Students"
        '
        'Filter_Medical
        '
        Me.Filter_Medical.Location = New System.Drawing.Point(340, 136)
        Me.Filter_Medical.Name = "Filter_Medical"
        Me.Filter_Medical.Size = New System.Drawing.Size(250, 22)
        Me.Filter_Medical.TabIndex = 4
        Me.Filter_Medical.Text = "Medical Alerts only"
        '
        'Filter_Custody
        '
        Me.Filter_Custody.Location = New System.Drawing.Point(340, 162)
        Me.Filter_Custody.Name = "Filter_Custody"
        Me.Filter_Custody.Size = New System.Drawing.Size(250, 22)
        Me.Filter_Custody.TabIndex = 5
        Me.Filter_Custody.Text = "Custody Alerts only"
        '
        'Filter_Protection
        '
        Me.Filter_Protection.Location = New System.Drawing.Point(340, 188)
        Me.Filter_Protection.Name = "Filter_Protection"
        Me.Filter_Protection.Size = New System.Drawing.Size(250, 22)
        Me.Filter_Protection.TabIndex = 6
        Me.Filter_Protection.Text = "Protection Orders only"
        '
        'Filter_Violence
        '
        Me.Filter_Violence.Location = New System.Drawing.Point(340, 214)
        Me.Filter_Violence.Name = "Filter_Violence"
        Me.Filter_Violence.Size = New System.Drawing.Size(250, 22)
        Me.Filter_Violence.TabIndex = 7
        Me.Filter_Violence.Text = "Family Violence Alerts only"
        '
        'Filter_Portrait
        '
        Me.Filter_Portrait.Location = New System.Drawing.Point(340, 240)
        Me.Filter_Portrait.Name = "Filter_Portrait"
        Me.Filter_Portrait.Size = New System.Drawing.Size(250, 22)
        Me.Filter_Portrait.TabIndex = 8
        Me.Filter_Portrait.Text = "Missing Portrait only"
        '
        'Show_Portraits
        '
        Me.Show_Portraits.Location = New System.Drawing.Point(340, 284)
        Me.Show_Portraits.Name = "Show_Portraits"
        Me.Show_Portraits.Size = New System.Drawing.Size(250, 22)
        Me.Show_Portraits.TabIndex = 9
        Me.Show_Portraits.Text = "Show Portraits"
        '
        'Portrait_Size
        '
        Me.Portrait_Size.Location = New System.Drawing.Point(360, 310)
        Me.Portrait_Size.Name = "Portrait_Size"
        Me.Portrait_Size.Size = New System.Drawing.Size(160, 24)
        Me.Portrait_Size.TabIndex = 10
        Me.Portrait_Size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Portrait_Size.Items.AddRange(New Object() {"Small", "Medium", "Large"})
        Me.Portrait_Size.SelectedIndex = 0
        '
        'Sort_Department
        '
        Me.Sort_Department.Location = New System.Drawing.Point(340, 350)
        Me.Sort_Department.Name = "Sort_Department"
        Me.Sort_Department.Size = New System.Drawing.Size(250, 22)
        Me.Sort_Department.TabIndex = 11
        Me.Sort_Department.Text = "Sort by Department and Class"
        '
        'Main_Menu_Load_Filters
        '
        Me.ClientSize = New System.Drawing.Size(600, 556)
        Me.Controls.Add(Me.Load_Classes)
        Me.Controls.Add(Me.Load_No_Pickups)
        Me.Controls.Add(Me.Load_No_Class)
        Me.Controls.Add(Me.Load_All)
        Me.Controls.Add(Me.Filter_Medical)
        Me.Controls.Add(Me.Filter_Custody)
        Me.Controls.Add(Me.Filter_Protection)
        Me.Controls.Add(Me.Filter_Violence)
        Me.Controls.Add(Me.Filter_Portrait)
        Me.Controls.Add(Me.Show_Portraits)
        Me.Controls.Add(Me.Portrait_Size)
        Me.Controls.Add(Me.Sort_Department)
        Me.Name = "Main_Menu_Load_Filters"
        Me.Text = "Load Students"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Load_Classes As System.Windows.Forms.RadioButton
    Friend WithEvents Load_No_Pickups As System.Windows.Forms.RadioButton
    Friend WithEvents Load_No_Class As System.Windows.Forms.RadioButton
    Friend WithEvents Load_All As System.Windows.Forms.RadioButton
    Friend WithEvents Filter_Medical As System.Windows.Forms.CheckBox
    Friend WithEvents Filter_Custody As System.Windows.Forms.CheckBox
    Friend WithEvents Filter_Protection As System.Windows.Forms.CheckBox
    Friend WithEvents Filter_Violence As System.Windows.Forms.CheckBox
    Friend WithEvents Filter_Portrait As System.Windows.Forms.CheckBox
    Friend WithEvents Show_Portraits As System.Windows.Forms.CheckBox
    Friend WithEvents Portrait_Size As System.Windows.Forms.ComboBox
    Friend WithEvents Sort_Department As System.Windows.Forms.CheckBox
End Class
