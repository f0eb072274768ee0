Partial Class Registry_Church
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpIndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Getting_Started_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FenviVioManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutFenviVioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton_Toolbox As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem_Family As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Groups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_QuickDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Scribble As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Manual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Navigate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents Registry_Main_Tab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Comm_Surname As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Comittment_Officiating As System.Windows.Forms.ComboBox
    Friend WithEvents Commitment_Location As System.Windows.Forms.ComboBox
    Friend WithEvents Commitment_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Comm_Given As System.Windows.Forms.TextBox
    Friend WithEvents Commitment_date As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Com_Birthdate As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.commitment_postcode = New System.Windows.Forms.TextBox()
        Me.Comm_street2 = New System.Windows.Forms.TextBox()
        Me.Comm_street1 = New System.Windows.Forms.TextBox()
        Me.Commitment_state = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Commitment_suburb_add = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Comm_sponsor2 = New System.Windows.Forms.TextBox()
        Me.Sponsor2 = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Comm_sponsor1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Sponsor1 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.comm_email = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Comm_mobile = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Comm_phone = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Comm_notes = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.btn_Commitment = New System.Windows.Forms.ToolStripButton()
        Me.btn_Marriage = New System.Windows.Forms.ToolStripButton()
        Me.btn_Funeral = New System.Windows.Forms.ToolStripButton()
        Me.btn_Report = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tool_New = New System.Windows.Forms.ToolStripButton()
        Me.ToolButton_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Delete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tool_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Find = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Next = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Groom_Phone = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Groom_suburb_add = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Groom_State = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Groom_suburb = New System.Windows.Forms.ComboBox()
        Me.Groom_postcode = New System.Windows.Forms.TextBox()
        Me.Groom_Street2 = New System.Windows.Forms.TextBox()
        Me.Groom_Street1 = New System.Windows.Forms.TextBox()
        Me.Marriage_date = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Groom_Birthdate = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.btn_Groom_Link = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Groom_Surname = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Marriage_Officiating = New System.Windows.Forms.ComboBox()
        Me.Marriage_Location = New System.Windows.Forms.ComboBox()
        Me.Groom_Given = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Marriage_Witness2 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Marriage_Witness1 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Marriage_Cetificate = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Funeral_PasseAway_date = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Directors = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Funeral_Relationship_Surname = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Funeral_Relationship_Given = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Funeral_Notes = New System.Windows.Forms.TextBox()
        Me.funeral_Relationship_Email = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Funeral_Relationship_Mobile = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Funeral_Relationship_Phone = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Funeral_suburb_add = New System.Windows.Forms.Button()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Funeral_Relationship_State = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Funeral_relationship_suburb = New System.Windows.Forms.ComboBox()
        Me.Funeral_Relationship_Postcode = New System.Windows.Forms.TextBox()
        Me.Funeral_Relationship_Street2 = New System.Windows.Forms.TextBox()
        Me.Funeral_Relationship_Street1 = New System.Windows.Forms.TextBox()
        Me.Funeral_Date = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Funeral_Birthdate = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.btn_Funeral_Link = New System.Windows.Forms.Button()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Funeral_Surname = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Funeral_Officiating = New System.Windows.Forms.ComboBox()
        Me.Funeral_Location = New System.Windows.Forms.ComboBox()
        Me.funeral_Given = New System.Windows.Forms.TextBox()
        Me.Comm_Birthplace = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Groom_mother_Country = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Groom_Father_Country = New System.Windows.Forms.TextBox()
        Me.Groom_Conjugal = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Groom_Mother = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Groom_Father = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Groom_Birth_Place = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Radio_Cremated = New System.Windows.Forms.RadioButton()
        Me.Radio_Burial = New System.Windows.Forms.RadioButton()
        Me.Marriage_Tab = New System.Windows.Forms.TabControl()
        Me.Tab_Groom = New System.Windows.Forms.TabPage()
        Me.Tab_Bride = New System.Windows.Forms.TabPage()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Bride_Given = New System.Windows.Forms.TextBox()
        Me.Bride_Mother_country = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Bride_Surname = New System.Windows.Forms.TextBox()
        Me.Bride_Father_Country = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Bride_Conjugal = New System.Windows.Forms.ComboBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Bride_Birthdate = New System.Windows.Forms.TextBox()
        Me.Bride_Mother = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Bride_Birth_Place = New System.Windows.Forms.TextBox()
        Me.Bride_Father = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Marriage_Notes = New System.Windows.Forms.TextBox()
        Me.Comm_Other = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Groom_Other = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Bride_Other = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Funeral_Other = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Funeral_Relationship = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Commitment_suburb = New System.Windows.Forms.ComboBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Bride_mobile = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Bride_Phone = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Bride_Occupation = New System.Windows.Forms.ComboBox()
        Me.btn_Groom_Occupation_build = New System.Windows.Forms.Button()
        Me.Groom_Occupation = New System.Windows.Forms.ComboBox()
        Me.Btn_Bride_Occupation = New System.Windows.Forms.Button()
        Me.Death_Calc = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Groom_Marriage = New System.Windows.Forms.ComboBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Groom_Residenance_Period = New System.Windows.Forms.TextBox()
        Me.Bride_Marriage = New System.Windows.Forms.ComboBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Bride_Residenance_Period = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Bride_State = New System.Windows.Forms.ComboBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Bride_Postcode = New System.Windows.Forms.TextBox()
        Me.Bride_suburb_add = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Bride_Suburb = New System.Windows.Forms.ComboBox()
        Me.Bride_Street2 = New System.Windows.Forms.TextBox()
        Me.Bride_Street1 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Btn_Bride_Link = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Bride_Email = New System.Windows.Forms.TextBox()
        Me.Groom_Mobile = New System.Windows.Forms.TextBox()
        Me.Groom_Email = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Funeral_Interment = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Groom_age = New System.Windows.Forms.Label()
        Me.Bride_Age = New System.Windows.Forms.Label()
        Me.Com_age = New System.Windows.Forms.Label()
        Me.Tab_Notes = New System.Windows.Forms.TabPage()
        Me.Btn_Comm_Add = New System.Windows.Forms.Button()
        Me.Btn_Sponsor_Add = New System.Windows.Forms.Button()
        Me.Btn_Sponsor2_Add = New System.Windows.Forms.Button()
        Me.Btn_Comm_Location = New System.Windows.Forms.Button()
        Me.Btn_Marriage_Location = New System.Windows.Forms.Button()
        Me.Btn_Funeral_Location = New System.Windows.Forms.Button()
        Me.btn_Comm_Officiating = New System.Windows.Forms.Button()
        Me.btn_Marriage_Officating = New System.Windows.Forms.Button()
        Me.btn_Funeral_Officating = New System.Windows.Forms.Button()
        Me.btn_Funeral_Interment_Add = New System.Windows.Forms.Button()
        Me.btn_Funeral_Directors_Add = New System.Windows.Forms.Button()
        Me.Btn_Comm_Break_Link = New System.Windows.Forms.Button()
        Me.Btn_Commitment_Link = New System.Windows.Forms.Button()
        Me.comm_link = New System.Windows.Forms.Label()
        Me.Comm_Family_Link = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Comm_Preffered_Given = New TextBox()
        Me.Label4 = New Label()
        Me.btn_Comm_View_all_Links = New Button()
        Me.Btn_Groom_Break_Link = New Button()
        Me.Groom_Family_Link = New Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpIndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Getting_Started_Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FenviVioManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutFenviVioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Toolbox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Family = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_QuickDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Scribble = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Navigate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.Registry_Main_Tab = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Comm_Surname = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Comittment_Officiating = New System.Windows.Forms.ComboBox()
        Me.Commitment_Location = New System.Windows.Forms.ComboBox()
        Me.Commitment_Type = New System.Windows.Forms.ComboBox()
        Me.Comm_Given = New System.Windows.Forms.TextBox()
        Me.Commitment_date = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Com_Birthdate = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Groom_link = New Label()
        Me.btn_Groom_View_all_Links = New Button()
        Me.Bride_Family_Link = New Label()
        Me.Bride_link = New Label()
        Me.btn_Bride_View_all_Links = New Button()
        Me.Btn_Bride_Break_Link = New Button()
        Me.btn_Funeral_View_all_Links = New Button()
        Me.funeral_Family_Link = New Label()
        Me.Funeral_link = New Label()
        Me.Btn_Funeral_Break_Link = New Button()
        Me.Label84 = New Label()
        Me.Groom_Preffered_Given = New TextBox()
        Me.Label92 = New Label()
        Me.Bride_Preffered_Given = New TextBox()
        Me.Label93 = New Label()
        Me.Funeral_Preffered_Given = New TextBox()
        Me.Comm_title = New ComboBox()
        Me.Label94 = New Label()
        Me.Label96 = New Label()
        Me.Groom_Title = New ComboBox()
        Me.Label95 = New Label()
        Me.Bride_Title = New ComboBox()
        Me.Label97 = New Label()
        Me.Funeral_Title = New ComboBox()
        Me.Label99 = New Label()
        Me.Relative_Title = New ComboBox()
        Me.Label98 = New Label()
        Me.Label100 = New Label()
        Me.Commitment_certificate = New TextBox()
        Me.Label101 = New Label()
        Me.Funeral_Cetificate = New TextBox()
        Me.Label102 = New Label()
        Me.Submission_date = New TextBox()
        Me.ImageList1 = New ImageList(Me.components)
        Me.ToolStripButton_Process = New ToolStripButton()
        Me.ToolStripSeparator3 = New ToolStripSeparator()
        Me.Report_tree = New TreeView()
        Me.Preview_cover = New Panel()
        Me.PictureBox1 = New PictureBox()
        Me.ImageList2 = New ImageList(Me.components)
        Me.ToolStripButton_format = New ToolStripButton()
        Me.Preview_Background = New PictureBox()
        Me.Preview_Report = New PictureBox()
        Me.Label103 = New Label()
        Me.Label104 = New Label()
        Me.Btn_Commitment_Map = New Button()
        Me.Btn_Commitment_Email = New Button()
        Me.Btn_Commitment_SMS = New Button()
        Me.Btn_Groom_Map = New Button()
        Me.Btn_Groom_Email = New Button()
        Me.Btn_Groom_SMS = New Button()
        Me.Btn_Bride_Map = New Button()
        Me.Btn_Bride_Email = New Button()
        Me.Btn_Bride_Sms = New Button()
        Me.Btn_Funeral_Map = New Button()
        Me.Btn_Funeral_Email = New Button()
        Me.Btn_Funeral_Sms = New Button()
        Me.Label106 = New Label()
        Me.Label105 = New Label()
        Me.Btn_Birthdate = New Button()
        Me.Btn_Commit_Date = New Button()
        Me.btn_Groom_Date = New Button()
        Me.Btn_Bride_birth = New Button()
        Me.Btn_Funeral_date = New Button()
        Me.Btn_Funeral_Passed = New Button()
        Me.Btn_Funeral_Birthdate = New Button()
        Me.ToolStripMenuItem4 = New ToolStripMenuItem()
        Me.ToolStripSeparator2 = New ToolStripSeparator()
        Me.ToolStripMenuItem6 = New ToolStripMenuItem()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Preview_Background, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Preview_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Marriage_Tab.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Preview_cover.SuspendLayout()
        Me.SuspendLayout()
        '
        'commitment_postcode
        '
        Me.commitment_postcode.Location = New System.Drawing.Point(12, 60)
        Me.commitment_postcode.Size = New System.Drawing.Size(180, 23)
        Me.commitment_postcode.Name = "commitment_postcode"
        '
        'Comm_street2
        '
        Me.Comm_street2.Location = New System.Drawing.Point(202, 60)
        Me.Comm_street2.Size = New System.Drawing.Size(180, 23)
        Me.Comm_street2.Name = "Comm_street2"
        '
        'Comm_street1
        '
        Me.Comm_street1.Location = New System.Drawing.Point(392, 60)
        Me.Comm_street1.Size = New System.Drawing.Size(180, 23)
        Me.Comm_street1.Name = "Comm_street1"
        '
        'Commitment_state
        '
        Me.Commitment_state.Location = New System.Drawing.Point(582, 60)
        Me.Commitment_state.Size = New System.Drawing.Size(180, 23)
        Me.Commitment_state.Name = "Commitment_state"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 118)
        Me.Label8.Size = New System.Drawing.Size(83, 16)
        Me.Label8.Text = "Total :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label8.Name = "Label8"
        '
        'Commitment_suburb_add
        '
        Me.Commitment_suburb_add.Location = New System.Drawing.Point(12, 92)
        Me.Commitment_suburb_add.Size = New System.Drawing.Size(180, 23)
        Me.Commitment_suburb_add.Text = "Commitment suburb add"
        Me.Commitment_suburb_add.Name = "Commitment_suburb_add"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(95, 128)
        Me.Label18.Size = New System.Drawing.Size(165, 16)
        Me.Label18.Text = "Alternate Email Password"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label18.Name = "Label18"
        '
        'Comm_sponsor2
        '
        Me.Comm_sponsor2.Location = New System.Drawing.Point(202, 92)
        Me.Comm_sponsor2.Size = New System.Drawing.Size(180, 23)
        Me.Comm_sponsor2.Name = "Comm_sponsor2"
        '
        'Sponsor2
        '
        Me.Sponsor2.Location = New System.Drawing.Point(392, 92)
        Me.Sponsor2.Size = New System.Drawing.Size(180, 23)
        Me.Sponsor2.Name = "Sponsor2"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(96, 237)
        Me.Label17.Size = New System.Drawing.Size(165, 16)
        Me.Label17.Text = "Visitation Request Name"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label17.Name = "Label17"
        '
        'Comm_sponsor1
        '
        Me.Comm_sponsor1.Location = New System.Drawing.Point(582, 92)
        Me.Comm_sponsor1.Size = New System.Drawing.Size(180, 23)
        Me.Comm_sponsor1.Name = "Comm_sponsor1"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(75, 216)
        Me.Label16.Size = New System.Drawing.Size(29, 16)
        Me.Label16.Text = "Left"
        Me.Label16.Name = "Label16"
        '
        'Sponsor1
        '
        Me.Sponsor1.Location = New System.Drawing.Point(12, 124)
        Me.Sponsor1.Size = New System.Drawing.Size(180, 23)
        Me.Sponsor1.Name = "Sponsor1"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(-1, 640)
        Me.Label15.Size = New System.Drawing.Size(128, 18)
        Me.Label15.Text = "* = Required Fields"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Name = "Label15"
        '
        'comm_email
        '
        Me.comm_email.Location = New System.Drawing.Point(202, 124)
        Me.comm_email.Size = New System.Drawing.Size(180, 23)
        Me.comm_email.Name = "comm_email"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(41, 54)
        Me.Label14.Size = New System.Drawing.Size(111, 16)
        Me.Label14.Text = "Txt's Available :"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label14.Name = "Label14"
        '
        'Comm_mobile
        '
        Me.Comm_mobile.Location = New System.Drawing.Point(392, 124)
        Me.Comm_mobile.Size = New System.Drawing.Size(180, 23)
        Me.Comm_mobile.Name = "Comm_mobile"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(42, 27)
        Me.Label13.Size = New System.Drawing.Size(110, 16)
        Me.Label13.Text = "Credit Available :"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label13.Name = "Label13"
        '
        'Comm_phone
        '
        Me.Comm_phone.Location = New System.Drawing.Point(582, 124)
        Me.Comm_phone.Size = New System.Drawing.Size(180, 23)
        Me.Comm_phone.Name = "Comm_phone"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(578, 373)
        Me.Label9.Size = New System.Drawing.Size(288, 82)
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Text = "Label9"
        Me.Label9.Name = "Label9"
        '
        'Comm_notes
        '
        Me.Comm_notes.Location = New System.Drawing.Point(12, 156)
        Me.Comm_notes.Size = New System.Drawing.Size(180, 23)
        Me.Comm_notes.Name = "Comm_notes"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(414, 82)
        Me.Label72.Size = New System.Drawing.Size(124, 16)
        Me.Label72.Text = "Post Visitation Note"
        Me.Label72.Name = "Label72"
        '
        'btn_Commitment
        '
        Me.btn_Commitment.Text = "btn Commitment"
        Me.btn_Commitment.Name = "btn_Commitment"
        '
        'btn_Marriage
        '
        Me.btn_Marriage.Text = "btn Marriage"
        Me.btn_Marriage.Name = "btn_Marriage"
        '
        'btn_Funeral
        '
        Me.btn_Funeral.Text = "btn Funeral"
        Me.btn_Funeral.Name = "btn_Funeral"
        '
        'btn_Report
        '
        Me.btn_Report.Text = "btn Report"
        Me.btn_Report.Name = "btn_Report"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'Tool_New
        '
        Me.Tool_New.AutoSize = False
        Me.Tool_New.Size = New System.Drawing.Size(64, 51)
        Me.Tool_New.Text = "&New Book"
        Me.Tool_New.Name = "Tool_New"
        '
        'ToolButton_Save
        '
        Me.ToolButton_Save.Text = "ToolButton Save"
        Me.ToolButton_Save.Name = "ToolButton_Save"
        '
        'Tool_Delete
        '
        Me.Tool_Delete.AutoSize = False
        Me.Tool_Delete.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Delete.Text = "&Delete"
        Me.Tool_Delete.Name = "Tool_Delete"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'Tool_Previous
        '
        Me.Tool_Previous.AutoSize = False
        Me.Tool_Previous.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Previous.Text = "&Previous"
        Me.Tool_Previous.Name = "Tool_Previous"
        '
        'Tool_Find
        '
        Me.Tool_Find.AutoSize = False
        Me.Tool_Find.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Find.Text = "&Find"
        Me.Tool_Find.Name = "Tool_Find"
        '
        'Tool_Next
        '
        Me.Tool_Next.AutoSize = False
        Me.Tool_Next.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Next.Text = "&Next"
        Me.Tool_Next.Name = "Tool_Next"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'TabPage4
        '
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Location = New System.Drawing.Point(273, 81)
        Me.GroupBox1.Size = New System.Drawing.Size(723, 598)
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Name = "GroupBox1"
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(7, 69)
        Me.GroupBox8.Size = New System.Drawing.Size(889, 2)
        Me.GroupBox8.Text = "GroupBox8"
        Me.GroupBox8.Name = "GroupBox8"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(338, 397)
        Me.Label24.Size = New System.Drawing.Size(27, 16)
        Me.Label24.Text = "cm"
        Me.Label24.Name = "Label24"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(51, 351)
        Me.Label25.Size = New System.Drawing.Size(74, 16)
        Me.Label25.Text = "Conclusion"
        Me.Label25.Name = "Label25"
        '
        'Groom_Phone
        '
        Me.Groom_Phone.Location = New System.Drawing.Point(202, 156)
        Me.Groom_Phone.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Phone.Name = "Groom_Phone"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(392, 156)
        Me.Label26.AutoSize = True
        Me.Label26.Text = "Label26"
        Me.Label26.Name = "Label26"
        '
        'Groom_suburb_add
        '
        Me.Groom_suburb_add.Location = New System.Drawing.Point(582, 156)
        Me.Groom_suburb_add.Size = New System.Drawing.Size(180, 23)
        Me.Groom_suburb_add.Text = "Groom suburb add"
        Me.Groom_suburb_add.Name = "Groom_suburb_add"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(12, 188)
        Me.Label27.AutoSize = True
        Me.Label27.Text = "Label27"
        Me.Label27.Name = "Label27"
        '
        'Groom_State
        '
        Me.Groom_State.Location = New System.Drawing.Point(202, 188)
        Me.Groom_State.Size = New System.Drawing.Size(180, 23)
        Me.Groom_State.Name = "Groom_State"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(262, 218)
        Me.Label28.Size = New System.Drawing.Size(200, 16)
        Me.Label28.Text = "Total Amount Received:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label28.Name = "Label28"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(265, 241)
        Me.Label29.Size = New System.Drawing.Size(197, 16)
        Me.Label29.Text = "Average Amount Received:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label29.Name = "Label29"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(238, 267)
        Me.Label30.Size = New System.Drawing.Size(224, 16)
        Me.Label30.Text = "Lowest Non Zero Amount Received:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label30.Name = "Label30"
        '
        'Groom_suburb
        '
        Me.Groom_suburb.Location = New System.Drawing.Point(392, 188)
        Me.Groom_suburb.Size = New System.Drawing.Size(180, 23)
        Me.Groom_suburb.Name = "Groom_suburb"
        '
        'Groom_postcode
        '
        Me.Groom_postcode.Location = New System.Drawing.Point(582, 188)
        Me.Groom_postcode.Size = New System.Drawing.Size(180, 23)
        Me.Groom_postcode.Name = "Groom_postcode"
        '
        'Groom_Street2
        '
        Me.Groom_Street2.Location = New System.Drawing.Point(12, 220)
        Me.Groom_Street2.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Street2.Name = "Groom_Street2"
        '
        'Groom_Street1
        '
        Me.Groom_Street1.Location = New System.Drawing.Point(202, 220)
        Me.Groom_Street1.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Street1.Name = "Groom_Street1"
        '
        'Marriage_date
        '
        Me.Marriage_date.Location = New System.Drawing.Point(392, 220)
        Me.Marriage_date.Size = New System.Drawing.Size(180, 23)
        Me.Marriage_date.Name = "Marriage_date"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(289, 293)
        Me.Label31.Size = New System.Drawing.Size(173, 16)
        Me.Label31.Text = "Highest Amount Received:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label31.Name = "Label31"
        '
        'Groom_Birthdate
        '
        Me.Groom_Birthdate.Location = New System.Drawing.Point(582, 220)
        Me.Groom_Birthdate.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Birthdate.Name = "Groom_Birthdate"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(12, 252)
        Me.Label32.AutoSize = True
        Me.Label32.Text = "Label32"
        Me.Label32.Name = "Label32"
        '
        'btn_Groom_Link
        '
        Me.btn_Groom_Link.Location = New System.Drawing.Point(202, 252)
        Me.btn_Groom_Link.Size = New System.Drawing.Size(180, 23)
        Me.btn_Groom_Link.Text = "btn Groom Link"
        Me.btn_Groom_Link.Name = "btn_Groom_Link"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(392, 252)
        Me.Label33.AutoSize = True
        Me.Label33.Text = "Label33"
        Me.Label33.Name = "Label33"
        '
        'Groom_Surname
        '
        Me.Groom_Surname.Location = New System.Drawing.Point(582, 252)
        Me.Groom_Surname.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Surname.Name = "Groom_Surname"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(8, 29)
        Me.Label34.Size = New System.Drawing.Size(93, 16)
        Me.Label34.Text = "Requested by"
        Me.Label34.Name = "Label34"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(28, 71)
        Me.Label35.Size = New System.Drawing.Size(117, 16)
        Me.Label35.Text = "Officiating Person"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label35.Name = "Label35"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(28, 37)
        Me.Label36.Size = New System.Drawing.Size(117, 16)
        Me.Label36.Text = "Location"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label36.Name = "Label36"
        '
        'Marriage_Officiating
        '
        Me.Marriage_Officiating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Marriage_Officiating.Location = New System.Drawing.Point(12, 284)
        Me.Marriage_Officiating.Size = New System.Drawing.Size(180, 23)
        Me.Marriage_Officiating.Name = "Marriage_Officiating"
        '
        'Marriage_Location
        '
        Me.Marriage_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Marriage_Location.Location = New System.Drawing.Point(202, 284)
        Me.Marriage_Location.Size = New System.Drawing.Size(180, 23)
        Me.Marriage_Location.Name = "Marriage_Location"
        '
        'Groom_Given
        '
        Me.Groom_Given.Location = New System.Drawing.Point(392, 284)
        Me.Groom_Given.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Given.Name = "Groom_Given"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(23, 12)
        Me.Label21.Size = New System.Drawing.Size(190, 18)
        Me.Label21.Text = "Custom Report Page Setup"
        Me.Label21.Name = "Label21"
        '
        'Marriage_Witness2
        '
        Me.Marriage_Witness2.Location = New System.Drawing.Point(582, 284)
        Me.Marriage_Witness2.Size = New System.Drawing.Size(180, 23)
        Me.Marriage_Witness2.Name = "Marriage_Witness2"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(410, 61)
        Me.Label22.Size = New System.Drawing.Size(26, 22)
        Me.Label22.Text = "to"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label22.Name = "Label22"
        '
        'Marriage_Witness1
        '
        Me.Marriage_Witness1.Location = New System.Drawing.Point(12, 316)
        Me.Marriage_Witness1.Size = New System.Drawing.Size(180, 23)
        Me.Marriage_Witness1.Name = "Marriage_Witness1"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(84, 43)
        Me.Label37.Size = New System.Drawing.Size(105, 16)
        Me.Label37.Text = "Year of Analysis"
        Me.Label37.Name = "Label37"
        '
        'Marriage_Cetificate
        '
        Me.Marriage_Cetificate.Location = New System.Drawing.Point(202, 316)
        Me.Marriage_Cetificate.Size = New System.Drawing.Size(180, 23)
        Me.Marriage_Cetificate.Name = "Marriage_Cetificate"
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(392, 316)
        Me.Label60.AutoSize = True
        Me.Label60.Text = "Label60"
        Me.Label60.Name = "Label60"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(451, 462)
        Me.Label59.Size = New System.Drawing.Size(139, 16)
        Me.Label59.Text = "Family Email Address"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label59.Name = "Label59"
        '
        'Funeral_PasseAway_date
        '
        Me.Funeral_PasseAway_date.Location = New System.Drawing.Point(582, 316)
        Me.Funeral_PasseAway_date.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_PasseAway_date.Name = "Funeral_PasseAway_date"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(28, 101)
        Me.Label44.Size = New System.Drawing.Size(117, 16)
        Me.Label44.Text = "Funeral Directors"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label44.Name = "Label44"
        '
        'Directors
        '
        Me.Directors.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Directors.Location = New System.Drawing.Point(151, 98)
        Me.Directors.Size = New System.Drawing.Size(260, 24)
        Me.Directors.Name = "Directors"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(12, 348)
        Me.Label42.AutoSize = True
        Me.Label42.Text = "Label42"
        Me.Label42.Name = "Label42"
        '
        'Funeral_Relationship_Surname
        '
        Me.Funeral_Relationship_Surname.Location = New System.Drawing.Point(202, 348)
        Me.Funeral_Relationship_Surname.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Relationship_Surname.Name = "Funeral_Relationship_Surname"
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(392, 348)
        Me.Label43.AutoSize = True
        Me.Label43.Text = "Label43"
        Me.Label43.Name = "Label43"
        '
        'Funeral_Relationship_Given
        '
        Me.Funeral_Relationship_Given.Location = New System.Drawing.Point(582, 348)
        Me.Funeral_Relationship_Given.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Relationship_Given.Name = "Funeral_Relationship_Given"
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(5, 431)
        Me.GroupBox7.Size = New System.Drawing.Size(283, 3)
        Me.GroupBox7.Text = "GroupBox7"
        Me.GroupBox7.Name = "GroupBox7"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(4, 36)
        Me.Label45.Size = New System.Drawing.Size(84, 16)
        Me.Label45.Text = "File Last Edit"
        Me.Label45.Name = "Label45"
        '
        'Funeral_Notes
        '
        Me.Funeral_Notes.Location = New System.Drawing.Point(12, 380)
        Me.Funeral_Notes.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Notes.Name = "Funeral_Notes"
        '
        'funeral_Relationship_Email
        '
        Me.funeral_Relationship_Email.Location = New System.Drawing.Point(202, 380)
        Me.funeral_Relationship_Email.Size = New System.Drawing.Size(180, 23)
        Me.funeral_Relationship_Email.Name = "funeral_Relationship_Email"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(7, 8)
        Me.Label46.Size = New System.Drawing.Size(81, 16)
        Me.Label46.Text = "File Created"
        Me.Label46.Name = "Label46"
        '
        'Funeral_Relationship_Mobile
        '
        Me.Funeral_Relationship_Mobile.Location = New System.Drawing.Point(392, 380)
        Me.Funeral_Relationship_Mobile.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Relationship_Mobile.Name = "Funeral_Relationship_Mobile"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(582, 380)
        Me.Label47.AutoSize = True
        Me.Label47.Text = "Label47"
        Me.Label47.Name = "Label47"
        '
        'Funeral_Relationship_Phone
        '
        Me.Funeral_Relationship_Phone.Location = New System.Drawing.Point(12, 412)
        Me.Funeral_Relationship_Phone.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Relationship_Phone.Name = "Funeral_Relationship_Phone"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(202, 412)
        Me.Label48.AutoSize = True
        Me.Label48.Text = "Label48"
        Me.Label48.Name = "Label48"
        '
        'Funeral_suburb_add
        '
        Me.Funeral_suburb_add.Location = New System.Drawing.Point(392, 412)
        Me.Funeral_suburb_add.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_suburb_add.Text = "Funeral suburb add"
        Me.Funeral_suburb_add.Name = "Funeral_suburb_add"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(582, 412)
        Me.Label49.AutoSize = True
        Me.Label49.Text = "Label49"
        Me.Label49.Name = "Label49"
        '
        'Funeral_Relationship_State
        '
        Me.Funeral_Relationship_State.Location = New System.Drawing.Point(12, 444)
        Me.Funeral_Relationship_State.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Relationship_State.Name = "Funeral_Relationship_State"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(231, 17)
        Me.Label50.Size = New System.Drawing.Size(269, 20)
        Me.Label50.Text = "Pastoral Care last backup was created on..."
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label50.Name = "Label50"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(202, 444)
        Me.Label51.AutoSize = True
        Me.Label51.Text = "Label51"
        Me.Label51.Name = "Label51"
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(392, 444)
        Me.Label52.AutoSize = True
        Me.Label52.Text = "Label52"
        Me.Label52.Name = "Label52"
        '
        'Funeral_relationship_suburb
        '
        Me.Funeral_relationship_suburb.Location = New System.Drawing.Point(582, 444)
        Me.Funeral_relationship_suburb.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_relationship_suburb.Name = "Funeral_relationship_suburb"
        '
        'Funeral_Relationship_Postcode
        '
        Me.Funeral_Relationship_Postcode.Location = New System.Drawing.Point(12, 476)
        Me.Funeral_Relationship_Postcode.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Relationship_Postcode.Name = "Funeral_Relationship_Postcode"
        '
        'Funeral_Relationship_Street2
        '
        Me.Funeral_Relationship_Street2.Location = New System.Drawing.Point(202, 476)
        Me.Funeral_Relationship_Street2.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Relationship_Street2.Name = "Funeral_Relationship_Street2"
        '
        'Funeral_Relationship_Street1
        '
        Me.Funeral_Relationship_Street1.Location = New System.Drawing.Point(392, 476)
        Me.Funeral_Relationship_Street1.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Relationship_Street1.Name = "Funeral_Relationship_Street1"
        '
        'Funeral_Date
        '
        Me.Funeral_Date.Location = New System.Drawing.Point(582, 476)
        Me.Funeral_Date.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Date.Name = "Funeral_Date"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(8, 82)
        Me.Label53.Size = New System.Drawing.Size(118, 16)
        Me.Label53.Text = "Pre Visitation Note"
        Me.Label53.Name = "Label53"
        '
        'Funeral_Birthdate
        '
        Me.Funeral_Birthdate.Location = New System.Drawing.Point(12, 508)
        Me.Funeral_Birthdate.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Birthdate.Name = "Funeral_Birthdate"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(87, 384)
        Me.Label54.Size = New System.Drawing.Size(136, 15)
        Me.Label54.Text = "Residential Address"
        Me.Label54.Name = "Label54"
        '
        'btn_Funeral_Link
        '
        Me.btn_Funeral_Link.Location = New System.Drawing.Point(202, 508)
        Me.btn_Funeral_Link.Size = New System.Drawing.Size(180, 23)
        Me.btn_Funeral_Link.Text = "btn Funeral Link"
        Me.btn_Funeral_Link.Name = "btn_Funeral_Link"
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(199, 494)
        Me.Label55.Size = New System.Drawing.Size(35, 21)
        Me.Label55.Text = "Map"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label55.Name = "Label55"
        '
        'Funeral_Surname
        '
        Me.Funeral_Surname.Location = New System.Drawing.Point(392, 508)
        Me.Funeral_Surname.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Surname.Name = "Funeral_Surname"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(292, 493)
        Me.Label56.Size = New System.Drawing.Size(39, 21)
        Me.Label56.Text = "Ref"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label56.Name = "Label56"
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(6, 553)
        Me.Label57.Size = New System.Drawing.Size(79, 21)
        Me.Label57.Text = "Country"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label57.Name = "Label57"
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(12, 6)
        Me.Label58.Size = New System.Drawing.Size(261, 16)
        Me.Label58.Text = "For Commitments 'Previous && 'Next' buttons"
        Me.Label58.Name = "Label58"
        '
        'Funeral_Officiating
        '
        Me.Funeral_Officiating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Funeral_Officiating.Location = New System.Drawing.Point(582, 508)
        Me.Funeral_Officiating.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Officiating.Name = "Funeral_Officiating"
        '
        'Funeral_Location
        '
        Me.Funeral_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Funeral_Location.Location = New System.Drawing.Point(12, 540)
        Me.Funeral_Location.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Location.Name = "Funeral_Location"
        '
        'funeral_Given
        '
        Me.funeral_Given.Location = New System.Drawing.Point(202, 540)
        Me.funeral_Given.Size = New System.Drawing.Size(180, 23)
        Me.funeral_Given.Name = "funeral_Given"
        '
        'Comm_Birthplace
        '
        Me.Comm_Birthplace.Location = New System.Drawing.Point(392, 540)
        Me.Comm_Birthplace.Size = New System.Drawing.Size(180, 23)
        Me.Comm_Birthplace.Name = "Comm_Birthplace"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(582, 540)
        Me.Label40.AutoSize = True
        Me.Label40.Text = "Label40"
        Me.Label40.Name = "Label40"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 20)
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Label6"
        Me.Label6.Name = "Label6"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(12, 572)
        Me.Label66.AutoSize = True
        Me.Label66.Text = "Label66"
        Me.Label66.Name = "Label66"
        '
        'Groom_mother_Country
        '
        Me.Groom_mother_Country.Location = New System.Drawing.Point(202, 572)
        Me.Groom_mother_Country.Size = New System.Drawing.Size(180, 23)
        Me.Groom_mother_Country.Name = "Groom_mother_Country"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(498, 434)
        Me.Label65.Size = New System.Drawing.Size(92, 16)
        Me.Label65.Text = "Family Mobile"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label65.Name = "Label65"
        '
        'Groom_Father_Country
        '
        Me.Groom_Father_Country.Location = New System.Drawing.Point(392, 572)
        Me.Groom_Father_Country.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Father_Country.Name = "Groom_Father_Country"
        '
        'Groom_Conjugal
        '
        Me.Groom_Conjugal.Location = New System.Drawing.Point(582, 572)
        Me.Groom_Conjugal.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Conjugal.Name = "Groom_Conjugal"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(12, 604)
        Me.Label64.AutoSize = True
        Me.Label64.Text = "Label64"
        Me.Label64.Name = "Label64"
        '
        'Groom_Mother
        '
        Me.Groom_Mother.Location = New System.Drawing.Point(202, 604)
        Me.Groom_Mother.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Mother.Name = "Groom_Mother"
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(392, 604)
        Me.Label63.AutoSize = True
        Me.Label63.Text = "Label63"
        Me.Label63.Name = "Label63"
        '
        'Groom_Father
        '
        Me.Groom_Father.Location = New System.Drawing.Point(582, 604)
        Me.Groom_Father.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Father.Name = "Groom_Father"
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(12, 636)
        Me.Label62.AutoSize = True
        Me.Label62.Text = "Label62"
        Me.Label62.Name = "Label62"
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(202, 636)
        Me.Label61.AutoSize = True
        Me.Label61.Text = "Label61"
        Me.Label61.Name = "Label61"
        '
        'Groom_Birth_Place
        '
        Me.Groom_Birth_Place.Location = New System.Drawing.Point(392, 636)
        Me.Groom_Birth_Place.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Birth_Place.Name = "Groom_Birth_Place"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(582, 636)
        Me.Label41.AutoSize = True
        Me.Label41.Text = "Label41"
        Me.Label41.Name = "Label41"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(228, 397)
        Me.Label23.Size = New System.Drawing.Size(43, 16)
        Me.Label23.Text = "Gutter"
        Me.Label23.Name = "Label23"
        '
        'Radio_Cremated
        '
        Me.Radio_Cremated.Location = New System.Drawing.Point(12, 668)
        Me.Radio_Cremated.AutoSize = True
        Me.Radio_Cremated.Text = "Radio Cremated"
        Me.Radio_Cremated.Name = "Radio_Cremated"
        '
        'Radio_Burial
        '
        Me.Radio_Burial.Location = New System.Drawing.Point(202, 668)
        Me.Radio_Burial.AutoSize = True
        Me.Radio_Burial.Text = "Radio Burial"
        Me.Radio_Burial.Name = "Radio_Burial"
        '
        'Marriage_Tab
        '
        Me.Marriage_Tab.Controls.Add(Me.TabPage4)
        Me.Marriage_Tab.Controls.Add(Me.Tab_Groom)
        Me.Marriage_Tab.Controls.Add(Me.Tab_Bride)
        Me.Marriage_Tab.Controls.Add(Me.Tab_Notes)
        Me.Marriage_Tab.Controls.Add(Me.TabPage1)
        Me.Marriage_Tab.Controls.Add(Me.TabPage2)
        Me.Marriage_Tab.Controls.Add(Me.TabPage3)
        Me.Marriage_Tab.Location = New System.Drawing.Point(392, 668)
        Me.Marriage_Tab.Size = New System.Drawing.Size(180, 150)
        Me.Marriage_Tab.Name = "Marriage_Tab"
        '
        'Tab_Groom
        '
        Me.Tab_Groom.Text = "Tab Groom"
        Me.Tab_Groom.Name = "Tab_Groom"
        Me.Tab_Groom.UseVisualStyleBackColor = True
        '
        'Tab_Bride
        '
        Me.Tab_Bride.Text = "Tab Bride"
        Me.Tab_Bride.Name = "Tab_Bride"
        Me.Tab_Bride.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(338, 308)
        Me.Label20.Size = New System.Drawing.Size(27, 16)
        Me.Label20.Text = "cm"
        Me.Label20.Name = "Label20"
        '
        'Bride_Given
        '
        Me.Bride_Given.Location = New System.Drawing.Point(582, 668)
        Me.Bride_Given.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Given.Name = "Bride_Given"
        '
        'Bride_Mother_country
        '
        Me.Bride_Mother_country.Location = New System.Drawing.Point(12, 700)
        Me.Bride_Mother_country.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Mother_country.Name = "Bride_Mother_country"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(202, 700)
        Me.Label67.AutoSize = True
        Me.Label67.Text = "Label67"
        Me.Label67.Name = "Label67"
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(392, 700)
        Me.Label68.AutoSize = True
        Me.Label68.Text = "Label68"
        Me.Label68.Name = "Label68"
        '
        'Bride_Surname
        '
        Me.Bride_Surname.Location = New System.Drawing.Point(582, 700)
        Me.Bride_Surname.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Surname.Name = "Bride_Surname"
        '
        'Bride_Father_Country
        '
        Me.Bride_Father_Country.Location = New System.Drawing.Point(12, 732)
        Me.Bride_Father_Country.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Father_Country.Name = "Bride_Father_Country"
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(202, 732)
        Me.Label69.AutoSize = True
        Me.Label69.Text = "Label69"
        Me.Label69.Name = "Label69"
        '
        'Bride_Conjugal
        '
        Me.Bride_Conjugal.Location = New System.Drawing.Point(392, 732)
        Me.Bride_Conjugal.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Conjugal.Name = "Bride_Conjugal"
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(582, 732)
        Me.Label70.AutoSize = True
        Me.Label70.Text = "Label70"
        Me.Label70.Name = "Label70"
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(12, 764)
        Me.Label71.AutoSize = True
        Me.Label71.Text = "Label71"
        Me.Label71.Name = "Label71"
        '
        'Bride_Birthdate
        '
        Me.Bride_Birthdate.Location = New System.Drawing.Point(202, 764)
        Me.Bride_Birthdate.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Birthdate.Name = "Bride_Birthdate"
        '
        'Bride_Mother
        '
        Me.Bride_Mother.Location = New System.Drawing.Point(392, 764)
        Me.Bride_Mother.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Mother.Name = "Bride_Mother"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(37, 65)
        Me.Label73.Size = New System.Drawing.Size(186, 16)
        Me.Label73.Text = "Visitation Target for each year"
        Me.Label73.Name = "Label73"
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(582, 764)
        Me.Label74.AutoSize = True
        Me.Label74.Text = "Label74"
        Me.Label74.Name = "Label74"
        '
        'Bride_Birth_Place
        '
        Me.Bride_Birth_Place.Location = New System.Drawing.Point(12, 796)
        Me.Bride_Birth_Place.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Birth_Place.Name = "Bride_Birth_Place"
        '
        'Bride_Father
        '
        Me.Bride_Father.Location = New System.Drawing.Point(202, 796)
        Me.Bride_Father.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Father.Name = "Bride_Father"
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(392, 796)
        Me.Label75.AutoSize = True
        Me.Label75.Text = "Label75"
        Me.Label75.Name = "Label75"
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(582, 796)
        Me.Label76.AutoSize = True
        Me.Label76.Text = "Label76"
        Me.Label76.Name = "Label76"
        '
        'Marriage_Notes
        '
        Me.Marriage_Notes.Location = New System.Drawing.Point(12, 828)
        Me.Marriage_Notes.Size = New System.Drawing.Size(180, 23)
        Me.Marriage_Notes.Name = "Marriage_Notes"
        '
        'Comm_Other
        '
        Me.Comm_Other.Location = New System.Drawing.Point(202, 828)
        Me.Comm_Other.Size = New System.Drawing.Size(180, 23)
        Me.Comm_Other.Name = "Comm_Other"
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(392, 828)
        Me.Label78.AutoSize = True
        Me.Label78.Text = "Label78"
        Me.Label78.Name = "Label78"
        '
        'Groom_Other
        '
        Me.Groom_Other.Location = New System.Drawing.Point(582, 828)
        Me.Groom_Other.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Other.Name = "Groom_Other"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(12, 860)
        Me.Label39.AutoSize = True
        Me.Label39.Text = "Label39"
        Me.Label39.Name = "Label39"
        '
        'Bride_Other
        '
        Me.Bride_Other.Location = New System.Drawing.Point(202, 860)
        Me.Bride_Other.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Other.Name = "Bride_Other"
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(392, 860)
        Me.Label77.AutoSize = True
        Me.Label77.Text = "Label77"
        Me.Label77.Name = "Label77"
        '
        'Funeral_Other
        '
        Me.Funeral_Other.Location = New System.Drawing.Point(582, 860)
        Me.Funeral_Other.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Other.Name = "Funeral_Other"
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(12, 892)
        Me.Label79.AutoSize = True
        Me.Label79.Text = "Label79"
        Me.Label79.Name = "Label79"
        '
        'Funeral_Relationship
        '
        Me.Funeral_Relationship.Location = New System.Drawing.Point(202, 892)
        Me.Funeral_Relationship.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Relationship.Name = "Funeral_Relationship"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(13, 42)
        Me.Label38.Size = New System.Drawing.Size(114, 16)
        Me.Label38.Text = "Available Teams "
        Me.Label38.Name = "Label38"
        '
        'Commitment_suburb
        '
        Me.Commitment_suburb.Location = New System.Drawing.Point(392, 892)
        Me.Commitment_suburb.Size = New System.Drawing.Size(180, 23)
        Me.Commitment_suburb.Name = "Commitment_suburb"
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(582, 892)
        Me.Label80.AutoSize = True
        Me.Label80.Text = "Label80"
        Me.Label80.Name = "Label80"
        '
        'Bride_mobile
        '
        Me.Bride_mobile.Location = New System.Drawing.Point(12, 924)
        Me.Bride_mobile.Size = New System.Drawing.Size(180, 23)
        Me.Bride_mobile.Name = "Bride_mobile"
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(202, 924)
        Me.Label81.AutoSize = True
        Me.Label81.Text = "Label81"
        Me.Label81.Name = "Label81"
        '
        'Bride_Phone
        '
        Me.Bride_Phone.Location = New System.Drawing.Point(392, 924)
        Me.Bride_Phone.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Phone.Name = "Bride_Phone"
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(582, 924)
        Me.Label82.AutoSize = True
        Me.Label82.Text = "Label82"
        Me.Label82.Name = "Label82"
        '
        'Bride_Occupation
        '
        Me.Bride_Occupation.Location = New System.Drawing.Point(12, 956)
        Me.Bride_Occupation.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Occupation.Name = "Bride_Occupation"
        '
        'btn_Groom_Occupation_build
        '
        Me.btn_Groom_Occupation_build.Location = New System.Drawing.Point(202, 956)
        Me.btn_Groom_Occupation_build.Size = New System.Drawing.Size(180, 23)
        Me.btn_Groom_Occupation_build.Text = "btn Groom Occupation build"
        Me.btn_Groom_Occupation_build.Name = "btn_Groom_Occupation_build"
        '
        'Groom_Occupation
        '
        Me.Groom_Occupation.Location = New System.Drawing.Point(392, 956)
        Me.Groom_Occupation.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Occupation.Name = "Groom_Occupation"
        '
        'Btn_Bride_Occupation
        '
        Me.Btn_Bride_Occupation.Location = New System.Drawing.Point(582, 956)
        Me.Btn_Bride_Occupation.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Bride_Occupation.Text = "Btn Bride Occupation"
        Me.Btn_Bride_Occupation.Name = "Btn_Bride_Occupation"
        '
        'Death_Calc
        '
        Me.Death_Calc.Location = New System.Drawing.Point(12, 988)
        Me.Death_Calc.AutoSize = True
        Me.Death_Calc.Text = "Death Calc"
        Me.Death_Calc.Name = "Death_Calc"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(79, 243)
        Me.GroupBox3.Size = New System.Drawing.Size(319, 52)
        Me.GroupBox3.Text = "Smsglobal Status"
        Me.GroupBox3.Name = "GroupBox3"
        '
        'Groom_Marriage
        '
        Me.Groom_Marriage.Location = New System.Drawing.Point(202, 988)
        Me.Groom_Marriage.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Marriage.Name = "Groom_Marriage"
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(392, 988)
        Me.Label90.AutoSize = True
        Me.Label90.Text = "Label90"
        Me.Label90.Name = "Label90"
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(582, 988)
        Me.Label89.AutoSize = True
        Me.Label89.Text = "Label89"
        Me.Label89.Name = "Label89"
        '
        'Groom_Residenance_Period
        '
        Me.Groom_Residenance_Period.Location = New System.Drawing.Point(12, 1020)
        Me.Groom_Residenance_Period.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Residenance_Period.Name = "Groom_Residenance_Period"
        '
        'Bride_Marriage
        '
        Me.Bride_Marriage.Location = New System.Drawing.Point(202, 1020)
        Me.Bride_Marriage.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Marriage.Name = "Bride_Marriage"
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(392, 1020)
        Me.Label91.AutoSize = True
        Me.Label91.Text = "Label91"
        Me.Label91.Name = "Label91"
        '
        'Bride_Residenance_Period
        '
        Me.Bride_Residenance_Period.Location = New System.Drawing.Point(582, 1020)
        Me.Bride_Residenance_Period.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Residenance_Period.Name = "Bride_Residenance_Period"
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(12, 1052)
        Me.Label88.AutoSize = True
        Me.Label88.Text = "Label88"
        Me.Label88.Name = "Label88"
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(202, 1052)
        Me.Label86.AutoSize = True
        Me.Label86.Text = "Label86"
        Me.Label86.Name = "Label86"
        '
        'Bride_State
        '
        Me.Bride_State.Location = New System.Drawing.Point(392, 1052)
        Me.Bride_State.Size = New System.Drawing.Size(180, 23)
        Me.Bride_State.Name = "Bride_State"
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(582, 1052)
        Me.Label87.AutoSize = True
        Me.Label87.Text = "Label87"
        Me.Label87.Name = "Label87"
        '
        'Bride_Postcode
        '
        Me.Bride_Postcode.Location = New System.Drawing.Point(12, 1084)
        Me.Bride_Postcode.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Postcode.Name = "Bride_Postcode"
        '
        'Bride_suburb_add
        '
        Me.Bride_suburb_add.Location = New System.Drawing.Point(202, 1084)
        Me.Bride_suburb_add.Size = New System.Drawing.Size(180, 23)
        Me.Bride_suburb_add.Text = "Bride suburb add"
        Me.Bride_suburb_add.Name = "Bride_suburb_add"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(213, 308)
        Me.Label19.Size = New System.Drawing.Size(58, 16)
        Me.Label19.Text = "Spacing"
        Me.Label19.Name = "Label19"
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(392, 1084)
        Me.Label85.AutoSize = True
        Me.Label85.Text = "Label85"
        Me.Label85.Name = "Label85"
        '
        'Bride_Suburb
        '
        Me.Bride_Suburb.Location = New System.Drawing.Point(582, 1084)
        Me.Bride_Suburb.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Suburb.Name = "Bride_Suburb"
        '
        'Bride_Street2
        '
        Me.Bride_Street2.Location = New System.Drawing.Point(12, 1116)
        Me.Bride_Street2.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Street2.Name = "Bride_Street2"
        '
        'Bride_Street1
        '
        Me.Bride_Street1.Location = New System.Drawing.Point(202, 1116)
        Me.Bride_Street1.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Street1.Name = "Bride_Street1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(7, 504)
        Me.GroupBox2.Size = New System.Drawing.Size(889, 2)
        Me.GroupBox2.Text = "GroupBox2"
        Me.GroupBox2.Name = "GroupBox2"
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(19, 628)
        Me.GroupBox6.Size = New System.Drawing.Size(898, 2)
        Me.GroupBox6.Text = "GroupBox6"
        Me.GroupBox6.Name = "GroupBox6"
        '
        'Btn_Bride_Link
        '
        Me.Btn_Bride_Link.Location = New System.Drawing.Point(392, 1116)
        Me.Btn_Bride_Link.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Bride_Link.Text = "Btn Bride Link"
        Me.Btn_Bride_Link.Name = "Btn_Bride_Link"
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(5, 308)
        Me.GroupBox5.Size = New System.Drawing.Size(283, 3)
        Me.GroupBox5.Text = "GroupBox5"
        Me.GroupBox5.Name = "GroupBox5"
        '
        'Bride_Email
        '
        Me.Bride_Email.Location = New System.Drawing.Point(582, 1116)
        Me.Bride_Email.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Email.Name = "Bride_Email"
        '
        'Groom_Mobile
        '
        Me.Groom_Mobile.Location = New System.Drawing.Point(12, 1148)
        Me.Groom_Mobile.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Mobile.Name = "Groom_Mobile"
        '
        'Groom_Email
        '
        Me.Groom_Email.Location = New System.Drawing.Point(202, 1148)
        Me.Groom_Email.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Email.Name = "Groom_Email"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Location = New System.Drawing.Point(510, 243)
        Me.GroupBox4.Size = New System.Drawing.Size(421, 108)
        Me.GroupBox4.Text = "Account Details"
        Me.GroupBox4.Name = "GroupBox4"
        '
        'Funeral_Interment
        '
        Me.Funeral_Interment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Funeral_Interment.Location = New System.Drawing.Point(392, 1148)
        Me.Funeral_Interment.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Interment.Name = "Funeral_Interment"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label72)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Location = New System.Drawing.Point(580, 435)
        Me.Panel1.Size = New System.Drawing.Size(215, 72)
        Me.Panel1.Name = "Panel1"
        '
        'Groom_age
        '
        Me.Groom_age.Location = New System.Drawing.Point(582, 1148)
        Me.Groom_age.AutoSize = True
        Me.Groom_age.Text = "Groom age"
        Me.Groom_age.Name = "Groom_age"
        '
        'Bride_Age
        '
        Me.Bride_Age.Location = New System.Drawing.Point(12, 1180)
        Me.Bride_Age.AutoSize = True
        Me.Bride_Age.Text = "Bride Age"
        Me.Bride_Age.Name = "Bride_Age"
        '
        'Com_age
        '
        Me.Com_age.Location = New System.Drawing.Point(202, 1180)
        Me.Com_age.AutoSize = True
        Me.Com_age.Text = "Com age"
        Me.Com_age.Name = "Com_age"
        '
        'Tab_Notes
        '
        Me.Tab_Notes.Text = "Tab Notes"
        Me.Tab_Notes.Name = "Tab_Notes"
        Me.Tab_Notes.UseVisualStyleBackColor = True
        '
        'Btn_Comm_Add
        '
        Me.Btn_Comm_Add.Location = New System.Drawing.Point(392, 1180)
        Me.Btn_Comm_Add.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Comm_Add.Text = "Btn Comm Add"
        Me.Btn_Comm_Add.Name = "Btn_Comm_Add"
        '
        'Btn_Sponsor_Add
        '
        Me.Btn_Sponsor_Add.Location = New System.Drawing.Point(582, 1180)
        Me.Btn_Sponsor_Add.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Sponsor_Add.Text = "Btn Sponsor Add"
        Me.Btn_Sponsor_Add.Name = "Btn_Sponsor_Add"
        '
        'Btn_Sponsor2_Add
        '
        Me.Btn_Sponsor2_Add.Location = New System.Drawing.Point(12, 1212)
        Me.Btn_Sponsor2_Add.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Sponsor2_Add.Text = "Btn Sponsor2 Add"
        Me.Btn_Sponsor2_Add.Name = "Btn_Sponsor2_Add"
        '
        'Btn_Comm_Location
        '
        Me.Btn_Comm_Location.Location = New System.Drawing.Point(202, 1212)
        Me.Btn_Comm_Location.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Comm_Location.Text = "Btn Comm Location"
        Me.Btn_Comm_Location.Name = "Btn_Comm_Location"
        '
        'Btn_Marriage_Location
        '
        Me.Btn_Marriage_Location.Location = New System.Drawing.Point(392, 1212)
        Me.Btn_Marriage_Location.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Marriage_Location.Text = "Btn Marriage Location"
        Me.Btn_Marriage_Location.Name = "Btn_Marriage_Location"
        '
        'Btn_Funeral_Location
        '
        Me.Btn_Funeral_Location.Location = New System.Drawing.Point(582, 1212)
        Me.Btn_Funeral_Location.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Funeral_Location.Text = "Btn Funeral Location"
        Me.Btn_Funeral_Location.Name = "Btn_Funeral_Location"
        '
        'btn_Comm_Officiating
        '
        Me.btn_Comm_Officiating.Location = New System.Drawing.Point(12, 1244)
        Me.btn_Comm_Officiating.Size = New System.Drawing.Size(180, 23)
        Me.btn_Comm_Officiating.Text = "btn Comm Officiating"
        Me.btn_Comm_Officiating.Name = "btn_Comm_Officiating"
        '
        'btn_Marriage_Officating
        '
        Me.btn_Marriage_Officating.Location = New System.Drawing.Point(202, 1244)
        Me.btn_Marriage_Officating.Size = New System.Drawing.Size(180, 23)
        Me.btn_Marriage_Officating.Text = "btn Marriage Officating"
        Me.btn_Marriage_Officating.Name = "btn_Marriage_Officating"
        '
        'btn_Funeral_Officating
        '
        Me.btn_Funeral_Officating.Location = New System.Drawing.Point(392, 1244)
        Me.btn_Funeral_Officating.Size = New System.Drawing.Size(180, 23)
        Me.btn_Funeral_Officating.Text = "btn Funeral Officating"
        Me.btn_Funeral_Officating.Name = "btn_Funeral_Officating"
        '
        'btn_Funeral_Interment_Add
        '
        Me.btn_Funeral_Interment_Add.Location = New System.Drawing.Point(582, 1244)
        Me.btn_Funeral_Interment_Add.Size = New System.Drawing.Size(180, 23)
        Me.btn_Funeral_Interment_Add.Text = "btn Funeral Interment Add"
        Me.btn_Funeral_Interment_Add.Name = "btn_Funeral_Interment_Add"
        '
        'btn_Funeral_Directors_Add
        '
        Me.btn_Funeral_Directors_Add.Location = New System.Drawing.Point(12, 1276)
        Me.btn_Funeral_Directors_Add.Size = New System.Drawing.Size(180, 23)
        Me.btn_Funeral_Directors_Add.Text = "btn Funeral Directors Add"
        Me.btn_Funeral_Directors_Add.Name = "btn_Funeral_Directors_Add"
        '
        'Btn_Comm_Break_Link
        '
        Me.Btn_Comm_Break_Link.Location = New System.Drawing.Point(202, 1276)
        Me.Btn_Comm_Break_Link.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Comm_Break_Link.Text = "Btn Comm Break Link"
        Me.Btn_Comm_Break_Link.Name = "Btn_Comm_Break_Link"
        '
        'Btn_Commitment_Link
        '
        Me.Btn_Commitment_Link.Location = New System.Drawing.Point(392, 1276)
        Me.Btn_Commitment_Link.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Commitment_Link.Text = "Btn Commitment Link"
        Me.Btn_Commitment_Link.Name = "Btn_Commitment_Link"
        '
        'comm_link
        '
        Me.comm_link.Location = New System.Drawing.Point(582, 1276)
        Me.comm_link.AutoSize = True
        Me.comm_link.Text = "comm link"
        Me.comm_link.Name = "comm_link"
        '
        'Comm_Family_Link
        '
        Me.Comm_Family_Link.Location = New System.Drawing.Point(12, 1308)
        Me.Comm_Family_Link.AutoSize = True
        Me.Comm_Family_Link.Text = "Comm Family Link"
        Me.Comm_Family_Link.Name = "Comm_Family_Link"
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(202, 1308)
        Me.Label83.AutoSize = True
        Me.Label83.Text = "Label83"
        Me.Label83.Name = "Label83"
        '
        'Comm_Preffered_Given
        '
        Me.Comm_Preffered_Given.Location = New System.Drawing.Point(392, 1308)
        Me.Comm_Preffered_Given.Size = New System.Drawing.Size(180, 23)
        Me.Comm_Preffered_Given.Name = "Comm_Preffered_Given"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(367, 568)
        Me.Label4.Size = New System.Drawing.Size(132, 20)
        Me.Label4.Text = "Average Age ="
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Name = "Label4"
        '
        'btn_Comm_View_all_Links
        '
        Me.btn_Comm_View_all_Links.Location = New System.Drawing.Point(582, 1308)
        Me.btn_Comm_View_all_Links.Size = New System.Drawing.Size(180, 23)
        Me.btn_Comm_View_all_Links.Text = "btn Comm View all Links"
        Me.btn_Comm_View_all_Links.Name = "btn_Comm_View_all_Links"
        '
        'Btn_Groom_Break_Link
        '
        Me.Btn_Groom_Break_Link.Location = New System.Drawing.Point(12, 1340)
        Me.Btn_Groom_Break_Link.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Groom_Break_Link.Text = "Btn Groom Break Link"
        Me.Btn_Groom_Break_Link.Name = "Btn_Groom_Break_Link"
        '
        'Groom_Family_Link
        '
        Me.Groom_Family_Link.Location = New System.Drawing.Point(202, 1340)
        Me.Groom_Family_Link.AutoSize = True
        Me.Groom_Family_Link.Text = "Groom Family Link"
        Me.Groom_Family_Link.Name = "Groom_Family_Link"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpContentsToolStripMenuItem, Me.HelpIndexToolStripMenuItem, Me.Getting_Started_Menu, Me.FenviVioManualToolStripMenuItem, Me.ToolStripSeparator13, Me.AboutFenviVioToolStripMenuItem, Me.ToolStripSeparator3})
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutToolStripMenuItem.Text = "Help Context"
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        '
        'HelpContentsToolStripMenuItem
        '
        Me.HelpContentsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HelpContentsToolStripMenuItem.Text = "Help Contents"
        Me.HelpContentsToolStripMenuItem.Name = "HelpContentsToolStripMenuItem"
        '
        'HelpIndexToolStripMenuItem
        '
        Me.HelpIndexToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HelpIndexToolStripMenuItem.Text = "Help Index"
        Me.HelpIndexToolStripMenuItem.Name = "HelpIndexToolStripMenuItem"
        '
        'Getting_Started_Menu
        '
        Me.Getting_Started_Menu.Size = New System.Drawing.Size(203, 22)
        Me.Getting_Started_Menu.Text = "Getting Started"
        Me.Getting_Started_Menu.Name = "Getting_Started_Menu"
        '
        'FenviVioManualToolStripMenuItem
        '
        Me.FenviVioManualToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.FenviVioManualToolStripMenuItem.Text = "Pastoral Care User Guide"
        Me.FenviVioManualToolStripMenuItem.Name = "FenviVioManualToolStripMenuItem"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        '
        'AboutFenviVioToolStripMenuItem
        '
        Me.AboutFenviVioToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutFenviVioToolStripMenuItem.Text = "About Pastoral Care..."
        Me.AboutFenviVioToolStripMenuItem.Name = "AboutFenviVioToolStripMenuItem"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_Commitment, Me.btn_Marriage, Me.btn_Funeral, Me.btn_Report, Me.ToolStripSeparator1, Me.Tool_New, Me.ToolButton_Save, Me.Tool_Delete, Me.ToolStripSeparator4, Me.Tool_Previous, Me.Tool_Find, Me.Tool_Next, Me.ToolStripSeparator6, Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help, Me.ToolStripButton_Process, Me.ToolStripButton_format})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.Text = "ToolStripButton Close"
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ToolStripDropDownButton_Toolbox
        '
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator9, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Manual, Me.ToolStripSeparator12, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit, Me.ToolStripMenuItem4, Me.ToolStripSeparator2, Me.ToolStripMenuItem6})
        Me.ToolStripDropDownButton_Toolbox.AutoSize = False
        Me.ToolStripDropDownButton_Toolbox.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton_Toolbox.Text = "Tool&Box"
        Me.ToolStripDropDownButton_Toolbox.Name = "ToolStripDropDownButton_Toolbox"
        '
        'ToolStripMenuItem_Family
        '
        Me.ToolStripMenuItem_Family.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Family.Text = "Family "
        Me.ToolStripMenuItem_Family.Name = "ToolStripMenuItem_Family"
        '
        'ToolStripMenuItem_Groups
        '
        Me.ToolStripMenuItem_Groups.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Groups.Text = "Groups"
        Me.ToolStripMenuItem_Groups.Name = "ToolStripMenuItem_Groups"
        '
        'ToolStripMenuItem_QuickDate
        '
        Me.ToolStripMenuItem_QuickDate.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_QuickDate.Text = "Quick Date"
        Me.ToolStripMenuItem_QuickDate.Name = "ToolStripMenuItem_QuickDate"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'ToolStripMenuItem_Scribble
        '
        Me.ToolStripMenuItem_Scribble.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Scribble.Text = "Scribble Pad"
        Me.ToolStripMenuItem_Scribble.Name = "ToolStripMenuItem_Scribble"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'ToolStripMenuItem_Manual
        '
        Me.ToolStripMenuItem_Manual.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Manual.Text = "Manual"
        Me.ToolStripMenuItem_Manual.Name = "ToolStripMenuItem_Manual"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        '
        'ToolStripMenuItem_Navigate
        '
        Me.ToolStripMenuItem_Navigate.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Navigate.Text = "Navigate"
        Me.ToolStripMenuItem_Navigate.Name = "ToolStripMenuItem_Navigate"
        '
        'ToolStripMenuItem_Exit
        '
        Me.ToolStripMenuItem_Exit.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Exit.Text = "Exit Pastoral Care"
        Me.ToolStripMenuItem_Exit.Name = "ToolStripMenuItem_Exit"
        '
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.Text = "ToolStripButton Help"
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        '
        'Registry_Main_Tab
        '
        Me.Registry_Main_Tab.Location = New System.Drawing.Point(392, 1340)
        Me.Registry_Main_Tab.Size = New System.Drawing.Size(180, 150)
        Me.Registry_Main_Tab.Name = "Registry_Main_Tab"
        Me.Registry_Main_Tab.TabPages.AddRange({New System.Windows.Forms.TabPage("Commitment"), New System.Windows.Forms.TabPage("Marriage"), New System.Windows.Forms.TabPage("Funeral"), New System.Windows.Forms.TabPage("Reports")})
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.Label50)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Text = "Family"
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.Report_tree)
        Me.TabPage2.Controls.Add(Me.Preview_cover)
        Me.TabPage2.Controls.Add(Me.Preview_Background)
        Me.TabPage2.Controls.Add(Me.Preview_Report)
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(367, 548)
        Me.Label3.Size = New System.Drawing.Size(132, 20)
        Me.Label3.Text = "Average Adult Age ="
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Name = "Label3"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(202, 20)
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Label5"
        Me.Label5.Name = "Label5"
        '
        'Comm_Surname
        '
        Me.Comm_Surname.Location = New System.Drawing.Point(582, 1340)
        Me.Comm_Surname.Size = New System.Drawing.Size(180, 23)
        Me.Comm_Surname.Name = "Comm_Surname"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(367, 528)
        Me.Label2.Size = New System.Drawing.Size(132, 20)
        Me.Label2.Text = "Average Child Age ="
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Size = New System.Drawing.Size(115, 16)
        Me.Label1.Text = "Compliance Type"
        Me.Label1.Name = "Label1"
        '
        'Comittment_Officiating
        '
        Me.Comittment_Officiating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comittment_Officiating.Location = New System.Drawing.Point(12, 1372)
        Me.Comittment_Officiating.Size = New System.Drawing.Size(180, 23)
        Me.Comittment_Officiating.Name = "Comittment_Officiating"
        '
        'Commitment_Location
        '
        Me.Commitment_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Commitment_Location.Location = New System.Drawing.Point(202, 1372)
        Me.Commitment_Location.Size = New System.Drawing.Size(180, 23)
        Me.Commitment_Location.Name = "Commitment_Location"
        '
        'Commitment_Type
        '
        Me.Commitment_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Commitment_Type.Location = New System.Drawing.Point(151, 36)
        Me.Commitment_Type.Size = New System.Drawing.Size(260, 24)
        Me.Commitment_Type.Name = "Commitment_Type"
        '
        'Comm_Given
        '
        Me.Comm_Given.Location = New System.Drawing.Point(392, 1372)
        Me.Comm_Given.Size = New System.Drawing.Size(180, 23)
        Me.Comm_Given.Name = "Comm_Given"
        '
        'Commitment_date
        '
        Me.Commitment_date.Location = New System.Drawing.Point(582, 1372)
        Me.Commitment_date.Size = New System.Drawing.Size(180, 23)
        Me.Commitment_date.Name = "Commitment_date"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(392, 20)
        Me.Label7.AutoSize = True
        Me.Label7.Text = "Label7"
        Me.Label7.Name = "Label7"
        '
        'Com_Birthdate
        '
        Me.Com_Birthdate.Location = New System.Drawing.Point(12, 1404)
        Me.Com_Birthdate.Size = New System.Drawing.Size(180, 23)
        Me.Com_Birthdate.Name = "Com_Birthdate"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(338, 244)
        Me.Label10.Size = New System.Drawing.Size(27, 16)
        Me.Label10.Text = "cm"
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(9, 493)
        Me.Label11.Size = New System.Drawing.Size(76, 21)
        Me.Label11.Text = "Postcode"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label11.Name = "Label11"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(32, 404)
        Me.Label12.Size = New System.Drawing.Size(52, 21)
        Me.Label12.Text = "Street"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label12.Name = "Label12"
        '
        'Groom_link
        '
        Me.Groom_link.Location = New System.Drawing.Point(202, 1404)
        Me.Groom_link.AutoSize = True
        Me.Groom_link.Text = "Groom link"
        Me.Groom_link.Name = "Groom_link"
        '
        'btn_Groom_View_all_Links
        '
        Me.btn_Groom_View_all_Links.Location = New System.Drawing.Point(392, 1404)
        Me.btn_Groom_View_all_Links.Size = New System.Drawing.Size(180, 23)
        Me.btn_Groom_View_all_Links.Text = "btn Groom View all Links"
        Me.btn_Groom_View_all_Links.Name = "btn_Groom_View_all_Links"
        '
        'Bride_Family_Link
        '
        Me.Bride_Family_Link.Location = New System.Drawing.Point(582, 1404)
        Me.Bride_Family_Link.AutoSize = True
        Me.Bride_Family_Link.Text = "Bride Family Link"
        Me.Bride_Family_Link.Name = "Bride_Family_Link"
        '
        'Bride_link
        '
        Me.Bride_link.Location = New System.Drawing.Point(12, 1436)
        Me.Bride_link.AutoSize = True
        Me.Bride_link.Text = "Bride link"
        Me.Bride_link.Name = "Bride_link"
        '
        'btn_Bride_View_all_Links
        '
        Me.btn_Bride_View_all_Links.Location = New System.Drawing.Point(202, 1436)
        Me.btn_Bride_View_all_Links.Size = New System.Drawing.Size(180, 23)
        Me.btn_Bride_View_all_Links.Text = "btn Bride View all Links"
        Me.btn_Bride_View_all_Links.Name = "btn_Bride_View_all_Links"
        '
        'Btn_Bride_Break_Link
        '
        Me.Btn_Bride_Break_Link.Location = New System.Drawing.Point(392, 1436)
        Me.Btn_Bride_Break_Link.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Bride_Break_Link.Text = "Btn Bride Break Link"
        Me.Btn_Bride_Break_Link.Name = "Btn_Bride_Break_Link"
        '
        'btn_Funeral_View_all_Links
        '
        Me.btn_Funeral_View_all_Links.Location = New System.Drawing.Point(582, 1436)
        Me.btn_Funeral_View_all_Links.Size = New System.Drawing.Size(180, 23)
        Me.btn_Funeral_View_all_Links.Text = "btn Funeral View all Links"
        Me.btn_Funeral_View_all_Links.Name = "btn_Funeral_View_all_Links"
        '
        'funeral_Family_Link
        '
        Me.funeral_Family_Link.Location = New System.Drawing.Point(12, 1468)
        Me.funeral_Family_Link.AutoSize = True
        Me.funeral_Family_Link.Text = "funeral Family Link"
        Me.funeral_Family_Link.Name = "funeral_Family_Link"
        '
        'Funeral_link
        '
        Me.Funeral_link.Location = New System.Drawing.Point(202, 1468)
        Me.Funeral_link.AutoSize = True
        Me.Funeral_link.Text = "Funeral link"
        Me.Funeral_link.Name = "Funeral_link"
        '
        'Btn_Funeral_Break_Link
        '
        Me.Btn_Funeral_Break_Link.Location = New System.Drawing.Point(392, 1468)
        Me.Btn_Funeral_Break_Link.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Funeral_Break_Link.Text = "Btn Funeral Break Link"
        Me.Btn_Funeral_Break_Link.Name = "Btn_Funeral_Break_Link"
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(582, 1468)
        Me.Label84.AutoSize = True
        Me.Label84.Text = "Label84"
        Me.Label84.Name = "Label84"
        '
        'Groom_Preffered_Given
        '
        Me.Groom_Preffered_Given.Location = New System.Drawing.Point(12, 1500)
        Me.Groom_Preffered_Given.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Preffered_Given.Name = "Groom_Preffered_Given"
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(202, 1500)
        Me.Label92.AutoSize = True
        Me.Label92.Text = "Label92"
        Me.Label92.Name = "Label92"
        '
        'Bride_Preffered_Given
        '
        Me.Bride_Preffered_Given.Location = New System.Drawing.Point(392, 1500)
        Me.Bride_Preffered_Given.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Preffered_Given.Name = "Bride_Preffered_Given"
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(582, 1500)
        Me.Label93.AutoSize = True
        Me.Label93.Text = "Label93"
        Me.Label93.Name = "Label93"
        '
        'Funeral_Preffered_Given
        '
        Me.Funeral_Preffered_Given.Location = New System.Drawing.Point(12, 1532)
        Me.Funeral_Preffered_Given.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Preffered_Given.Name = "Funeral_Preffered_Given"
        '
        'Comm_title
        '
        Me.Comm_title.Location = New System.Drawing.Point(202, 1532)
        Me.Comm_title.Size = New System.Drawing.Size(180, 23)
        Me.Comm_title.Name = "Comm_title"
        '
        'Label94
        '
        Me.Label94.Location = New System.Drawing.Point(392, 1532)
        Me.Label94.AutoSize = True
        Me.Label94.Text = "Label94"
        Me.Label94.Name = "Label94"
        '
        'Label96
        '
        Me.Label96.Location = New System.Drawing.Point(582, 1532)
        Me.Label96.AutoSize = True
        Me.Label96.Text = "Label96"
        Me.Label96.Name = "Label96"
        '
        'Groom_Title
        '
        Me.Groom_Title.Location = New System.Drawing.Point(12, 1564)
        Me.Groom_Title.Size = New System.Drawing.Size(180, 23)
        Me.Groom_Title.Name = "Groom_Title"
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(202, 1564)
        Me.Label95.AutoSize = True
        Me.Label95.Text = "Label95"
        Me.Label95.Name = "Label95"
        '
        'Bride_Title
        '
        Me.Bride_Title.Location = New System.Drawing.Point(392, 1564)
        Me.Bride_Title.Size = New System.Drawing.Size(180, 23)
        Me.Bride_Title.Name = "Bride_Title"
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(582, 1564)
        Me.Label97.AutoSize = True
        Me.Label97.Text = "Label97"
        Me.Label97.Name = "Label97"
        '
        'Funeral_Title
        '
        Me.Funeral_Title.Location = New System.Drawing.Point(12, 1596)
        Me.Funeral_Title.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Title.Name = "Funeral_Title"
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(202, 1596)
        Me.Label99.AutoSize = True
        Me.Label99.Text = "Label99"
        Me.Label99.Name = "Label99"
        '
        'Relative_Title
        '
        Me.Relative_Title.Location = New System.Drawing.Point(392, 1596)
        Me.Relative_Title.Size = New System.Drawing.Size(180, 23)
        Me.Relative_Title.Name = "Relative_Title"
        '
        'Label98
        '
        Me.Label98.Location = New System.Drawing.Point(582, 1596)
        Me.Label98.AutoSize = True
        Me.Label98.Text = "Label98"
        Me.Label98.Name = "Label98"
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(12, 1628)
        Me.Label100.AutoSize = True
        Me.Label100.Text = "Label100"
        Me.Label100.Name = "Label100"
        '
        'Commitment_certificate
        '
        Me.Commitment_certificate.Location = New System.Drawing.Point(202, 1628)
        Me.Commitment_certificate.Size = New System.Drawing.Size(180, 23)
        Me.Commitment_certificate.Name = "Commitment_certificate"
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(392, 1628)
        Me.Label101.AutoSize = True
        Me.Label101.Text = "Label101"
        Me.Label101.Name = "Label101"
        '
        'Funeral_Cetificate
        '
        Me.Funeral_Cetificate.Location = New System.Drawing.Point(582, 1628)
        Me.Funeral_Cetificate.Size = New System.Drawing.Size(180, 23)
        Me.Funeral_Cetificate.Name = "Funeral_Cetificate"
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(12, 1660)
        Me.Label102.AutoSize = True
        Me.Label102.Text = "Label102"
        Me.Label102.Name = "Label102"
        '
        'Submission_date
        '
        Me.Submission_date.Location = New System.Drawing.Point(202, 1660)
        Me.Submission_date.Size = New System.Drawing.Size(180, 23)
        Me.Submission_date.Name = "Submission_date"
        '
        'ImageList1
        '
        '
        'ToolStripButton_Process
        '
        Me.ToolStripButton_Process.AutoSize = False
        Me.ToolStripButton_Process.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Process.Text = "&Process"
        Me.ToolStripButton_Process.Name = "ToolStripButton_Process"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'Report_tree
        '
        Me.Report_tree.Location = New System.Drawing.Point(9, 5)
        Me.Report_tree.Size = New System.Drawing.Size(528, 561)
        Me.Report_tree.Name = "Report_tree"
        '
        'Preview_cover
        '
        Me.Preview_cover.Controls.Add(Me.PictureBox1)
        Me.Preview_cover.Location = New System.Drawing.Point(549, 5)
        Me.Preview_cover.Size = New System.Drawing.Size(443, 561)
        Me.Preview_cover.Name = "Preview_cover"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox1.Size = New System.Drawing.Size(443, 329)
        Me.PictureBox1.Name = "PictureBox1"
        '
        'ImageList2
        '
        '
        'ToolStripButton_format
        '
        Me.ToolStripButton_format.AutoSize = False
        Me.ToolStripButton_format.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_format.Text = "For&mat"
        Me.ToolStripButton_format.Name = "ToolStripButton_format"
        '
        'Preview_Background
        '
        Me.Preview_Background.Location = New System.Drawing.Point(549, 5)
        Me.Preview_Background.Size = New System.Drawing.Size(443, 561)
        Me.Preview_Background.Name = "Preview_Background"
        '
        'Preview_Report
        '
        Me.Preview_Report.Location = New System.Drawing.Point(551, 15)
        Me.Preview_Report.Size = New System.Drawing.Size(440, 541)
        Me.Preview_Report.Name = "Preview_Report"
        '
        'Label103
        '
        Me.Label103.Location = New System.Drawing.Point(392, 1660)
        Me.Label103.AutoSize = True
        Me.Label103.Text = "Label103"
        Me.Label103.Name = "Label103"
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(582, 1660)
        Me.Label104.AutoSize = True
        Me.Label104.Text = "Label104"
        Me.Label104.Name = "Label104"
        '
        'Btn_Commitment_Map
        '
        Me.Btn_Commitment_Map.Location = New System.Drawing.Point(12, 1692)
        Me.Btn_Commitment_Map.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Commitment_Map.Text = "Btn Commitment Map"
        Me.Btn_Commitment_Map.Name = "Btn_Commitment_Map"
        '
        'Btn_Commitment_Email
        '
        Me.Btn_Commitment_Email.Location = New System.Drawing.Point(202, 1692)
        Me.Btn_Commitment_Email.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Commitment_Email.Text = "Btn Commitment Email"
        Me.Btn_Commitment_Email.Name = "Btn_Commitment_Email"
        '
        'Btn_Commitment_SMS
        '
        Me.Btn_Commitment_SMS.Location = New System.Drawing.Point(392, 1692)
        Me.Btn_Commitment_SMS.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Commitment_SMS.Text = "Btn Commitment SMS"
        Me.Btn_Commitment_SMS.Name = "Btn_Commitment_SMS"
        '
        'Btn_Groom_Map
        '
        Me.Btn_Groom_Map.Location = New System.Drawing.Point(582, 1692)
        Me.Btn_Groom_Map.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Groom_Map.Text = "Btn Groom Map"
        Me.Btn_Groom_Map.Name = "Btn_Groom_Map"
        '
        'Btn_Groom_Email
        '
        Me.Btn_Groom_Email.Location = New System.Drawing.Point(12, 1724)
        Me.Btn_Groom_Email.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Groom_Email.Text = "Btn Groom Email"
        Me.Btn_Groom_Email.Name = "Btn_Groom_Email"
        '
        'Btn_Groom_SMS
        '
        Me.Btn_Groom_SMS.Location = New System.Drawing.Point(202, 1724)
        Me.Btn_Groom_SMS.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Groom_SMS.Text = "Btn Groom SMS"
        Me.Btn_Groom_SMS.Name = "Btn_Groom_SMS"
        '
        'Btn_Bride_Map
        '
        Me.Btn_Bride_Map.Location = New System.Drawing.Point(392, 1724)
        Me.Btn_Bride_Map.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Bride_Map.Text = "Btn Bride Map"
        Me.Btn_Bride_Map.Name = "Btn_Bride_Map"
        '
        'Btn_Bride_Email
        '
        Me.Btn_Bride_Email.Location = New System.Drawing.Point(582, 1724)
        Me.Btn_Bride_Email.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Bride_Email.Text = "Btn Bride Email"
        Me.Btn_Bride_Email.Name = "Btn_Bride_Email"
        '
        'Btn_Bride_Sms
        '
        Me.Btn_Bride_Sms.Location = New System.Drawing.Point(12, 1756)
        Me.Btn_Bride_Sms.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Bride_Sms.Text = "Btn Bride Sms"
        Me.Btn_Bride_Sms.Name = "Btn_Bride_Sms"
        '
        'Btn_Funeral_Map
        '
        Me.Btn_Funeral_Map.Location = New System.Drawing.Point(202, 1756)
        Me.Btn_Funeral_Map.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Funeral_Map.Text = "Btn Funeral Map"
        Me.Btn_Funeral_Map.Name = "Btn_Funeral_Map"
        '
        'Btn_Funeral_Email
        '
        Me.Btn_Funeral_Email.Location = New System.Drawing.Point(392, 1756)
        Me.Btn_Funeral_Email.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Funeral_Email.Text = "Btn Funeral Email"
        Me.Btn_Funeral_Email.Name = "Btn_Funeral_Email"
        '
        'Btn_Funeral_Sms
        '
        Me.Btn_Funeral_Sms.Location = New System.Drawing.Point(582, 1756)
        Me.Btn_Funeral_Sms.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Funeral_Sms.Text = "Btn Funeral Sms"
        Me.Btn_Funeral_Sms.Name = "Btn_Funeral_Sms"
        '
        'Label106
        '
        Me.Label106.Location = New System.Drawing.Point(12, 1788)
        Me.Label106.AutoSize = True
        Me.Label106.Text = "Label106"
        Me.Label106.Name = "Label106"
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(202, 1788)
        Me.Label105.AutoSize = True
        Me.Label105.Text = "Label105"
        Me.Label105.Name = "Label105"
        '
        'Btn_Birthdate
        '
        Me.Btn_Birthdate.Text = "- - -"
        Me.Btn_Birthdate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Birthdate.Location = New System.Drawing.Point(392, 1788)
        Me.Btn_Birthdate.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Birthdate.Name = "Btn_Birthdate"
        '
        'Btn_Commit_Date
        '
        Me.Btn_Commit_Date.Location = New System.Drawing.Point(582, 1788)
        Me.Btn_Commit_Date.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Commit_Date.Text = "Btn Commit Date"
        Me.Btn_Commit_Date.Name = "Btn_Commit_Date"
        '
        'btn_Groom_Date
        '
        Me.btn_Groom_Date.Location = New System.Drawing.Point(12, 1820)
        Me.btn_Groom_Date.Size = New System.Drawing.Size(180, 23)
        Me.btn_Groom_Date.Text = "btn Groom Date"
        Me.btn_Groom_Date.Name = "btn_Groom_Date"
        '
        'Btn_Bride_birth
        '
        Me.Btn_Bride_birth.Location = New System.Drawing.Point(202, 1820)
        Me.Btn_Bride_birth.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Bride_birth.Text = "Btn Bride birth"
        Me.Btn_Bride_birth.Name = "Btn_Bride_birth"
        '
        'Btn_Funeral_date
        '
        Me.Btn_Funeral_date.Location = New System.Drawing.Point(392, 1820)
        Me.Btn_Funeral_date.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Funeral_date.Text = "Btn Funeral date"
        Me.Btn_Funeral_date.Name = "Btn_Funeral_date"
        '
        'Btn_Funeral_Passed
        '
        Me.Btn_Funeral_Passed.Location = New System.Drawing.Point(582, 1820)
        Me.Btn_Funeral_Passed.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Funeral_Passed.Text = "Btn Funeral Passed"
        Me.Btn_Funeral_Passed.Name = "Btn_Funeral_Passed"
        '
        'Btn_Funeral_Birthdate
        '
        Me.Btn_Funeral_Birthdate.Location = New System.Drawing.Point(12, 1852)
        Me.Btn_Funeral_Birthdate.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Funeral_Birthdate.Text = "Btn Funeral Birthdate"
        Me.Btn_Funeral_Birthdate.Name = "Btn_Funeral_Birthdate"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem4.Text = "Venue Booking Calendar"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem6.Text = "Tutor"
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        '
        'Registry_Church
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.Add(Me.commitment_postcode)
        Me.Controls.Add(Me.Comm_street2)
        Me.Controls.Add(Me.Comm_street1)
        Me.Controls.Add(Me.Commitment_state)
        Me.Controls.Add(Me.Commitment_suburb_add)
        Me.Controls.Add(Me.Comm_sponsor2)
        Me.Controls.Add(Me.Sponsor2)
        Me.Controls.Add(Me.Comm_sponsor1)
        Me.Controls.Add(Me.Sponsor1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.comm_email)
        Me.Controls.Add(Me.Comm_mobile)
        Me.Controls.Add(Me.Comm_phone)
        Me.Controls.Add(Me.Comm_notes)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Groom_Phone)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Groom_suburb_add)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Groom_State)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Groom_suburb)
        Me.Controls.Add(Me.Groom_postcode)
        Me.Controls.Add(Me.Groom_Street2)
        Me.Controls.Add(Me.Groom_Street1)
        Me.Controls.Add(Me.Marriage_date)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Groom_Birthdate)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.btn_Groom_Link)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Groom_Surname)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Marriage_Officiating)
        Me.Controls.Add(Me.Marriage_Location)
        Me.Controls.Add(Me.Groom_Given)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Marriage_Witness2)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Marriage_Witness1)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Marriage_Cetificate)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Funeral_PasseAway_date)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Directors)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Funeral_Relationship_Surname)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Funeral_Relationship_Given)
        Me.Controls.Add(Me.Funeral_Notes)
        Me.Controls.Add(Me.funeral_Relationship_Email)
        Me.Controls.Add(Me.Funeral_Relationship_Mobile)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Funeral_Relationship_Phone)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Funeral_suburb_add)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Funeral_Relationship_State)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Funeral_relationship_suburb)
        Me.Controls.Add(Me.Funeral_Relationship_Postcode)
        Me.Controls.Add(Me.Funeral_Relationship_Street2)
        Me.Controls.Add(Me.Funeral_Relationship_Street1)
        Me.Controls.Add(Me.Funeral_Date)
        Me.Controls.Add(Me.Funeral_Birthdate)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.btn_Funeral_Link)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Funeral_Surname)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Funeral_Officiating)
        Me.Controls.Add(Me.Funeral_Location)
        Me.Controls.Add(Me.funeral_Given)
        Me.Controls.Add(Me.Comm_Birthplace)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.Groom_mother_Country)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.Groom_Father_Country)
        Me.Controls.Add(Me.Groom_Conjugal)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.Groom_Mother)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Groom_Father)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Groom_Birth_Place)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Radio_Cremated)
        Me.Controls.Add(Me.Radio_Burial)
        Me.Controls.Add(Me.Marriage_Tab)
        Me.Controls.Add(Me.Bride_Given)
        Me.Controls.Add(Me.Bride_Mother_country)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.Bride_Surname)
        Me.Controls.Add(Me.Bride_Father_Country)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Bride_Conjugal)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Bride_Birthdate)
        Me.Controls.Add(Me.Bride_Mother)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.Label74)
        Me.Controls.Add(Me.Bride_Birth_Place)
        Me.Controls.Add(Me.Bride_Father)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.Marriage_Notes)
        Me.Controls.Add(Me.Comm_Other)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.Groom_Other)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Bride_Other)
        Me.Controls.Add(Me.Label77)
        Me.Controls.Add(Me.Funeral_Other)
        Me.Controls.Add(Me.Label79)
        Me.Controls.Add(Me.Funeral_Relationship)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Commitment_suburb)
        Me.Controls.Add(Me.Label80)
        Me.Controls.Add(Me.Bride_mobile)
        Me.Controls.Add(Me.Label81)
        Me.Controls.Add(Me.Bride_Phone)
        Me.Controls.Add(Me.Label82)
        Me.Controls.Add(Me.Bride_Occupation)
        Me.Controls.Add(Me.btn_Groom_Occupation_build)
        Me.Controls.Add(Me.Groom_Occupation)
        Me.Controls.Add(Me.Btn_Bride_Occupation)
        Me.Controls.Add(Me.Death_Calc)
        Me.Controls.Add(Me.Groom_Marriage)
        Me.Controls.Add(Me.Label90)
        Me.Controls.Add(Me.Label89)
        Me.Controls.Add(Me.Groom_Residenance_Period)
        Me.Controls.Add(Me.Bride_Marriage)
        Me.Controls.Add(Me.Label91)
        Me.Controls.Add(Me.Bride_Residenance_Period)
        Me.Controls.Add(Me.Label88)
        Me.Controls.Add(Me.Label86)
        Me.Controls.Add(Me.Bride_State)
        Me.Controls.Add(Me.Label87)
        Me.Controls.Add(Me.Bride_Postcode)
        Me.Controls.Add(Me.Bride_suburb_add)
        Me.Controls.Add(Me.Label85)
        Me.Controls.Add(Me.Bride_Suburb)
        Me.Controls.Add(Me.Bride_Street2)
        Me.Controls.Add(Me.Bride_Street1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Btn_Bride_Link)
        Me.Controls.Add(Me.Bride_Email)
        Me.Controls.Add(Me.Groom_Mobile)
        Me.Controls.Add(Me.Groom_Email)
        Me.Controls.Add(Me.Funeral_Interment)
        Me.Controls.Add(Me.Groom_age)
        Me.Controls.Add(Me.Bride_Age)
        Me.Controls.Add(Me.Com_age)
        Me.Controls.Add(Me.Btn_Comm_Add)
        Me.Controls.Add(Me.Btn_Sponsor_Add)
        Me.Controls.Add(Me.Btn_Sponsor2_Add)
        Me.Controls.Add(Me.Btn_Comm_Location)
        Me.Controls.Add(Me.Btn_Marriage_Location)
        Me.Controls.Add(Me.Btn_Funeral_Location)
        Me.Controls.Add(Me.btn_Comm_Officiating)
        Me.Controls.Add(Me.btn_Marriage_Officating)
        Me.Controls.Add(Me.btn_Funeral_Officating)
        Me.Controls.Add(Me.btn_Funeral_Interment_Add)
        Me.Controls.Add(Me.btn_Funeral_Directors_Add)
        Me.Controls.Add(Me.Btn_Comm_Break_Link)
        Me.Controls.Add(Me.Btn_Commitment_Link)
        Me.Controls.Add(Me.comm_link)
        Me.Controls.Add(Me.Comm_Family_Link)
        Me.Controls.Add(Me.Label83)
        Me.Controls.Add(Me.Comm_Preffered_Given)
        Me.Controls.Add(Me.btn_Comm_View_all_Links)
        Me.Controls.Add(Me.Btn_Groom_Break_Link)
        Me.Controls.Add(Me.Groom_Family_Link)
        Me.Controls.Add(Me.Registry_Main_Tab)
        Me.Controls.Add(Me.Comm_Surname)
        Me.Controls.Add(Me.Comittment_Officiating)
        Me.Controls.Add(Me.Commitment_Location)
        Me.Controls.Add(Me.Commitment_Type)
        Me.Controls.Add(Me.Comm_Given)
        Me.Controls.Add(Me.Commitment_date)
        Me.Controls.Add(Me.Com_Birthdate)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Groom_link)
        Me.Controls.Add(Me.btn_Groom_View_all_Links)
        Me.Controls.Add(Me.Bride_Family_Link)
        Me.Controls.Add(Me.Bride_link)
        Me.Controls.Add(Me.btn_Bride_View_all_Links)
        Me.Controls.Add(Me.Btn_Bride_Break_Link)
        Me.Controls.Add(Me.btn_Funeral_View_all_Links)
        Me.Controls.Add(Me.funeral_Family_Link)
        Me.Controls.Add(Me.Funeral_link)
        Me.Controls.Add(Me.Btn_Funeral_Break_Link)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.Groom_Preffered_Given)
        Me.Controls.Add(Me.Label92)
        Me.Controls.Add(Me.Bride_Preffered_Given)
        Me.Controls.Add(Me.Label93)
        Me.Controls.Add(Me.Funeral_Preffered_Given)
        Me.Controls.Add(Me.Comm_title)
        Me.Controls.Add(Me.Label94)
        Me.Controls.Add(Me.Label96)
        Me.Controls.Add(Me.Groom_Title)
        Me.Controls.Add(Me.Label95)
        Me.Controls.Add(Me.Bride_Title)
        Me.Controls.Add(Me.Label97)
        Me.Controls.Add(Me.Funeral_Title)
        Me.Controls.Add(Me.Label99)
        Me.Controls.Add(Me.Relative_Title)
        Me.Controls.Add(Me.Label98)
        Me.Controls.Add(Me.Label100)
        Me.Controls.Add(Me.Commitment_certificate)
        Me.Controls.Add(Me.Label101)
        Me.Controls.Add(Me.Funeral_Cetificate)
        Me.Controls.Add(Me.Label102)
        Me.Controls.Add(Me.Submission_date)
        Me.Controls.Add(Me.Label103)
        Me.Controls.Add(Me.Label104)
        Me.Controls.Add(Me.Btn_Commitment_Map)
        Me.Controls.Add(Me.Btn_Commitment_Email)
        Me.Controls.Add(Me.Btn_Commitment_SMS)
        Me.Controls.Add(Me.Btn_Groom_Map)
        Me.Controls.Add(Me.Btn_Groom_Email)
        Me.Controls.Add(Me.Btn_Groom_SMS)
        Me.Controls.Add(Me.Btn_Bride_Map)
        Me.Controls.Add(Me.Btn_Bride_Email)
        Me.Controls.Add(Me.Btn_Bride_Sms)
        Me.Controls.Add(Me.Btn_Funeral_Map)
        Me.Controls.Add(Me.Btn_Funeral_Email)
        Me.Controls.Add(Me.Btn_Funeral_Sms)
        Me.Controls.Add(Me.Label106)
        Me.Controls.Add(Me.Label105)
        Me.Controls.Add(Me.Btn_Birthdate)
        Me.Controls.Add(Me.Btn_Commit_Date)
        Me.Controls.Add(Me.btn_Groom_Date)
        Me.Controls.Add(Me.Btn_Bride_birth)
        Me.Controls.Add(Me.Btn_Funeral_date)
        Me.Controls.Add(Me.Btn_Funeral_Passed)
        Me.Controls.Add(Me.Btn_Funeral_Birthdate)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Registry_Church"
        Me.Text = "Registry Church"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Background, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Report, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Marriage_Tab.ResumeLayout(False)
        Me.Marriage_Tab.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Preview_cover.ResumeLayout(False)
        Me.Preview_cover.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
