<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Navigate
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
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Navigate))
        Me.Back1 = New System.Windows.Forms.Label()
        Me.back2 = New System.Windows.Forms.Label()
        Me.back3 = New System.Windows.Forms.Label()
        Me.back4 = New System.Windows.Forms.Label()
        Me.back5 = New System.Windows.Forms.Label()
        Me.back6 = New System.Windows.Forms.Label()
        Me.back7 = New System.Windows.Forms.Label()
        Me.back8 = New System.Windows.Forms.Label()
        Me.back9 = New System.Windows.Forms.Label()
        Me.back10 = New System.Windows.Forms.Label()
        Me.back11 = New System.Windows.Forms.Label()
        Me.back12 = New System.Windows.Forms.Label()
        Me.back13 = New System.Windows.Forms.Label()
        Me.back14 = New System.Windows.Forms.Label()
        Me.back15 = New System.Windows.Forms.Label()
        Me.back16 = New System.Windows.Forms.Label()
        Me.back17 = New System.Windows.Forms.Label()
        Me.back18 = New System.Windows.Forms.Label()
        Me.back19 = New System.Windows.Forms.Label()
        Me.back20 = New System.Windows.Forms.Label()
        Me.back21 = New System.Windows.Forms.Label()
        Me.back22 = New System.Windows.Forms.Label()
        Me.Btn_Library = New System.Windows.Forms.Button()
        Me.btn_Careplus = New System.Windows.Forms.Button()
        Me.Btn_Rosters = New System.Windows.Forms.Button()
        Me.btn_Weekly = New System.Windows.Forms.Button()
        Me.btn_Finance = New System.Windows.Forms.Button()
        Me.btn_Roll = New System.Windows.Forms.Button()
        Me.Btn_Letter = New System.Windows.Forms.Button()
        Me.btn_create_reports = New System.Windows.Forms.Button()
        Me.Btn_Create_Directory = New System.Windows.Forms.Button()
        Me.Btn_custom_reports = New System.Windows.Forms.Button()
        Me.Btn_report_Viewer = New System.Windows.Forms.Button()
        Me.Btn_People_to_Group = New System.Windows.Forms.Button()
        Me.Btn_Tagging = New System.Windows.Forms.Button()
        Me.Btn_Visitation = New System.Windows.Forms.Button()
        Me.btn_Export = New System.Windows.Forms.Button()
        Me.Btn_Group_History = New System.Windows.Forms.Button()
        Me.btn_School_year = New System.Windows.Forms.Button()
        Me.btn_Search = New System.Windows.Forms.Button()
        Me.btn_Main = New System.Windows.Forms.Button()
        Me.Btn_add_Family = New System.Windows.Forms.Button()
        Me.Sms_Manager = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.btn_Email = New System.Windows.Forms.Button()
        Me.btn_Group_to_Group = New System.Windows.Forms.Button()
        Me.back23 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_Dashboard = New System.Windows.Forms.Button()
        Me.back24 = New System.Windows.Forms.Label()
        Me.Btn_Registry = New System.Windows.Forms.Button()
        Me.back25 = New System.Windows.Forms.Label()
        Me.Btn_Smartphone = New System.Windows.Forms.Button()
        Me.back27 = New System.Windows.Forms.Label()
        Me.btn_Venue = New System.Windows.Forms.Button()
        Me.back26 = New System.Windows.Forms.Label()
        Me.btn_sign = New System.Windows.Forms.Button()
        Me.btn_compliance = New System.Windows.Forms.Button()
        Me.btn_discipleship = New System.Windows.Forms.Button()
        Me.back28 = New System.Windows.Forms.Label()
        Me.back29 = New System.Windows.Forms.Label()
        Me.back30 = New System.Windows.Forms.Label()
        Me.btn_portrait = New System.Windows.Forms.Button()
        Me.back31 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Back1
        '
        Me.Back1.BackColor = System.Drawing.Color.DarkGray
        Me.Back1.Location = New System.Drawing.Point(254, 16)
        Me.Back1.Name = "Back1"
        Me.Back1.Size = New System.Drawing.Size(183, 47)
        Me.Back1.TabIndex = 46
        '
        'back2
        '
        Me.back2.BackColor = System.Drawing.Color.DarkGray
        Me.back2.Location = New System.Drawing.Point(84, 23)
        Me.back2.Name = "back2"
        Me.back2.Size = New System.Drawing.Size(183, 47)
        Me.back2.TabIndex = 47
        '
        'back3
        '
        Me.back3.BackColor = System.Drawing.Color.DarkGray
        Me.back3.Location = New System.Drawing.Point(106, 80)
        Me.back3.Name = "back3"
        Me.back3.Size = New System.Drawing.Size(183, 47)
        Me.back3.TabIndex = 48
        '
        'back4
        '
        Me.back4.BackColor = System.Drawing.Color.DarkGray
        Me.back4.Location = New System.Drawing.Point(83, 240)
        Me.back4.Name = "back4"
        Me.back4.Size = New System.Drawing.Size(183, 47)
        Me.back4.TabIndex = 49
        '
        'back5
        '
        Me.back5.BackColor = System.Drawing.Color.DarkGray
        Me.back5.Location = New System.Drawing.Point(83, 181)
        Me.back5.Name = "back5"
        Me.back5.Size = New System.Drawing.Size(183, 47)
        Me.back5.TabIndex = 50
        '
        'back6
        '
        Me.back6.BackColor = System.Drawing.Color.DarkGray
        Me.back6.Location = New System.Drawing.Point(342, 124)
        Me.back6.Name = "back6"
        Me.back6.Size = New System.Drawing.Size(183, 47)
        Me.back6.TabIndex = 51
        '
        'back7
        '
        Me.back7.BackColor = System.Drawing.Color.DarkGray
        Me.back7.Location = New System.Drawing.Point(344, 181)
        Me.back7.Name = "back7"
        Me.back7.Size = New System.Drawing.Size(183, 47)
        Me.back7.TabIndex = 52
        '
        'back8
        '
        Me.back8.BackColor = System.Drawing.Color.DarkGray
        Me.back8.Location = New System.Drawing.Point(222, 278)
        Me.back8.Name = "back8"
        Me.back8.Size = New System.Drawing.Size(183, 47)
        Me.back8.TabIndex = 53
        '
        'back9
        '
        Me.back9.BackColor = System.Drawing.Color.DarkGray
        Me.back9.Location = New System.Drawing.Point(94, 138)
        Me.back9.Name = "back9"
        Me.back9.Size = New System.Drawing.Size(183, 47)
        Me.back9.TabIndex = 54
        '
        'back10
        '
        Me.back10.BackColor = System.Drawing.Color.DarkGray
        Me.back10.Location = New System.Drawing.Point(92, 298)
        Me.back10.Name = "back10"
        Me.back10.Size = New System.Drawing.Size(183, 47)
        Me.back10.TabIndex = 55
        '
        'back11
        '
        Me.back11.BackColor = System.Drawing.Color.DarkGray
        Me.back11.Location = New System.Drawing.Point(342, 240)
        Me.back11.Name = "back11"
        Me.back11.Size = New System.Drawing.Size(183, 47)
        Me.back11.TabIndex = 56
        '
        'back12
        '
        Me.back12.BackColor = System.Drawing.Color.DarkGray
        Me.back12.Location = New System.Drawing.Point(221, 219)
        Me.back12.Name = "back12"
        Me.back12.Size = New System.Drawing.Size(183, 47)
        Me.back12.TabIndex = 58
        '
        'back13
        '
        Me.back13.BackColor = System.Drawing.Color.DarkGray
        Me.back13.Location = New System.Drawing.Point(221, 103)
        Me.back13.Name = "back13"
        Me.back13.Size = New System.Drawing.Size(183, 47)
        Me.back13.TabIndex = 60
        '
        'back14
        '
        Me.back14.BackColor = System.Drawing.Color.DarkGray
        Me.back14.Location = New System.Drawing.Point(221, 46)
        Me.back14.Name = "back14"
        Me.back14.Size = New System.Drawing.Size(183, 47)
        Me.back14.TabIndex = 62
        '
        'back15
        '
        Me.back15.BackColor = System.Drawing.Color.DarkGray
        Me.back15.Location = New System.Drawing.Point(83, 66)
        Me.back15.Name = "back15"
        Me.back15.Size = New System.Drawing.Size(183, 47)
        Me.back15.TabIndex = 64
        '
        'back16
        '
        Me.back16.BackColor = System.Drawing.Color.DarkGray
        Me.back16.Location = New System.Drawing.Point(222, 162)
        Me.back16.Name = "back16"
        Me.back16.Size = New System.Drawing.Size(183, 47)
        Me.back16.TabIndex = 66
        '
        'back17
        '
        Me.back17.BackColor = System.Drawing.Color.DarkGray
        Me.back17.Location = New System.Drawing.Point(106, 196)
        Me.back17.Name = "back17"
        Me.back17.Size = New System.Drawing.Size(183, 47)
        Me.back17.TabIndex = 73
        '
        'back18
        '
        Me.back18.BackColor = System.Drawing.Color.DarkGray
        Me.back18.Location = New System.Drawing.Point(94, 255)
        Me.back18.Name = "back18"
        Me.back18.Size = New System.Drawing.Size(183, 47)
        Me.back18.TabIndex = 74
        '
        'back19
        '
        Me.back19.BackColor = System.Drawing.Color.DarkGray
        Me.back19.Location = New System.Drawing.Point(94, 313)
        Me.back19.Name = "back19"
        Me.back19.Size = New System.Drawing.Size(183, 47)
        Me.back19.TabIndex = 75
        '
        'back20
        '
        Me.back20.BackColor = System.Drawing.Color.DarkGray
        Me.back20.Location = New System.Drawing.Point(94, 371)
        Me.back20.Name = "back20"
        Me.back20.Size = New System.Drawing.Size(183, 47)
        Me.back20.TabIndex = 76
        '
        'back21
        '
        Me.back21.BackColor = System.Drawing.Color.DarkGray
        Me.back21.Location = New System.Drawing.Point(344, 23)
        Me.back21.Name = "back21"
        Me.back21.Size = New System.Drawing.Size(183, 47)
        Me.back21.TabIndex = 77
        '
        'back22
        '
        Me.back22.BackColor = System.Drawing.Color.DarkGray
        Me.back22.Location = New System.Drawing.Point(353, 81)
        Me.back22.Name = "back22"
        Me.back22.Size = New System.Drawing.Size(183, 47)
        Me.back22.TabIndex = 78
        '
        'Btn_Library
        '
        Me.Btn_Library.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.Btn_Library.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.Btn_Library.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.Btn_Library.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Library.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Library.Image = CType(ComponentResourceManager.GetObject("Btn_Library.Image"), System.Drawing.Image)
        Me.Btn_Library.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Library.Location = New System.Drawing.Point(324, 81)
        Me.Btn_Library.Name = "Btn_Library"
        Me.Btn_Library.Size = New System.Drawing.Size(189, 47)
        Me.Btn_Library.TabIndex = 9
        Me.Btn_Library.Text = "Library"
        Me.Btn_Library.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Library.UseVisualStyleBackColor = True
        '
        'btn_Careplus
        '
        Me.btn_Careplus.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_Careplus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Careplus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_Careplus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Careplus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Careplus.Image = CType(ComponentResourceManager.GetObject("btn_Careplus.Image"), System.Drawing.Image)
        Me.btn_Careplus.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Careplus.Location = New System.Drawing.Point(324, 23)
        Me.btn_Careplus.Name = "btn_Careplus"
        Me.btn_Careplus.Size = New System.Drawing.Size(189, 47)
        Me.btn_Careplus.TabIndex = 8
        Me.btn_Careplus.Text = "Child Safe"
        Me.btn_Careplus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Careplus.UseVisualStyleBackColor = True
        '
        'Btn_Rosters
        '
        Me.Btn_Rosters.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.Btn_Rosters.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.Btn_Rosters.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.Btn_Rosters.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Rosters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Rosters.Image = CType(ComponentResourceManager.GetObject("Btn_Rosters.Image"), System.Drawing.Image)
        Me.Btn_Rosters.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Rosters.Location = New System.Drawing.Point(65, 371)
        Me.Btn_Rosters.Name = "Btn_Rosters"
        Me.Btn_Rosters.Size = New System.Drawing.Size(189, 47)
        Me.Btn_Rosters.TabIndex = 7
        Me.Btn_Rosters.Text = "Rosters"
        Me.Btn_Rosters.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Rosters.UseVisualStyleBackColor = True
        '
        'btn_Weekly
        '
        Me.btn_Weekly.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_Weekly.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Weekly.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_Weekly.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Weekly.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Weekly.Image = CType(ComponentResourceManager.GetObject("btn_Weekly.Image"), System.Drawing.Image)
        Me.btn_Weekly.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Weekly.Location = New System.Drawing.Point(65, 313)
        Me.btn_Weekly.Name = "btn_Weekly"
        Me.btn_Weekly.Size = New System.Drawing.Size(189, 47)
        Me.btn_Weekly.TabIndex = 6
        Me.btn_Weekly.Text = "Weekly Statistics"
        Me.btn_Weekly.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Weekly.UseVisualStyleBackColor = True
        '
        'btn_Finance
        '
        Me.btn_Finance.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_Finance.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Finance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_Finance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Finance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Finance.Image = CType(ComponentResourceManager.GetObject("btn_Finance.Image"), System.Drawing.Image)
        Me.btn_Finance.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Finance.Location = New System.Drawing.Point(65, 255)
        Me.btn_Finance.Name = "btn_Finance"
        Me.btn_Finance.Size = New System.Drawing.Size(189, 47)
        Me.btn_Finance.TabIndex = 5
        Me.btn_Finance.Text = "Finance"
        Me.btn_Finance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Finance.UseVisualStyleBackColor = True
        '
        'btn_Roll
        '
        Me.btn_Roll.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_Roll.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Roll.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_Roll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Roll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Roll.Image = CType(ComponentResourceManager.GetObject("btn_Roll.Image"), System.Drawing.Image)
        Me.btn_Roll.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Roll.Location = New System.Drawing.Point(65, 197)
        Me.btn_Roll.Name = "btn_Roll"
        Me.btn_Roll.Size = New System.Drawing.Size(189, 47)
        Me.btn_Roll.TabIndex = 4
        Me.btn_Roll.Text = "Roll"
        Me.btn_Roll.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Roll.UseVisualStyleBackColor = True
        '
        'Btn_Letter
        '
        Me.Btn_Letter.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.Btn_Letter.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.Btn_Letter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.Btn_Letter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Letter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Letter.Image = CType(ComponentResourceManager.GetObject("Btn_Letter.Image"), System.Drawing.Image)
        Me.Btn_Letter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Letter.Location = New System.Drawing.Point(202, 161)
        Me.Btn_Letter.Name = "Btn_Letter"
        Me.Btn_Letter.Size = New System.Drawing.Size(189, 47)
        Me.Btn_Letter.TabIndex = 21
        Me.Btn_Letter.Text = "Custom Letter"
        Me.Btn_Letter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Letter.UseVisualStyleBackColor = True
        '
        'btn_create_reports
        '
        Me.btn_create_reports.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_create_reports.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_create_reports.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_create_reports.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_create_reports.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_create_reports.Image = CType(ComponentResourceManager.GetObject("btn_create_reports.Image"), System.Drawing.Image)
        Me.btn_create_reports.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_create_reports.Location = New System.Drawing.Point(65, 66)
        Me.btn_create_reports.Name = "btn_create_reports"
        Me.btn_create_reports.Size = New System.Drawing.Size(189, 47)
        Me.btn_create_reports.TabIndex = 10
        Me.btn_create_reports.Text = "Create Reports"
        Me.btn_create_reports.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_create_reports.UseVisualStyleBackColor = True
        '
        'Btn_Create_Directory
        '
        Me.Btn_Create_Directory.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.Btn_Create_Directory.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.Btn_Create_Directory.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.Btn_Create_Directory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Create_Directory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Create_Directory.Image = CType(ComponentResourceManager.GetObject("Btn_Create_Directory.Image"), System.Drawing.Image)
        Me.Btn_Create_Directory.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Create_Directory.Location = New System.Drawing.Point(202, 46)
        Me.Btn_Create_Directory.Name = "Btn_Create_Directory"
        Me.Btn_Create_Directory.Size = New System.Drawing.Size(189, 47)
        Me.Btn_Create_Directory.TabIndex = 0
        Me.Btn_Create_Directory.Text = "Custom Directory"
        Me.Btn_Create_Directory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Create_Directory.UseVisualStyleBackColor = True
        '
        'Btn_custom_reports
        '
        Me.Btn_custom_reports.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.Btn_custom_reports.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.Btn_custom_reports.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.Btn_custom_reports.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_custom_reports.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_custom_reports.Image = CType(ComponentResourceManager.GetObject("Btn_custom_reports.Image"), System.Drawing.Image)
        Me.Btn_custom_reports.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_custom_reports.Location = New System.Drawing.Point(202, 104)
        Me.Btn_custom_reports.Name = "Btn_custom_reports"
        Me.Btn_custom_reports.Size = New System.Drawing.Size(189, 47)
        Me.Btn_custom_reports.TabIndex = 20
        Me.Btn_custom_reports.Text = "Custom Reports"
        Me.Btn_custom_reports.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_custom_reports.UseVisualStyleBackColor = True
        '
        'Btn_report_Viewer
        '
        Me.Btn_report_Viewer.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.Btn_report_Viewer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.Btn_report_Viewer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.Btn_report_Viewer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_report_Viewer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_report_Viewer.Image = CType(ComponentResourceManager.GetObject("Btn_report_Viewer.Image"), System.Drawing.Image)
        Me.Btn_report_Viewer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_report_Viewer.Location = New System.Drawing.Point(202, 219)
        Me.Btn_report_Viewer.Name = "Btn_report_Viewer"
        Me.Btn_report_Viewer.Size = New System.Drawing.Size(189, 47)
        Me.Btn_report_Viewer.TabIndex = 22
        Me.Btn_report_Viewer.Text = "Report Viewer"
        Me.Btn_report_Viewer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_report_Viewer.UseVisualStyleBackColor = True
        '
        'Btn_People_to_Group
        '
        Me.Btn_People_to_Group.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.Btn_People_to_Group.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.Btn_People_to_Group.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.Btn_People_to_Group.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_People_to_Group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_People_to_Group.Image = CType(ComponentResourceManager.GetObject("Btn_People_to_Group.Image"), System.Drawing.Image)
        Me.Btn_People_to_Group.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_People_to_Group.Location = New System.Drawing.Point(324, 240)
        Me.Btn_People_to_Group.Name = "Btn_People_to_Group"
        Me.Btn_People_to_Group.Size = New System.Drawing.Size(189, 47)
        Me.Btn_People_to_Group.TabIndex = 13
        Me.Btn_People_to_Group.Text = "People to Group Relationship"
        Me.Btn_People_to_Group.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_People_to_Group.UseVisualStyleBackColor = True
        '
        'Btn_Tagging
        '
        Me.Btn_Tagging.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.Btn_Tagging.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.Btn_Tagging.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.Btn_Tagging.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Tagging.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Tagging.Image = CType(ComponentResourceManager.GetObject("Btn_Tagging.Image"), System.Drawing.Image)
        Me.Btn_Tagging.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Tagging.Location = New System.Drawing.Point(65, 298)
        Me.Btn_Tagging.Name = "Btn_Tagging"
        Me.Btn_Tagging.Size = New System.Drawing.Size(189, 47)
        Me.Btn_Tagging.TabIndex = 15
        Me.Btn_Tagging.Text = "Tagging"
        Me.Btn_Tagging.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Tagging.UseVisualStyleBackColor = True
        '
        'Btn_Visitation
        '
        Me.Btn_Visitation.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.Btn_Visitation.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.Btn_Visitation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.Btn_Visitation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Visitation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Visitation.Image = CType(ComponentResourceManager.GetObject("Btn_Visitation.Image"), System.Drawing.Image)
        Me.Btn_Visitation.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Visitation.Location = New System.Drawing.Point(65, 139)
        Me.Btn_Visitation.Name = "Btn_Visitation"
        Me.Btn_Visitation.Size = New System.Drawing.Size(189, 47)
        Me.Btn_Visitation.TabIndex = 3
        Me.Btn_Visitation.Text = "Pastoral Visitation"
        Me.Btn_Visitation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Visitation.UseVisualStyleBackColor = True
        '
        'btn_Export
        '
        Me.btn_Export.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_Export.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Export.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_Export.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Export.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Export.Image = CType(ComponentResourceManager.GetObject("btn_Export.Image"), System.Drawing.Image)
        Me.btn_Export.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Export.Location = New System.Drawing.Point(202, 278)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(189, 47)
        Me.btn_Export.TabIndex = 18
        Me.btn_Export.Text = "Export"
        Me.btn_Export.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Export.UseVisualStyleBackColor = True
        '
        'Btn_Group_History
        '
        Me.Btn_Group_History.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.Btn_Group_History.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.Btn_Group_History.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.Btn_Group_History.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Group_History.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Group_History.Image = CType(ComponentResourceManager.GetObject("Btn_Group_History.Image"), System.Drawing.Image)
        Me.Btn_Group_History.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Group_History.Location = New System.Drawing.Point(324, 181)
        Me.Btn_Group_History.Name = "Btn_Group_History"
        Me.Btn_Group_History.Size = New System.Drawing.Size(189, 47)
        Me.Btn_Group_History.TabIndex = 17
        Me.Btn_Group_History.Text = "Group History Manager"
        Me.Btn_Group_History.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Group_History.UseVisualStyleBackColor = True
        '
        'btn_School_year
        '
        Me.btn_School_year.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_School_year.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_School_year.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_School_year.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_School_year.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_School_year.Image = CType(ComponentResourceManager.GetObject("btn_School_year.Image"), System.Drawing.Image)
        Me.btn_School_year.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_School_year.Location = New System.Drawing.Point(324, 124)
        Me.btn_School_year.Name = "btn_School_year"
        Me.btn_School_year.Size = New System.Drawing.Size(189, 47)
        Me.btn_School_year.TabIndex = 16
        Me.btn_School_year.Text = "School Year Manager"
        Me.btn_School_year.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_School_year.UseVisualStyleBackColor = True
        '
        'btn_Search
        '
        Me.btn_Search.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_Search.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Search.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_Search.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Search.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Search.Image = CType(ComponentResourceManager.GetObject("btn_Search.Image"), System.Drawing.Image)
        Me.btn_Search.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Search.Location = New System.Drawing.Point(65, 81)
        Me.btn_Search.Name = "btn_Search"
        Me.btn_Search.Size = New System.Drawing.Size(189, 47)
        Me.btn_Search.TabIndex = 2
        Me.btn_Search.Text = "Search for a Family"
        Me.btn_Search.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Search.UseVisualStyleBackColor = True
        '
        'btn_Main
        '
        Me.btn_Main.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_Main.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Main.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_Main.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Main.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Main.Image = CType(ComponentResourceManager.GetObject("btn_Main.Image"), System.Drawing.Image)
        Me.btn_Main.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Main.Location = New System.Drawing.Point(230, 16)
        Me.btn_Main.Name = "btn_Main"
        Me.btn_Main.Size = New System.Drawing.Size(189, 47)
        Me.btn_Main.TabIndex = 0
        Me.btn_Main.Text = "Main Menu"
        Me.btn_Main.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Main.UseVisualStyleBackColor = True
        '
        'Btn_add_Family
        '
        Me.Btn_add_Family.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.Btn_add_Family.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.Btn_add_Family.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.Btn_add_Family.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_add_Family.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_add_Family.Image = CType(ComponentResourceManager.GetObject("Btn_add_Family.Image"), System.Drawing.Image)
        Me.Btn_add_Family.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_add_Family.Location = New System.Drawing.Point(65, 23)
        Me.Btn_add_Family.Name = "Btn_add_Family"
        Me.Btn_add_Family.Size = New System.Drawing.Size(189, 47)
        Me.Btn_add_Family.TabIndex = 1
        Me.Btn_add_Family.Text = "Add a Family"
        Me.Btn_add_Family.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_add_Family.UseVisualStyleBackColor = True
        '
        'Sms_Manager
        '
        Me.Sms_Manager.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.Sms_Manager.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.Sms_Manager.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.Sms_Manager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Sms_Manager.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms_Manager.Image = CType(ComponentResourceManager.GetObject("Sms_Manager.Image"), System.Drawing.Image)
        Me.Sms_Manager.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Sms_Manager.Location = New System.Drawing.Point(65, 181)
        Me.Sms_Manager.Name = "Sms_Manager"
        Me.Sms_Manager.Size = New System.Drawing.Size(189, 47)
        Me.Sms_Manager.TabIndex = 11
        Me.Sms_Manager.Text = "SMS Manager"
        Me.Sms_Manager.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Sms_Manager.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(ComponentResourceManager.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.Location = New System.Drawing.Point(511, 18)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(110, 43)
        Me.Button4.TabIndex = 23
        Me.Button4.Text = "C&ancel"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.UseVisualStyleBackColor = True
        '
        'btn_Email
        '
        Me.btn_Email.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_Email.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Email.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_Email.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Email.Image = CType(ComponentResourceManager.GetObject("btn_Email.Image"), System.Drawing.Image)
        Me.btn_Email.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Email.Location = New System.Drawing.Point(65, 240)
        Me.btn_Email.Name = "btn_Email"
        Me.btn_Email.Size = New System.Drawing.Size(189, 47)
        Me.btn_Email.TabIndex = 12
        Me.btn_Email.Text = "Email Manager"
        Me.btn_Email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Email.UseVisualStyleBackColor = True
        '
        'btn_Group_to_Group
        '
        Me.btn_Group_to_Group.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_Group_to_Group.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Group_to_Group.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_Group_to_Group.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Group_to_Group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Group_to_Group.Image = CType(ComponentResourceManager.GetObject("btn_Group_to_Group.Image"), System.Drawing.Image)
        Me.btn_Group_to_Group.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Group_to_Group.Location = New System.Drawing.Point(324, 298)
        Me.btn_Group_to_Group.Name = "btn_Group_to_Group"
        Me.btn_Group_to_Group.Size = New System.Drawing.Size(189, 47)
        Me.btn_Group_to_Group.TabIndex = 14
        Me.btn_Group_to_Group.Text = "Group to Group  Relationship"
        Me.btn_Group_to_Group.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Group_to_Group.UseVisualStyleBackColor = True
        '
        'back23
        '
        Me.back23.BackColor = System.Drawing.Color.DarkGray
        Me.back23.Location = New System.Drawing.Point(342, 298)
        Me.back23.Name = "back23"
        Me.back23.Size = New System.Drawing.Size(183, 47)
        Me.back23.TabIndex = 80
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(24, 75)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(599, 3)
        Me.GroupBox1.TabIndex = 81
        Me.GroupBox1.TabStop = False
        '
        'btn_Dashboard
        '
        Me.btn_Dashboard.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_Dashboard.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Dashboard.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_Dashboard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Dashboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Dashboard.Image = CType(ComponentResourceManager.GetObject("btn_Dashboard.Image"), System.Drawing.Image)
        Me.btn_Dashboard.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Dashboard.Location = New System.Drawing.Point(65, 124)
        Me.btn_Dashboard.Name = "btn_Dashboard"
        Me.btn_Dashboard.Size = New System.Drawing.Size(189, 47)
        Me.btn_Dashboard.TabIndex = 82
        Me.btn_Dashboard.Text = "Dashboard"
        Me.btn_Dashboard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Dashboard.UseVisualStyleBackColor = True
        '
        'back24
        '
        Me.back24.BackColor = System.Drawing.Color.DarkGray
        Me.back24.Location = New System.Drawing.Point(83, 124)
        Me.back24.Name = "back24"
        Me.back24.Size = New System.Drawing.Size(183, 47)
        Me.back24.TabIndex = 83
        '
        'Btn_Registry
        '
        Me.Btn_Registry.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.Btn_Registry.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.Btn_Registry.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.Btn_Registry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Registry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Registry.Image = CType(ComponentResourceManager.GetObject("Btn_Registry.Image"), System.Drawing.Image)
        Me.Btn_Registry.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Registry.Location = New System.Drawing.Point(324, 139)
        Me.Btn_Registry.Name = "Btn_Registry"
        Me.Btn_Registry.Size = New System.Drawing.Size(189, 47)
        Me.Btn_Registry.TabIndex = 84
        Me.Btn_Registry.Text = "Registry"
        Me.Btn_Registry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Registry.UseVisualStyleBackColor = True
        '
        'back25
        '
        Me.back25.BackColor = System.Drawing.Color.DarkGray
        Me.back25.Location = New System.Drawing.Point(353, 139)
        Me.back25.Name = "back25"
        Me.back25.Size = New System.Drawing.Size(183, 47)
        Me.back25.TabIndex = 85
        '
        'Btn_Smartphone
        '
        Me.Btn_Smartphone.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.Btn_Smartphone.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.Btn_Smartphone.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.Btn_Smartphone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Smartphone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Smartphone.Image = CType(ComponentResourceManager.GetObject("Btn_Smartphone.Image"), System.Drawing.Image)
        Me.Btn_Smartphone.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Smartphone.Location = New System.Drawing.Point(202, 336)
        Me.Btn_Smartphone.Name = "Btn_Smartphone"
        Me.Btn_Smartphone.Size = New System.Drawing.Size(189, 47)
        Me.Btn_Smartphone.TabIndex = 86
        Me.Btn_Smartphone.Text = "SmartPhone"
        Me.Btn_Smartphone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Smartphone.UseVisualStyleBackColor = True
        '
        'back27
        '
        Me.back27.BackColor = System.Drawing.Color.DarkGray
        Me.back27.Location = New System.Drawing.Point(222, 336)
        Me.back27.Name = "back27"
        Me.back27.Size = New System.Drawing.Size(183, 47)
        Me.back27.TabIndex = 87
        '
        'btn_Venue
        '
        Me.btn_Venue.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_Venue.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Venue.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_Venue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Venue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Venue.Image = CType(ComponentResourceManager.GetObject("btn_Venue.Image"), System.Drawing.Image)
        Me.btn_Venue.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Venue.Location = New System.Drawing.Point(324, 197)
        Me.btn_Venue.Name = "btn_Venue"
        Me.btn_Venue.Size = New System.Drawing.Size(189, 47)
        Me.btn_Venue.TabIndex = 88
        Me.btn_Venue.Text = "Venue Booking"
        Me.btn_Venue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Venue.UseVisualStyleBackColor = True
        '
        'back26
        '
        Me.back26.BackColor = System.Drawing.Color.DarkGray
        Me.back26.Location = New System.Drawing.Point(353, 197)
        Me.back26.Name = "back26"
        Me.back26.Size = New System.Drawing.Size(183, 47)
        Me.back26.TabIndex = 89
        '
        'btn_sign
        '
        Me.btn_sign.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_sign.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_sign.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_sign.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_sign.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_sign.Image = CType(ComponentResourceManager.GetObject("btn_sign.Image"), System.Drawing.Image)
        Me.btn_sign.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_sign.Location = New System.Drawing.Point(324, 256)
        Me.btn_sign.Name = "btn_sign"
        Me.btn_sign.Size = New System.Drawing.Size(189, 47)
        Me.btn_sign.TabIndex = 90
        Me.btn_sign.Text = "Sign In/Out"
        Me.btn_sign.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_sign.UseVisualStyleBackColor = True
        '
        'btn_compliance
        '
        Me.btn_compliance.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_compliance.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_compliance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_compliance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_compliance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_compliance.Image = CType(ComponentResourceManager.GetObject("btn_compliance.Image"), System.Drawing.Image)
        Me.btn_compliance.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_compliance.Location = New System.Drawing.Point(324, 313)
        Me.btn_compliance.Name = "btn_compliance"
        Me.btn_compliance.Size = New System.Drawing.Size(189, 47)
        Me.btn_compliance.TabIndex = 91
        Me.btn_compliance.Text = "Assets"
        Me.btn_compliance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_compliance.UseVisualStyleBackColor = True
        '
        'btn_discipleship
        '
        Me.btn_discipleship.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_discipleship.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_discipleship.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_discipleship.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_discipleship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_discipleship.Image = CType(ComponentResourceManager.GetObject("btn_discipleship.Image"), System.Drawing.Image)
        Me.btn_discipleship.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_discipleship.Location = New System.Drawing.Point(12, 14)
        Me.btn_discipleship.Name = "btn_discipleship"
        Me.btn_discipleship.Size = New System.Drawing.Size(189, 47)
        Me.btn_discipleship.TabIndex = 92
        Me.btn_discipleship.Text = "Discipleship"
        Me.btn_discipleship.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_discipleship.UseVisualStyleBackColor = True
        Me.btn_discipleship.Visible = False
        '
        'back28
        '
        Me.back28.BackColor = System.Drawing.Color.DarkGray
        Me.back28.Location = New System.Drawing.Point(344, 256)
        Me.back28.Name = "back28"
        Me.back28.Size = New System.Drawing.Size(183, 47)
        Me.back28.TabIndex = 93
        '
        'back29
        '
        Me.back29.BackColor = System.Drawing.Color.DarkGray
        Me.back29.Location = New System.Drawing.Point(344, 314)
        Me.back29.Name = "back29"
        Me.back29.Size = New System.Drawing.Size(183, 47)
        Me.back29.TabIndex = 94
        '
        'back30
        '
        Me.back30.BackColor = System.Drawing.Color.DarkGray
        Me.back30.Location = New System.Drawing.Point(32, 14)
        Me.back30.Name = "back30"
        Me.back30.Size = New System.Drawing.Size(183, 47)
        Me.back30.TabIndex = 95
        Me.back30.Visible = False
        '
        'btn_portrait
        '
        Me.btn_portrait.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btn_portrait.FlatAppearance.MouseDownBackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_portrait.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightYellow
        Me.btn_portrait.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_portrait.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_portrait.Image = CType(ComponentResourceManager.GetObject("btn_portrait.Image"), System.Drawing.Image)
        Me.btn_portrait.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_portrait.Location = New System.Drawing.Point(324, 66)
        Me.btn_portrait.Name = "btn_portrait"
        Me.btn_portrait.Size = New System.Drawing.Size(189, 47)
        Me.btn_portrait.TabIndex = 96
        Me.btn_portrait.Text = "Portrait Manager"
        Me.btn_portrait.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_portrait.UseVisualStyleBackColor = True
        '
        'back31
        '
        Me.back31.BackColor = System.Drawing.Color.DarkGray
        Me.back31.Location = New System.Drawing.Point(342, 66)
        Me.back31.Name = "back31"
        Me.back31.Size = New System.Drawing.Size(183, 47)
        Me.back31.TabIndex = 97
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(199, 30)
        Me.TabControl1.Location = New System.Drawing.Point(24, 94)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(601, 479)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 98
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.btn_compliance)
        Me.TabPage1.Controls.Add(Me.btn_sign)
        Me.TabPage1.Controls.Add(Me.Btn_Registry)
        Me.TabPage1.Controls.Add(Me.Btn_Library)
        Me.TabPage1.Controls.Add(Me.Btn_Visitation)
        Me.TabPage1.Controls.Add(Me.btn_Search)
        Me.TabPage1.Controls.Add(Me.Btn_add_Family)
        Me.TabPage1.Controls.Add(Me.Btn_Rosters)
        Me.TabPage1.Controls.Add(Me.btn_Careplus)
        Me.TabPage1.Controls.Add(Me.back21)
        Me.TabPage1.Controls.Add(Me.btn_Weekly)
        Me.TabPage1.Controls.Add(Me.back22)
        Me.TabPage1.Controls.Add(Me.back28)
        Me.TabPage1.Controls.Add(Me.back29)
        Me.TabPage1.Controls.Add(Me.btn_Finance)
        Me.TabPage1.Controls.Add(Me.back2)
        Me.TabPage1.Controls.Add(Me.back3)
        Me.TabPage1.Controls.Add(Me.back9)
        Me.TabPage1.Controls.Add(Me.btn_Roll)
        Me.TabPage1.Controls.Add(Me.back17)
        Me.TabPage1.Controls.Add(Me.back25)
        Me.TabPage1.Controls.Add(Me.back18)
        Me.TabPage1.Controls.Add(Me.back19)
        Me.TabPage1.Controls.Add(Me.back20)
        Me.TabPage1.Controls.Add(Me.btn_Venue)
        Me.TabPage1.Controls.Add(Me.back26)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(593, 441)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Church"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.btn_School_year)
        Me.TabPage2.Controls.Add(Me.Btn_Tagging)
        Me.TabPage2.Controls.Add(Me.Btn_People_to_Group)
        Me.TabPage2.Controls.Add(Me.btn_Email)
        Me.TabPage2.Controls.Add(Me.btn_portrait)
        Me.TabPage2.Controls.Add(Me.btn_create_reports)
        Me.TabPage2.Controls.Add(Me.back15)
        Me.TabPage2.Controls.Add(Me.btn_Dashboard)
        Me.TabPage2.Controls.Add(Me.back24)
        Me.TabPage2.Controls.Add(Me.Sms_Manager)
        Me.TabPage2.Controls.Add(Me.btn_Group_to_Group)
        Me.TabPage2.Controls.Add(Me.back31)
        Me.TabPage2.Controls.Add(Me.back23)
        Me.TabPage2.Controls.Add(Me.Btn_Group_History)
        Me.TabPage2.Controls.Add(Me.back6)
        Me.TabPage2.Controls.Add(Me.back5)
        Me.TabPage2.Controls.Add(Me.back4)
        Me.TabPage2.Controls.Add(Me.back11)
        Me.TabPage2.Controls.Add(Me.back7)
        Me.TabPage2.Controls.Add(Me.back10)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(593, 441)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Expore"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.btn_Export)
        Me.TabPage3.Controls.Add(Me.Btn_report_Viewer)
        Me.TabPage3.Controls.Add(Me.Btn_Letter)
        Me.TabPage3.Controls.Add(Me.Btn_custom_reports)
        Me.TabPage3.Controls.Add(Me.Btn_Create_Directory)
        Me.TabPage3.Controls.Add(Me.Btn_Smartphone)
        Me.TabPage3.Controls.Add(Me.back16)
        Me.TabPage3.Controls.Add(Me.back27)
        Me.TabPage3.Controls.Add(Me.back14)
        Me.TabPage3.Controls.Add(Me.back13)
        Me.TabPage3.Controls.Add(Me.back12)
        Me.TabPage3.Controls.Add(Me.back8)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(593, 441)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Utilities"
        '
        'Navigate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(639, 580)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_Main)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Back1)
        Me.Controls.Add(Me.btn_discipleship)
        Me.Controls.Add(Me.back30)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Navigate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Navigate"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Email As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Sms_Manager As Button
    Friend WithEvents Btn_add_Family As Button
    Friend WithEvents btn_Main As Button
    Friend WithEvents btn_Search As Button
    Friend WithEvents btn_School_year As Button
    Friend WithEvents Btn_Group_History As Button
    Friend WithEvents btn_Export As Button
    Friend WithEvents Btn_Visitation As Button
    Friend WithEvents Btn_Tagging As Button
    Friend WithEvents Btn_People_to_Group As Button
    Friend WithEvents Back1 As Label
    Friend WithEvents back2 As Label
    Friend WithEvents back3 As Label
    Friend WithEvents back4 As Label
    Friend WithEvents back5 As Label
    Friend WithEvents back6 As Label
    Friend WithEvents back7 As Label
    Friend WithEvents back8 As Label
    Friend WithEvents back9 As Label
    Friend WithEvents back10 As Label
    Friend WithEvents back11 As Label
    Friend WithEvents Btn_report_Viewer As Button
    Friend WithEvents back12 As Label
    Friend WithEvents Btn_custom_reports As Button
    Friend WithEvents back13 As Label
    Friend WithEvents Btn_Create_Directory As Button
    Friend WithEvents back14 As Label
    Friend WithEvents btn_create_reports As Button
    Friend WithEvents back15 As Label
    Friend WithEvents Btn_Letter As Button
    Friend WithEvents back16 As Label
    Friend WithEvents btn_Roll As Button
    Friend WithEvents btn_Finance As Button
    Friend WithEvents btn_Weekly As Button
    Friend WithEvents Btn_Rosters As Button
    Friend WithEvents btn_Careplus As Button
    Friend WithEvents Btn_Library As Button
    Friend WithEvents back17 As Label
    Friend WithEvents back18 As Label
    Friend WithEvents back19 As Label
    Friend WithEvents back20 As Label
    Friend WithEvents back21 As Label
    Friend WithEvents back22 As Label
    Friend WithEvents btn_Group_to_Group As Button
    Friend WithEvents back23 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btn_Dashboard As Button
    Friend WithEvents back24 As Label
    Friend WithEvents Btn_Registry As Button
    Friend WithEvents back25 As Label
    Friend WithEvents Btn_Smartphone As Button
    Friend WithEvents back27 As Label
    Friend WithEvents btn_Venue As Button
    Friend WithEvents back26 As Label
    Friend WithEvents btn_sign As Button
    Friend WithEvents btn_compliance As Button
    Friend WithEvents btn_discipleship As Button
    Friend WithEvents back28 As Label
    Friend WithEvents back29 As Label
    Friend WithEvents back30 As Label
    Friend WithEvents btn_portrait As Button
    Friend WithEvents back31 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
End Class
