<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CarePlus_Setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CarePlus_Setup))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Main_Label = New System.Windows.Forms.Label()
        Me.Main_Menu_Item_List = New System.Windows.Forms.ListBox()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.compliance_id = New System.Windows.Forms.Label()
        Me.Compliance_Panel = New System.Windows.Forms.Panel()
        Me.Compliance_tab = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Risk_p_add = New System.Windows.Forms.Button()
        Me.Risk_in = New System.Windows.Forms.TextBox()
        Me.Risk = New System.Windows.Forms.ListBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.status_p_add = New System.Windows.Forms.Button()
        Me.status_in = New System.Windows.Forms.TextBox()
        Me.Status = New System.Windows.Forms.ListBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Reviews_p_add = New System.Windows.Forms.Button()
        Me.review_in = New System.Windows.Forms.TextBox()
        Me.Reviews = New System.Windows.Forms.ListBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Procedure_p_add = New System.Windows.Forms.Button()
        Me.Procedure_in = New System.Windows.Forms.TextBox()
        Me.Procedure = New System.Windows.Forms.ListBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Event_add = New System.Windows.Forms.Button()
        Me.event_in = New System.Windows.Forms.TextBox()
        Me.Event_box = New System.Windows.Forms.ListBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Comment_p_add = New System.Windows.Forms.Button()
        Me.Comment_in = New System.Windows.Forms.TextBox()
        Me.Comment = New System.Windows.Forms.ListBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Incident_p_add = New System.Windows.Forms.Button()
        Me.Incident_in = New System.Windows.Forms.TextBox()
        Me.Incident = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Compliance_p_add = New System.Windows.Forms.Button()
        Me.Compliance_in = New System.Windows.Forms.TextBox()
        Me.Compliance = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Security_id = New System.Windows.Forms.Label()
        Me.security_panel = New System.Windows.Forms.Panel()
        Me.schedule = New System.Windows.Forms.CheckBox()
        Me.document = New System.Windows.Forms.CheckBox()
        Me.authority = New System.Windows.Forms.CheckBox()
        Me.audit_remove = New System.Windows.Forms.CheckBox()
        Me.Application = New System.Windows.Forms.CheckBox()
        Me.remove = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.available6 = New System.Windows.Forms.CheckBox()
        Me.available5 = New System.Windows.Forms.CheckBox()
        Me.available4 = New System.Windows.Forms.CheckBox()
        Me.available3 = New System.Windows.Forms.CheckBox()
        Me.available2 = New System.Windows.Forms.CheckBox()
        Me.available1 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.user_password = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.User_Name_label = New System.Windows.Forms.Label()
        Me.security_add = New System.Windows.Forms.Button()
        Me.user_name = New System.Windows.Forms.TextBox()
        Me.Users = New System.Windows.Forms.ListBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.s_UserName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.s_entry = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.S_Exit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Compliance_Panel.SuspendLayout()
        Me.Compliance_tab.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.security_panel.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Main_Label
        '
        Me.Main_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Main_Label.Location = New System.Drawing.Point(244, 23)
        Me.Main_Label.Name = "Main_Label"
        Me.Main_Label.Size = New System.Drawing.Size(519, 43)
        Me.Main_Label.TabIndex = 79
        Me.Main_Label.Text = "Use this security setup area to define usernames and passwords for Child Safe acc" &
    "ess. This is in addition to security settings in the main Settings – Security ar" &
    "ea."
        '
        'Main_Menu_Item_List
        '
        Me.Main_Menu_Item_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Main_Menu_Item_List.FormattingEnabled = True
        Me.Main_Menu_Item_List.ItemHeight = 16
        Me.Main_Menu_Item_List.Location = New System.Drawing.Point(14, 16)
        Me.Main_Menu_Item_List.Name = "Main_Menu_Item_List"
        Me.Main_Menu_Item_List.Size = New System.Drawing.Size(212, 52)
        Me.Main_Menu_Item_List.TabIndex = 0
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete.Image = CType(resources.GetObject("Btn_Delete.Image"), System.Drawing.Image)
        Me.Btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete.Location = New System.Drawing.Point(774, 240)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete.TabIndex = 27
        Me.Btn_Delete.Text = "Delete"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'btn_down
        '
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(774, 191)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_down.TabIndex = 26
        Me.btn_down.Text = "Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(774, 142)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_up.TabIndex = 25
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(774, 333)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 30
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(774, 382)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 29
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(774, 431)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 28
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(60, 20)
        Me.TabControl1.Location = New System.Drawing.Point(8, 103)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(755, 412)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 72
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.compliance_id)
        Me.TabPage1.Controls.Add(Me.Compliance_Panel)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Compliance_p_add)
        Me.TabPage1.Controls.Add(Me.Compliance_in)
        Me.TabPage1.Controls.Add(Me.Compliance)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(747, 384)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "User"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'compliance_id
        '
        Me.compliance_id.Location = New System.Drawing.Point(124, 6)
        Me.compliance_id.Name = "compliance_id"
        Me.compliance_id.Size = New System.Drawing.Size(113, 17)
        Me.compliance_id.TabIndex = 48
        Me.compliance_id.Visible = False
        '
        'Compliance_Panel
        '
        Me.Compliance_Panel.Controls.Add(Me.Compliance_tab)
        Me.Compliance_Panel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Compliance_Panel.Location = New System.Drawing.Point(243, 20)
        Me.Compliance_Panel.Name = "Compliance_Panel"
        Me.Compliance_Panel.Size = New System.Drawing.Size(503, 367)
        Me.Compliance_Panel.TabIndex = 47
        '
        'Compliance_tab
        '
        Me.Compliance_tab.Controls.Add(Me.TabPage4)
        Me.Compliance_tab.Controls.Add(Me.TabPage5)
        Me.Compliance_tab.Controls.Add(Me.TabPage6)
        Me.Compliance_tab.Controls.Add(Me.TabPage7)
        Me.Compliance_tab.Controls.Add(Me.TabPage8)
        Me.Compliance_tab.Controls.Add(Me.TabPage9)
        Me.Compliance_tab.Controls.Add(Me.TabPage10)
        Me.Compliance_tab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compliance_tab.ItemSize = New System.Drawing.Size(70, 25)
        Me.Compliance_tab.Location = New System.Drawing.Point(3, 6)
        Me.Compliance_tab.Name = "Compliance_tab"
        Me.Compliance_tab.SelectedIndex = 0
        Me.Compliance_tab.Size = New System.Drawing.Size(493, 352)
        Me.Compliance_tab.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Compliance_tab.TabIndex = 46
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.Risk_p_add)
        Me.TabPage4.Controls.Add(Me.Risk_in)
        Me.TabPage4.Controls.Add(Me.Risk)
        Me.TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage4.Location = New System.Drawing.Point(4, 29)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(485, 319)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Risk"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(286, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(166, 91)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "Risk Rating is what's considered the risk level of a person, for example Very H" &
    "igh, High, Medium, low"
        '
        'Risk_p_add
        '
        Me.Risk_p_add.Enabled = False
        Me.Risk_p_add.Image = CType(resources.GetObject("Risk_p_add.Image"), System.Drawing.Image)
        Me.Risk_p_add.Location = New System.Drawing.Point(227, 15)
        Me.Risk_p_add.Name = "Risk_p_add"
        Me.Risk_p_add.Size = New System.Drawing.Size(30, 30)
        Me.Risk_p_add.TabIndex = 5
        Me.Risk_p_add.UseVisualStyleBackColor = True
        '
        'Risk_in
        '
        Me.Risk_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Risk_in.Location = New System.Drawing.Point(19, 18)
        Me.Risk_in.MaxLength = 30
        Me.Risk_in.Name = "Risk_in"
        Me.Risk_in.Size = New System.Drawing.Size(199, 22)
        Me.Risk_in.TabIndex = 4
        '
        'Risk
        '
        Me.Risk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Risk.FormattingEnabled = True
        Me.Risk.ItemHeight = 16
        Me.Risk.Location = New System.Drawing.Point(19, 56)
        Me.Risk.Name = "Risk"
        Me.Risk.Size = New System.Drawing.Size(235, 260)
        Me.Risk.TabIndex = 6
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.Label3)
        Me.TabPage5.Controls.Add(Me.status_p_add)
        Me.TabPage5.Controls.Add(Me.status_in)
        Me.TabPage5.Controls.Add(Me.Status)
        Me.TabPage5.Location = New System.Drawing.Point(4, 29)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(485, 319)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "Status"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(286, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(166, 91)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "Status is the persons current holding status of a compliance, for example Curren" &
    "t, Exempt, Expired, Suspended"
        '
        'status_p_add
        '
        Me.status_p_add.Enabled = False
        Me.status_p_add.Image = CType(resources.GetObject("status_p_add.Image"), System.Drawing.Image)
        Me.status_p_add.Location = New System.Drawing.Point(227, 15)
        Me.status_p_add.Name = "status_p_add"
        Me.status_p_add.Size = New System.Drawing.Size(30, 30)
        Me.status_p_add.TabIndex = 8
        Me.status_p_add.UseVisualStyleBackColor = True
        '
        'status_in
        '
        Me.status_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.status_in.Location = New System.Drawing.Point(19, 18)
        Me.status_in.MaxLength = 30
        Me.status_in.Name = "status_in"
        Me.status_in.Size = New System.Drawing.Size(199, 22)
        Me.status_in.TabIndex = 7
        '
        'Status
        '
        Me.Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.FormattingEnabled = True
        Me.Status.ItemHeight = 16
        Me.Status.Location = New System.Drawing.Point(19, 56)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(235, 260)
        Me.Status.TabIndex = 9
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.Label4)
        Me.TabPage6.Controls.Add(Me.Reviews_p_add)
        Me.TabPage6.Controls.Add(Me.review_in)
        Me.TabPage6.Controls.Add(Me.Reviews)
        Me.TabPage6.Location = New System.Drawing.Point(4, 29)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(485, 319)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "Reviews"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(286, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(166, 91)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Reviews is the current review taking place on a persons compliance, for example A" &
    "pplied for, Under Review, Inactive"
        '
        'Reviews_p_add
        '
        Me.Reviews_p_add.Enabled = False
        Me.Reviews_p_add.Image = CType(resources.GetObject("Reviews_p_add.Image"), System.Drawing.Image)
        Me.Reviews_p_add.Location = New System.Drawing.Point(227, 15)
        Me.Reviews_p_add.Name = "Reviews_p_add"
        Me.Reviews_p_add.Size = New System.Drawing.Size(30, 30)
        Me.Reviews_p_add.TabIndex = 11
        Me.Reviews_p_add.UseVisualStyleBackColor = True
        '
        'review_in
        '
        Me.review_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.review_in.Location = New System.Drawing.Point(19, 18)
        Me.review_in.MaxLength = 30
        Me.review_in.Name = "review_in"
        Me.review_in.Size = New System.Drawing.Size(199, 22)
        Me.review_in.TabIndex = 10
        '
        'Reviews
        '
        Me.Reviews.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reviews.FormattingEnabled = True
        Me.Reviews.ItemHeight = 16
        Me.Reviews.Location = New System.Drawing.Point(19, 56)
        Me.Reviews.Name = "Reviews"
        Me.Reviews.Size = New System.Drawing.Size(235, 260)
        Me.Reviews.TabIndex = 12
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage7.Controls.Add(Me.Label5)
        Me.TabPage7.Controls.Add(Me.Procedure_p_add)
        Me.TabPage7.Controls.Add(Me.Procedure_in)
        Me.TabPage7.Controls.Add(Me.Procedure)
        Me.TabPage7.Location = New System.Drawing.Point(4, 29)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(485, 319)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = "Procedure"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(286, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(166, 142)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Procedure is the process where you can tick against the procedure added here for " &
    "a Yes / No status, for example Certificate Received, Interview Completed, Police" &
    " check done"
        '
        'Procedure_p_add
        '
        Me.Procedure_p_add.Enabled = False
        Me.Procedure_p_add.Image = CType(resources.GetObject("Procedure_p_add.Image"), System.Drawing.Image)
        Me.Procedure_p_add.Location = New System.Drawing.Point(227, 15)
        Me.Procedure_p_add.Name = "Procedure_p_add"
        Me.Procedure_p_add.Size = New System.Drawing.Size(30, 30)
        Me.Procedure_p_add.TabIndex = 14
        Me.Procedure_p_add.UseVisualStyleBackColor = True
        '
        'Procedure_in
        '
        Me.Procedure_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Procedure_in.Location = New System.Drawing.Point(19, 18)
        Me.Procedure_in.MaxLength = 30
        Me.Procedure_in.Name = "Procedure_in"
        Me.Procedure_in.Size = New System.Drawing.Size(199, 22)
        Me.Procedure_in.TabIndex = 13
        '
        'Procedure
        '
        Me.Procedure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Procedure.FormattingEnabled = True
        Me.Procedure.ItemHeight = 16
        Me.Procedure.Location = New System.Drawing.Point(19, 56)
        Me.Procedure.Name = "Procedure"
        Me.Procedure.Size = New System.Drawing.Size(235, 260)
        Me.Procedure.TabIndex = 15
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage8.Controls.Add(Me.Label6)
        Me.TabPage8.Controls.Add(Me.Event_add)
        Me.TabPage8.Controls.Add(Me.event_in)
        Me.TabPage8.Controls.Add(Me.Event_box)
        Me.TabPage8.Location = New System.Drawing.Point(4, 29)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(485, 319)
        Me.TabPage8.TabIndex = 4
        Me.TabPage8.Text = "Event"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(286, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(166, 91)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "Events are dates that attached to a persons compliance for example, expiry date o" &
    "f compliance"
        '
        'Event_add
        '
        Me.Event_add.Enabled = False
        Me.Event_add.Image = CType(resources.GetObject("Event_add.Image"), System.Drawing.Image)
        Me.Event_add.Location = New System.Drawing.Point(227, 15)
        Me.Event_add.Name = "Event_add"
        Me.Event_add.Size = New System.Drawing.Size(30, 30)
        Me.Event_add.TabIndex = 17
        Me.Event_add.UseVisualStyleBackColor = True
        '
        'event_in
        '
        Me.event_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.event_in.Location = New System.Drawing.Point(19, 18)
        Me.event_in.MaxLength = 30
        Me.event_in.Name = "event_in"
        Me.event_in.Size = New System.Drawing.Size(199, 22)
        Me.event_in.TabIndex = 16
        '
        'Event_box
        '
        Me.Event_box.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Event_box.FormattingEnabled = True
        Me.Event_box.ItemHeight = 16
        Me.Event_box.Location = New System.Drawing.Point(19, 56)
        Me.Event_box.Name = "Event_box"
        Me.Event_box.Size = New System.Drawing.Size(235, 260)
        Me.Event_box.TabIndex = 18
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage9.Controls.Add(Me.Label7)
        Me.TabPage9.Controls.Add(Me.Comment_p_add)
        Me.TabPage9.Controls.Add(Me.Comment_in)
        Me.TabPage9.Controls.Add(Me.Comment)
        Me.TabPage9.Location = New System.Drawing.Point(4, 29)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(485, 319)
        Me.TabPage9.TabIndex = 5
        Me.TabPage9.Text = "Comment"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(286, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(166, 91)
        Me.Label7.TabIndex = 56
        Me.Label7.Text = "Comments are fields you can enter text against a persons compliance, for example " &
    "compliance receipt number"
        '
        'Comment_p_add
        '
        Me.Comment_p_add.Enabled = False
        Me.Comment_p_add.Image = CType(resources.GetObject("Comment_p_add.Image"), System.Drawing.Image)
        Me.Comment_p_add.Location = New System.Drawing.Point(227, 15)
        Me.Comment_p_add.Name = "Comment_p_add"
        Me.Comment_p_add.Size = New System.Drawing.Size(30, 30)
        Me.Comment_p_add.TabIndex = 20
        Me.Comment_p_add.UseVisualStyleBackColor = True
        '
        'Comment_in
        '
        Me.Comment_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comment_in.Location = New System.Drawing.Point(19, 18)
        Me.Comment_in.MaxLength = 30
        Me.Comment_in.Name = "Comment_in"
        Me.Comment_in.Size = New System.Drawing.Size(199, 22)
        Me.Comment_in.TabIndex = 19
        '
        'Comment
        '
        Me.Comment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comment.FormattingEnabled = True
        Me.Comment.ItemHeight = 16
        Me.Comment.Location = New System.Drawing.Point(19, 56)
        Me.Comment.Name = "Comment"
        Me.Comment.Size = New System.Drawing.Size(235, 260)
        Me.Comment.TabIndex = 21
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage10.Controls.Add(Me.Label8)
        Me.TabPage10.Controls.Add(Me.Incident_p_add)
        Me.TabPage10.Controls.Add(Me.Incident_in)
        Me.TabPage10.Controls.Add(Me.Incident)
        Me.TabPage10.Location = New System.Drawing.Point(4, 29)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(485, 319)
        Me.TabPage10.TabIndex = 6
        Me.TabPage10.Text = "Incident"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(286, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(166, 126)
        Me.Label8.TabIndex = 56
        Me.Label8.Text = "Incident is the current status of an incident placed against a person with a comp" &
    "liance, for example Under Investigation, Investigation completed"
        '
        'Incident_p_add
        '
        Me.Incident_p_add.Enabled = False
        Me.Incident_p_add.Image = CType(resources.GetObject("Incident_p_add.Image"), System.Drawing.Image)
        Me.Incident_p_add.Location = New System.Drawing.Point(227, 15)
        Me.Incident_p_add.Name = "Incident_p_add"
        Me.Incident_p_add.Size = New System.Drawing.Size(30, 30)
        Me.Incident_p_add.TabIndex = 23
        Me.Incident_p_add.UseVisualStyleBackColor = True
        '
        'Incident_in
        '
        Me.Incident_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Incident_in.Location = New System.Drawing.Point(19, 18)
        Me.Incident_in.MaxLength = 30
        Me.Incident_in.Name = "Incident_in"
        Me.Incident_in.Size = New System.Drawing.Size(199, 22)
        Me.Incident_in.TabIndex = 22
        '
        'Incident
        '
        Me.Incident.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Incident.FormattingEnabled = True
        Me.Incident.ItemHeight = 16
        Me.Incident.Location = New System.Drawing.Point(19, 56)
        Me.Incident.Name = "Incident"
        Me.Incident.Size = New System.Drawing.Size(235, 260)
        Me.Incident.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(-2, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 16)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Compliance Type"
        '
        'Compliance_p_add
        '
        Me.Compliance_p_add.Enabled = False
        Me.Compliance_p_add.Image = CType(resources.GetObject("Compliance_p_add.Image"), System.Drawing.Image)
        Me.Compliance_p_add.Location = New System.Drawing.Point(210, 26)
        Me.Compliance_p_add.Name = "Compliance_p_add"
        Me.Compliance_p_add.Size = New System.Drawing.Size(30, 30)
        Me.Compliance_p_add.TabIndex = 2
        Me.Compliance_p_add.UseVisualStyleBackColor = True
        '
        'Compliance_in
        '
        Me.Compliance_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compliance_in.Location = New System.Drawing.Point(2, 30)
        Me.Compliance_in.MaxLength = 30
        Me.Compliance_in.Name = "Compliance_in"
        Me.Compliance_in.Size = New System.Drawing.Size(199, 22)
        Me.Compliance_in.TabIndex = 1
        '
        'Compliance
        '
        Me.Compliance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compliance.FormattingEnabled = True
        Me.Compliance.ItemHeight = 16
        Me.Compliance.Location = New System.Drawing.Point(2, 68)
        Me.Compliance.Name = "Compliance"
        Me.Compliance.Size = New System.Drawing.Size(235, 308)
        Me.Compliance.TabIndex = 3
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Security_id)
        Me.TabPage2.Controls.Add(Me.security_panel)
        Me.TabPage2.Controls.Add(Me.user_password)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.User_Name_label)
        Me.TabPage2.Controls.Add(Me.security_add)
        Me.TabPage2.Controls.Add(Me.user_name)
        Me.TabPage2.Controls.Add(Me.Users)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(747, 384)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Security"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Security_id
        '
        Me.Security_id.Location = New System.Drawing.Point(124, 10)
        Me.Security_id.Name = "Security_id"
        Me.Security_id.Size = New System.Drawing.Size(113, 17)
        Me.Security_id.TabIndex = 68
        Me.Security_id.Visible = False
        '
        'security_panel
        '
        Me.security_panel.Controls.Add(Me.schedule)
        Me.security_panel.Controls.Add(Me.document)
        Me.security_panel.Controls.Add(Me.authority)
        Me.security_panel.Controls.Add(Me.audit_remove)
        Me.security_panel.Controls.Add(Me.Application)
        Me.security_panel.Controls.Add(Me.remove)
        Me.security_panel.Controls.Add(Me.Label11)
        Me.security_panel.Controls.Add(Me.GroupBox2)
        Me.security_panel.Controls.Add(Me.available6)
        Me.security_panel.Controls.Add(Me.available5)
        Me.security_panel.Controls.Add(Me.available4)
        Me.security_panel.Controls.Add(Me.available3)
        Me.security_panel.Controls.Add(Me.available2)
        Me.security_panel.Controls.Add(Me.available1)
        Me.security_panel.Controls.Add(Me.Label10)
        Me.security_panel.Enabled = False
        Me.security_panel.Location = New System.Drawing.Point(255, 5)
        Me.security_panel.Name = "security_panel"
        Me.security_panel.Size = New System.Drawing.Size(491, 344)
        Me.security_panel.TabIndex = 67
        '
        'schedule
        '
        Me.schedule.AutoSize = True
        Me.schedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.schedule.Location = New System.Drawing.Point(202, 89)
        Me.schedule.Name = "schedule"
        Me.schedule.Size = New System.Drawing.Size(87, 20)
        Me.schedule.TabIndex = 66
        Me.schedule.Text = "Schedule "
        Me.schedule.UseVisualStyleBackColor = True
        '
        'document
        '
        Me.document.AutoSize = True
        Me.document.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.document.Location = New System.Drawing.Point(109, 89)
        Me.document.Name = "document"
        Me.document.Size = New System.Drawing.Size(88, 20)
        Me.document.TabIndex = 65
        Me.document.Text = "Document"
        Me.document.UseVisualStyleBackColor = True
        '
        'authority
        '
        Me.authority.AutoSize = True
        Me.authority.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.authority.Location = New System.Drawing.Point(109, 257)
        Me.authority.Name = "authority"
        Me.authority.Size = New System.Drawing.Size(318, 20)
        Me.authority.TabIndex = 64
        Me.authority.Text = "Authority to Delete / Edit people within a family file"
        Me.authority.UseVisualStyleBackColor = True
        '
        'audit_remove
        '
        Me.audit_remove.AutoSize = True
        Me.audit_remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.audit_remove.Location = New System.Drawing.Point(109, 231)
        Me.audit_remove.Name = "audit_remove"
        Me.audit_remove.Size = New System.Drawing.Size(217, 20)
        Me.audit_remove.TabIndex = 63
        Me.audit_remove.Text = "Authority to Delete Audit records"
        Me.audit_remove.UseVisualStyleBackColor = True
        '
        'Application
        '
        Me.Application.AutoSize = True
        Me.Application.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Application.Location = New System.Drawing.Point(109, 205)
        Me.Application.Name = "Application"
        Me.Application.Size = New System.Drawing.Size(382, 20)
        Me.Application.TabIndex = 62
        Me.Application.Text = "Authority to Add/Edit Application, Referee && Incident records"
        Me.Application.UseVisualStyleBackColor = True
        '
        'remove
        '
        Me.remove.AutoSize = True
        Me.remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.remove.Location = New System.Drawing.Point(109, 179)
        Me.remove.Name = "remove"
        Me.remove.Size = New System.Drawing.Size(242, 20)
        Me.remove.TabIndex = 61
        Me.remove.Text = "Authority to Delete Child Safe records"
        Me.remove.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(14, 145)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(98, 16)
        Me.Label11.TabIndex = 60
        Me.Label11.Text = "Authority levels"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(17, 125)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(463, 3)
        Me.GroupBox2.TabIndex = 59
        Me.GroupBox2.TabStop = False
        '
        'available6
        '
        Me.available6.AutoSize = True
        Me.available6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.available6.Location = New System.Drawing.Point(301, 63)
        Me.available6.Name = "available6"
        Me.available6.Size = New System.Drawing.Size(75, 20)
        Me.available6.TabIndex = 58
        Me.available6.Text = "Reports"
        Me.available6.UseVisualStyleBackColor = True
        '
        'available5
        '
        Me.available5.AutoSize = True
        Me.available5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.available5.Location = New System.Drawing.Point(202, 63)
        Me.available5.Name = "available5"
        Me.available5.Size = New System.Drawing.Size(57, 20)
        Me.available5.TabIndex = 57
        Me.available5.Text = "Audit"
        Me.available5.UseVisualStyleBackColor = True
        '
        'available4
        '
        Me.available4.AutoSize = True
        Me.available4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.available4.Location = New System.Drawing.Point(109, 63)
        Me.available4.Name = "available4"
        Me.available4.Size = New System.Drawing.Size(73, 20)
        Me.available4.TabIndex = 56
        Me.available4.Text = "Incident"
        Me.available4.UseVisualStyleBackColor = True
        '
        'available3
        '
        Me.available3.AutoSize = True
        Me.available3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.available3.Location = New System.Drawing.Point(301, 35)
        Me.available3.Name = "available3"
        Me.available3.Size = New System.Drawing.Size(76, 20)
        Me.available3.TabIndex = 55
        Me.available3.Text = "Referee"
        Me.available3.UseVisualStyleBackColor = True
        '
        'available2
        '
        Me.available2.AutoSize = True
        Me.available2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.available2.Location = New System.Drawing.Point(202, 37)
        Me.available2.Name = "available2"
        Me.available2.Size = New System.Drawing.Size(94, 20)
        Me.available2.TabIndex = 54
        Me.available2.Text = "Application"
        Me.available2.UseVisualStyleBackColor = True
        '
        'available1
        '
        Me.available1.AutoSize = True
        Me.available1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.available1.Location = New System.Drawing.Point(109, 37)
        Me.available1.Name = "available1"
        Me.available1.Size = New System.Drawing.Size(63, 20)
        Me.available1.TabIndex = 53
        Me.available1.Text = "Notes"
        Me.available1.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 16)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Access Levels"
        '
        'user_password
        '
        Me.user_password.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.user_password.Location = New System.Drawing.Point(2, 72)
        Me.user_password.MaxLength = 25
        Me.user_password.Name = "user_password"
        Me.user_password.Size = New System.Drawing.Size(199, 22)
        Me.user_password.TabIndex = 51
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(-1, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 16)
        Me.Label9.TabIndex = 50
        Me.Label9.Text = "Password"
        '
        'User_Name_label
        '
        Me.User_Name_label.AutoSize = True
        Me.User_Name_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.User_Name_label.Location = New System.Drawing.Point(-2, 11)
        Me.User_Name_label.Name = "User_Name_label"
        Me.User_Name_label.Size = New System.Drawing.Size(74, 16)
        Me.User_Name_label.TabIndex = 49
        Me.User_Name_label.Text = "UserName"
        '
        'security_add
        '
        Me.security_add.Enabled = False
        Me.security_add.Image = CType(resources.GetObject("security_add.Image"), System.Drawing.Image)
        Me.security_add.Location = New System.Drawing.Point(207, 67)
        Me.security_add.Name = "security_add"
        Me.security_add.Size = New System.Drawing.Size(30, 30)
        Me.security_add.TabIndex = 47
        Me.security_add.UseVisualStyleBackColor = True
        '
        'user_name
        '
        Me.user_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.user_name.Location = New System.Drawing.Point(2, 30)
        Me.user_name.MaxLength = 25
        Me.user_name.Name = "user_name"
        Me.user_name.Size = New System.Drawing.Size(199, 22)
        Me.user_name.TabIndex = 46
        '
        'Users
        '
        Me.Users.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Users.FormattingEnabled = True
        Me.Users.ItemHeight = 16
        Me.Users.Location = New System.Drawing.Point(2, 102)
        Me.Users.Name = "Users"
        Me.Users.Size = New System.Drawing.Size(235, 276)
        Me.Users.TabIndex = 48
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.DataGridView1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(747, 384)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Archive"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.s_UserName, Me.s_entry, Me.S_Exit})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.DataGridView1.Location = New System.Drawing.Point(7, 18)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(734, 363)
        Me.DataGridView1.TabIndex = 5
        '
        's_UserName
        '
        DataGridViewCellStyle4.Format = "f"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.s_UserName.DefaultCellStyle = DataGridViewCellStyle4
        Me.s_UserName.HeaderText = "UserName"
        Me.s_UserName.Name = "s_UserName"
        Me.s_UserName.ReadOnly = True
        Me.s_UserName.Width = 150
        '
        's_entry
        '
        Me.s_entry.HeaderText = "Entry"
        Me.s_entry.Name = "s_entry"
        Me.s_entry.ReadOnly = True
        Me.s_entry.Width = 280
        '
        'S_Exit
        '
        Me.S_Exit.HeaderText = "Exit"
        Me.S_Exit.Name = "S_Exit"
        Me.S_Exit.ReadOnly = True
        Me.S_Exit.Width = 280
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(14, 89)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(870, 3)
        Me.GroupBox1.TabIndex = 80
        Me.GroupBox1.TabStop = False
        '
        'CarePlus_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(897, 487)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Main_Label)
        Me.Controls.Add(Me.Main_Menu_Item_List)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.btn_down)
        Me.Controls.Add(Me.btn_up)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CarePlus_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "117"
        Me.Text = "Child Safe Setup"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Compliance_Panel.ResumeLayout(False)
        Me.Compliance_tab.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.security_panel.ResumeLayout(False)
        Me.security_panel.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Main_Label As Label
    Friend WithEvents Main_Menu_Item_List As ListBox
    Friend WithEvents Btn_Delete As Button
    Friend WithEvents btn_down As Button
    Friend WithEvents btn_up As Button
    Friend WithEvents Btn_help As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Btn_Close As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents compliance_id As Label
    Friend WithEvents Compliance_Panel As Panel
    Friend WithEvents Compliance_tab As TabControl
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents Label1 As Label
    Friend WithEvents Risk_p_add As Button
    Friend WithEvents Risk_in As TextBox
    Friend WithEvents Risk As ListBox
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents Label3 As Label
    Friend WithEvents status_p_add As Button
    Friend WithEvents status_in As TextBox
    Friend WithEvents Status As ListBox
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents Label4 As Label
    Friend WithEvents Reviews_p_add As Button
    Friend WithEvents review_in As TextBox
    Friend WithEvents Reviews As ListBox
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents Label5 As Label
    Friend WithEvents Procedure_p_add As Button
    Friend WithEvents Procedure_in As TextBox
    Friend WithEvents Procedure As ListBox
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents Label6 As Label
    Friend WithEvents Event_add As Button
    Friend WithEvents event_in As TextBox
    Friend WithEvents Event_box As ListBox
    Friend WithEvents TabPage9 As TabPage
    Friend WithEvents Label7 As Label
    Friend WithEvents Comment_p_add As Button
    Friend WithEvents Comment_in As TextBox
    Friend WithEvents Comment As ListBox
    Friend WithEvents TabPage10 As TabPage
    Friend WithEvents Label8 As Label
    Friend WithEvents Incident_p_add As Button
    Friend WithEvents Incident_in As TextBox
    Friend WithEvents Incident As ListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Compliance_p_add As Button
    Friend WithEvents Compliance_in As TextBox
    Friend WithEvents Compliance As ListBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents schedule As CheckBox
    Friend WithEvents document As CheckBox
    Friend WithEvents authority As CheckBox
    Friend WithEvents audit_remove As CheckBox
    Friend WithEvents Application As CheckBox
    Friend WithEvents remove As CheckBox
    Friend WithEvents Label11 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents available6 As CheckBox
    Friend WithEvents available5 As CheckBox
    Friend WithEvents available4 As CheckBox
    Friend WithEvents available3 As CheckBox
    Friend WithEvents available2 As CheckBox
    Friend WithEvents available1 As CheckBox
    Friend WithEvents Label10 As Label
    Friend WithEvents user_password As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents User_Name_label As Label
    Friend WithEvents security_add As Button
    Friend WithEvents user_name As TextBox
    Friend WithEvents Users As ListBox
    Friend WithEvents security_panel As Panel
    Friend WithEvents Security_id As Label
    Private WithEvents DataGridView1 As DataGridView
    Friend WithEvents s_UserName As DataGridViewTextBoxColumn
    Friend WithEvents s_entry As DataGridViewTextBoxColumn
    Friend WithEvents S_Exit As DataGridViewTextBoxColumn
End Class
