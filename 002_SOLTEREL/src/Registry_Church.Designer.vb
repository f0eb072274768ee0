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
        Me.Comm_Preffered_Given = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btn_Comm_View_all_Links = New System.Windows.Forms.Button()
        Me.Btn_Groom_Break_Link = New System.Windows.Forms.Button()
        Me.Groom_Family_Link = New System.Windows.Forms.Label()
        Me.Groom_link = New System.Windows.Forms.Label()
        Me.btn_Groom_View_all_Links = New System.Windows.Forms.Button()
        Me.Bride_Family_Link = New System.Windows.Forms.Label()
        Me.Bride_link = New System.Windows.Forms.Label()
        Me.btn_Bride_View_all_Links = New System.Windows.Forms.Button()
        Me.Btn_Bride_Break_Link = New System.Windows.Forms.Button()
        Me.btn_Funeral_View_all_Links = New System.Windows.Forms.Button()
        Me.funeral_Family_Link = New System.Windows.Forms.Label()
        Me.Funeral_link = New System.Windows.Forms.Label()
        Me.Btn_Funeral_Break_Link = New System.Windows.Forms.Button()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Groom_Preffered_Given = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Bride_Preffered_Given = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Funeral_Preffered_Given = New System.Windows.Forms.TextBox()
        Me.Comm_title = New System.Windows.Forms.ComboBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Groom_Title = New System.Windows.Forms.ComboBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Bride_Title = New System.Windows.Forms.ComboBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Funeral_Title = New System.Windows.Forms.ComboBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Relative_Title = New System.Windows.Forms.ComboBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Commitment_certificate = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Funeral_Cetificate = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Submission_date = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripButton_Process = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Report_tree = New System.Windows.Forms.TreeView()
        Me.Preview_cover = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripButton_format = New System.Windows.Forms.ToolStripButton()
        Me.Preview_Background = New System.Windows.Forms.PictureBox()
        Me.Preview_Report = New System.Windows.Forms.PictureBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Btn_Commitment_Map = New System.Windows.Forms.Button()
        Me.Btn_Commitment_Email = New System.Windows.Forms.Button()
        Me.Btn_Commitment_SMS = New System.Windows.Forms.Button()
        Me.Btn_Groom_Map = New System.Windows.Forms.Button()
        Me.Btn_Groom_Email = New System.Windows.Forms.Button()
        Me.Btn_Groom_SMS = New System.Windows.Forms.Button()
        Me.Btn_Bride_Map = New System.Windows.Forms.Button()
        Me.Btn_Bride_Email = New System.Windows.Forms.Button()
        Me.Btn_Bride_Sms = New System.Windows.Forms.Button()
        Me.Btn_Funeral_Map = New System.Windows.Forms.Button()
        Me.Btn_Funeral_Email = New System.Windows.Forms.Button()
        Me.Btn_Funeral_Sms = New System.Windows.Forms.Button()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Btn_Birthdate = New System.Windows.Forms.Button()
        Me.Btn_Commit_Date = New System.Windows.Forms.Button()
        Me.btn_Groom_Date = New System.Windows.Forms.Button()
        Me.Btn_Bride_birth = New System.Windows.Forms.Button()
        Me.Btn_Funeral_date = New System.Windows.Forms.Button()
        Me.Btn_Funeral_Passed = New System.Windows.Forms.Button()
        Me.Btn_Funeral_Birthdate = New System.Windows.Forms.Button()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Preview_Background, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Preview_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Registry_Main_Tab.SuspendLayout()
        Me.Marriage_Tab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Tab_Groom.SuspendLayout()
        Me.Tab_Bride.SuspendLayout()
        Me.Tab_Notes.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Preview_cover.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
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
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpContentsToolStripMenuItem, Me.HelpIndexToolStripMenuItem, Me.Getting_Started_Menu, Me.FenviVioManualToolStripMenuItem, Me.ToolStripSeparator13, Me.AboutFenviVioToolStripMenuItem})
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.btn_Commitment, Me.btn_Marriage, Me.btn_Funeral, Me.btn_Report, Me.ToolStripSeparator1, Me.Tool_New, Me.ToolButton_Save, Me.Tool_Delete, Me.ToolStripSeparator4, Me.Tool_Previous, Me.Tool_Find, Me.Tool_Next, Me.ToolStripSeparator6, Me.ToolStripButton_Process, Me.ToolStripButton_format, Me.ToolStripSeparator3, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(54, 51)
        Me.ToolStripButton_Close.Text = "&Close"
        Me.ToolStripButton_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'btn_Commitment
        '
        Me.btn_Commitment.AutoSize = False
        Me.btn_Commitment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_Commitment.Size = New System.Drawing.Size(100, 51)
        Me.btn_Commitment.Text = "Commitment"
        Me.btn_Commitment.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_Commitment.Name = "btn_Commitment"
        '
        'btn_Marriage
        '
        Me.btn_Marriage.AutoSize = False
        Me.btn_Marriage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_Marriage.Size = New System.Drawing.Size(82, 51)
        Me.btn_Marriage.Text = "Weddings"
        Me.btn_Marriage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_Marriage.Name = "btn_Marriage"
        '
        'btn_Funeral
        '
        Me.btn_Funeral.AutoSize = False
        Me.btn_Funeral.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_Funeral.Size = New System.Drawing.Size(70, 51)
        Me.btn_Funeral.Text = "Funerals"
        Me.btn_Funeral.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_Funeral.Name = "btn_Funeral"
        '
        'btn_Report
        '
        Me.btn_Report.AutoSize = False
        Me.btn_Report.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_Report.Size = New System.Drawing.Size(64, 51)
        Me.btn_Report.Text = "Reports"
        Me.btn_Report.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.Tool_New.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_New.Size = New System.Drawing.Size(50, 51)
        Me.Tool_New.Text = "&New"
        Me.Tool_New.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Tool_New.Name = "Tool_New"
        '
        'ToolButton_Save
        '
        Me.ToolButton_Save.AutoSize = False
        Me.ToolButton_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton_Save.Size = New System.Drawing.Size(50, 51)
        Me.ToolButton_Save.Text = "&Save"
        Me.ToolButton_Save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolButton_Save.Name = "ToolButton_Save"
        '
        'Tool_Delete
        '
        Me.Tool_Delete.AutoSize = False
        Me.Tool_Delete.Enabled = False
        Me.Tool_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Delete.Size = New System.Drawing.Size(56, 51)
        Me.Tool_Delete.Text = "&Delete"
        Me.Tool_Delete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.Tool_Previous.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Previous.Size = New System.Drawing.Size(70, 51)
        Me.Tool_Previous.Text = "&Previous"
        Me.Tool_Previous.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Tool_Previous.Name = "Tool_Previous"
        '
        'Tool_Find
        '
        Me.Tool_Find.AutoSize = False
        Me.Tool_Find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Find.Size = New System.Drawing.Size(50, 51)
        Me.Tool_Find.Text = "&Find"
        Me.Tool_Find.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Tool_Find.Name = "Tool_Find"
        '
        'Tool_Next
        '
        Me.Tool_Next.AutoSize = False
        Me.Tool_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Next.Size = New System.Drawing.Size(50, 51)
        Me.Tool_Next.Text = "Ne&xt"
        Me.Tool_Next.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Tool_Next.Name = "Tool_Next"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'ToolStripButton_Process
        '
        Me.ToolStripButton_Process.AutoSize = False
        Me.ToolStripButton_Process.Enabled = False
        Me.ToolStripButton_Process.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Process.Size = New System.Drawing.Size(66, 51)
        Me.ToolStripButton_Process.Text = "&Process"
        Me.ToolStripButton_Process.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton_Process.Name = "ToolStripButton_Process"
        '
        'ToolStripButton_format
        '
        Me.ToolStripButton_format.AutoSize = False
        Me.ToolStripButton_format.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_format.Size = New System.Drawing.Size(62, 51)
        Me.ToolStripButton_format.Text = "For&mat"
        Me.ToolStripButton_format.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton_format.Name = "ToolStripButton_format"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ToolStripDropDownButton_Toolbox
        '
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator9, Me.ToolStripMenuItem4, Me.ToolStripSeparator2, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Manual, Me.ToolStripMenuItem6, Me.ToolStripSeparator12, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit})
        Me.ToolStripDropDownButton_Toolbox.ShowDropDownArrow = False
        Me.ToolStripDropDownButton_Toolbox.AutoSize = False
        Me.ToolStripDropDownButton_Toolbox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_Toolbox.Size = New System.Drawing.Size(66, 51)
        Me.ToolStripDropDownButton_Toolbox.Text = "Tool&Box"
        Me.ToolStripDropDownButton_Toolbox.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripDropDownButton_Toolbox.Name = "ToolStripDropDownButton_Toolbox"
        '
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.AutoSize = False
        Me.ToolStripButton_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(50, 51)
        Me.ToolStripButton_Help.Text = "&Help"
        Me.ToolStripButton_Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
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
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem6.Text = "Tutor"
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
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
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageList2
        '
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'Registry_Main_Tab
        '
        Me.Registry_Main_Tab.Controls.Add(Me.TabPage1)
        Me.Registry_Main_Tab.Controls.Add(Me.TabPage2)
        Me.Registry_Main_Tab.Controls.Add(Me.TabPage3)
        Me.Registry_Main_Tab.Controls.Add(Me.TabPage4)
        Me.Registry_Main_Tab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Registry_Main_Tab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Registry_Main_Tab.TabIndex = 0
        Me.Registry_Main_Tab.Name = "Registry_Main_Tab"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.Btn_Commitment_Link)
        Me.TabPage1.Controls.Add(Me.comm_link)
        Me.TabPage1.Controls.Add(Me.Comm_Family_Link)
        Me.TabPage1.Controls.Add(Me.Btn_Comm_Break_Link)
        Me.TabPage1.Controls.Add(Me.btn_Comm_View_all_Links)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Comm_notes)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Commitment"
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabPage1.Name = "TabPage1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Commitment_Type)
        Me.GroupBox1.Controls.Add(Me.Btn_Comm_Add)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Commitment_date)
        Me.GroupBox1.Controls.Add(Me.Btn_Commit_Date)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Commitment_Location)
        Me.GroupBox1.Controls.Add(Me.Btn_Comm_Location)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Comittment_Officiating)
        Me.GroupBox1.Controls.Add(Me.btn_Comm_Officiating)
        Me.GroupBox1.Controls.Add(Me.Label98)
        Me.GroupBox1.Controls.Add(Me.Commitment_certificate)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(480, 168)
        Me.GroupBox1.Text = "Commitment"
        Me.GroupBox1.Name = "GroupBox1"
        '
        'Label3
        '
        Me.Label3.TabIndex = 0
        Me.Label3.Location = New System.Drawing.Point(6, 22)
        Me.Label3.Size = New System.Drawing.Size(120, 22)
        Me.Label3.Text = "Commitment Type"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Name = "Label3"
        '
        'Commitment_Type
        '
        Me.Commitment_Type.TabIndex = 1
        Me.Commitment_Type.Location = New System.Drawing.Point(130, 22)
        Me.Commitment_Type.Size = New System.Drawing.Size(300, 24)
        Me.Commitment_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Commitment_Type.Name = "Commitment_Type"
        '
        'Btn_Comm_Add
        '
        Me.Btn_Comm_Add.TabIndex = 2
        Me.Btn_Comm_Add.Location = New System.Drawing.Point(436, 22)
        Me.Btn_Comm_Add.Size = New System.Drawing.Size(31, 24)
        Me.Btn_Comm_Add.Text = "- - -"
        Me.Btn_Comm_Add.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Comm_Add.UseVisualStyleBackColor = True
        Me.Btn_Comm_Add.Name = "Btn_Comm_Add"
        '
        'Label7
        '
        Me.Label7.TabIndex = 3
        Me.Label7.Location = New System.Drawing.Point(6, 49)
        Me.Label7.Size = New System.Drawing.Size(120, 22)
        Me.Label7.Text = "Commitment Date"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Name = "Label7"
        '
        'Commitment_date
        '
        Me.Commitment_date.TabIndex = 4
        Me.Commitment_date.Location = New System.Drawing.Point(130, 49)
        Me.Commitment_date.Size = New System.Drawing.Size(100, 22)
        Me.Commitment_date.Name = "Commitment_date"
        '
        'Btn_Commit_Date
        '
        Me.Btn_Commit_Date.TabIndex = 5
        Me.Btn_Commit_Date.Location = New System.Drawing.Point(234, 49)
        Me.Btn_Commit_Date.Size = New System.Drawing.Size(31, 24)
        Me.Btn_Commit_Date.Text = "- - -"
        Me.Btn_Commit_Date.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Commit_Date.UseVisualStyleBackColor = True
        Me.Btn_Commit_Date.Name = "Btn_Commit_Date"
        '
        'Label1
        '
        Me.Label1.TabIndex = 6
        Me.Label1.Location = New System.Drawing.Point(6, 76)
        Me.Label1.Size = New System.Drawing.Size(120, 22)
        Me.Label1.Text = "Location"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Name = "Label1"
        '
        'Commitment_Location
        '
        Me.Commitment_Location.TabIndex = 7
        Me.Commitment_Location.Location = New System.Drawing.Point(130, 76)
        Me.Commitment_Location.Size = New System.Drawing.Size(300, 24)
        Me.Commitment_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Commitment_Location.Name = "Commitment_Location"
        '
        'Btn_Comm_Location
        '
        Me.Btn_Comm_Location.TabIndex = 8
        Me.Btn_Comm_Location.Location = New System.Drawing.Point(436, 76)
        Me.Btn_Comm_Location.Size = New System.Drawing.Size(31, 24)
        Me.Btn_Comm_Location.Text = "- - -"
        Me.Btn_Comm_Location.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Comm_Location.UseVisualStyleBackColor = True
        Me.Btn_Comm_Location.Name = "Btn_Comm_Location"
        '
        'Label2
        '
        Me.Label2.TabIndex = 9
        Me.Label2.Location = New System.Drawing.Point(6, 103)
        Me.Label2.Size = New System.Drawing.Size(120, 22)
        Me.Label2.Text = "Officiating Person"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Name = "Label2"
        '
        'Comittment_Officiating
        '
        Me.Comittment_Officiating.TabIndex = 10
        Me.Comittment_Officiating.Location = New System.Drawing.Point(130, 103)
        Me.Comittment_Officiating.Size = New System.Drawing.Size(300, 24)
        Me.Comittment_Officiating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comittment_Officiating.Name = "Comittment_Officiating"
        '
        'btn_Comm_Officiating
        '
        Me.btn_Comm_Officiating.TabIndex = 11
        Me.btn_Comm_Officiating.Location = New System.Drawing.Point(436, 103)
        Me.btn_Comm_Officiating.Size = New System.Drawing.Size(31, 24)
        Me.btn_Comm_Officiating.Text = "- - -"
        Me.btn_Comm_Officiating.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Comm_Officiating.UseVisualStyleBackColor = True
        Me.btn_Comm_Officiating.Name = "btn_Comm_Officiating"
        '
        'Label98
        '
        Me.Label98.TabIndex = 12
        Me.Label98.Location = New System.Drawing.Point(6, 130)
        Me.Label98.Size = New System.Drawing.Size(120, 22)
        Me.Label98.Text = "Certificate Number"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label98.Name = "Label98"
        '
        'Commitment_certificate
        '
        Me.Commitment_certificate.TabIndex = 13
        Me.Commitment_certificate.Location = New System.Drawing.Point(130, 130)
        Me.Commitment_certificate.Size = New System.Drawing.Size(200, 22)
        Me.Commitment_certificate.Name = "Commitment_certificate"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label94)
        Me.GroupBox2.Controls.Add(Me.Comm_title)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Comm_Surname)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Comm_Given)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Comm_Preffered_Given)
        Me.GroupBox2.Controls.Add(Me.Label78)
        Me.GroupBox2.Controls.Add(Me.Comm_Other)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Com_Birthdate)
        Me.GroupBox2.Controls.Add(Me.Btn_Birthdate)
        Me.GroupBox2.Controls.Add(Me.Com_age)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.Comm_Birthplace)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.Location = New System.Drawing.Point(6, 180)
        Me.GroupBox2.Size = New System.Drawing.Size(480, 222)
        Me.GroupBox2.Text = "Person"
        Me.GroupBox2.Name = "GroupBox2"
        '
        'Label94
        '
        Me.Label94.TabIndex = 0
        Me.Label94.Location = New System.Drawing.Point(6, 22)
        Me.Label94.Size = New System.Drawing.Size(120, 22)
        Me.Label94.Text = "Title"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label94.Name = "Label94"
        '
        'Comm_title
        '
        Me.Comm_title.TabIndex = 1
        Me.Comm_title.Location = New System.Drawing.Point(130, 22)
        Me.Comm_title.Size = New System.Drawing.Size(100, 24)
        Me.Comm_title.Name = "Comm_title"
        '
        'Label5
        '
        Me.Label5.TabIndex = 2
        Me.Label5.Location = New System.Drawing.Point(6, 49)
        Me.Label5.Size = New System.Drawing.Size(120, 22)
        Me.Label5.Text = "Surname *"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Name = "Label5"
        '
        'Comm_Surname
        '
        Me.Comm_Surname.TabIndex = 3
        Me.Comm_Surname.Location = New System.Drawing.Point(130, 49)
        Me.Comm_Surname.Size = New System.Drawing.Size(300, 22)
        Me.Comm_Surname.Name = "Comm_Surname"
        '
        'Label10
        '
        Me.Label10.TabIndex = 4
        Me.Label10.Location = New System.Drawing.Point(6, 76)
        Me.Label10.Size = New System.Drawing.Size(120, 22)
        Me.Label10.Text = "Given Name *"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Name = "Label10"
        '
        'Comm_Given
        '
        Me.Comm_Given.TabIndex = 5
        Me.Comm_Given.Location = New System.Drawing.Point(130, 76)
        Me.Comm_Given.Size = New System.Drawing.Size(300, 22)
        Me.Comm_Given.Name = "Comm_Given"
        '
        'Label4
        '
        Me.Label4.TabIndex = 6
        Me.Label4.Location = New System.Drawing.Point(6, 103)
        Me.Label4.Size = New System.Drawing.Size(120, 22)
        Me.Label4.Text = "Preferred Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Name = "Label4"
        '
        'Comm_Preffered_Given
        '
        Me.Comm_Preffered_Given.TabIndex = 7
        Me.Comm_Preffered_Given.Location = New System.Drawing.Point(130, 103)
        Me.Comm_Preffered_Given.Size = New System.Drawing.Size(300, 22)
        Me.Comm_Preffered_Given.Name = "Comm_Preffered_Given"
        '
        'Label78
        '
        Me.Label78.TabIndex = 8
        Me.Label78.Location = New System.Drawing.Point(6, 130)
        Me.Label78.Size = New System.Drawing.Size(120, 22)
        Me.Label78.Text = "Middle Name"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label78.Name = "Label78"
        '
        'Comm_Other
        '
        Me.Comm_Other.TabIndex = 9
        Me.Comm_Other.Location = New System.Drawing.Point(130, 130)
        Me.Comm_Other.Size = New System.Drawing.Size(300, 22)
        Me.Comm_Other.Name = "Comm_Other"
        '
        'Label11
        '
        Me.Label11.TabIndex = 10
        Me.Label11.Location = New System.Drawing.Point(6, 157)
        Me.Label11.Size = New System.Drawing.Size(120, 22)
        Me.Label11.Text = "Birthdate"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.Name = "Label11"
        '
        'Com_Birthdate
        '
        Me.Com_Birthdate.TabIndex = 11
        Me.Com_Birthdate.Location = New System.Drawing.Point(130, 157)
        Me.Com_Birthdate.Size = New System.Drawing.Size(100, 22)
        Me.Com_Birthdate.Name = "Com_Birthdate"
        '
        'Btn_Birthdate
        '
        Me.Btn_Birthdate.TabIndex = 12
        Me.Btn_Birthdate.Location = New System.Drawing.Point(234, 157)
        Me.Btn_Birthdate.Size = New System.Drawing.Size(31, 24)
        Me.Btn_Birthdate.Text = "- - -"
        Me.Btn_Birthdate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Birthdate.UseVisualStyleBackColor = True
        Me.Btn_Birthdate.Name = "Btn_Birthdate"
        '
        'Com_age
        '
        Me.Com_age.TabIndex = 13
        Me.Com_age.Location = New System.Drawing.Point(272, 157)
        Me.Com_age.Size = New System.Drawing.Size(160, 22)
        Me.Com_age.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Com_age.Name = "Com_age"
        '
        'Label40
        '
        Me.Label40.TabIndex = 14
        Me.Label40.Location = New System.Drawing.Point(6, 184)
        Me.Label40.Size = New System.Drawing.Size(120, 22)
        Me.Label40.Text = "Place of Birth"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label40.Name = "Label40"
        '
        'Comm_Birthplace
        '
        Me.Comm_Birthplace.TabIndex = 15
        Me.Comm_Birthplace.Location = New System.Drawing.Point(130, 184)
        Me.Comm_Birthplace.Size = New System.Drawing.Size(300, 22)
        Me.Comm_Birthplace.Name = "Comm_Birthplace"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label83)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Sponsor1)
        Me.GroupBox3.Controls.Add(Me.Comm_sponsor1)
        Me.GroupBox3.Controls.Add(Me.Btn_Sponsor_Add)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Sponsor2)
        Me.GroupBox3.Controls.Add(Me.Comm_sponsor2)
        Me.GroupBox3.Controls.Add(Me.Btn_Sponsor2_Add)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.Location = New System.Drawing.Point(6, 408)
        Me.GroupBox3.Size = New System.Drawing.Size(480, 100)
        Me.GroupBox3.Text = "Sponsors"
        Me.GroupBox3.Name = "GroupBox3"
        '
        'Label15
        '
        Me.Label15.TabIndex = 0
        Me.Label15.Location = New System.Drawing.Point(130, 18)
        Me.Label15.Size = New System.Drawing.Size(130, 22)
        Me.Label15.Text = "Sponsor Type"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Name = "Label15"
        '
        'Label83
        '
        Me.Label83.TabIndex = 1
        Me.Label83.Location = New System.Drawing.Point(266, 18)
        Me.Label83.Size = New System.Drawing.Size(130, 22)
        Me.Label83.Text = "Name"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label83.Name = "Label83"
        '
        'Label16
        '
        Me.Label16.TabIndex = 2
        Me.Label16.Location = New System.Drawing.Point(6, 42)
        Me.Label16.Size = New System.Drawing.Size(120, 22)
        Me.Label16.Text = "Sponsor 1"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.Name = "Label16"
        '
        'Sponsor1
        '
        Me.Sponsor1.TabIndex = 3
        Me.Sponsor1.Location = New System.Drawing.Point(130, 42)
        Me.Sponsor1.Size = New System.Drawing.Size(130, 24)
        Me.Sponsor1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Sponsor1.Name = "Sponsor1"
        '
        'Comm_sponsor1
        '
        Me.Comm_sponsor1.TabIndex = 4
        Me.Comm_sponsor1.Location = New System.Drawing.Point(266, 42)
        Me.Comm_sponsor1.Size = New System.Drawing.Size(164, 22)
        Me.Comm_sponsor1.Name = "Comm_sponsor1"
        '
        'Btn_Sponsor_Add
        '
        Me.Btn_Sponsor_Add.TabIndex = 5
        Me.Btn_Sponsor_Add.Location = New System.Drawing.Point(436, 42)
        Me.Btn_Sponsor_Add.Size = New System.Drawing.Size(31, 24)
        Me.Btn_Sponsor_Add.Text = "- - -"
        Me.Btn_Sponsor_Add.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Sponsor_Add.UseVisualStyleBackColor = True
        Me.Btn_Sponsor_Add.Name = "Btn_Sponsor_Add"
        '
        'Label17
        '
        Me.Label17.TabIndex = 6
        Me.Label17.Location = New System.Drawing.Point(6, 69)
        Me.Label17.Size = New System.Drawing.Size(120, 22)
        Me.Label17.Text = "Sponsor 2"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label17.Name = "Label17"
        '
        'Sponsor2
        '
        Me.Sponsor2.TabIndex = 7
        Me.Sponsor2.Location = New System.Drawing.Point(130, 69)
        Me.Sponsor2.Size = New System.Drawing.Size(130, 24)
        Me.Sponsor2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Sponsor2.Name = "Sponsor2"
        '
        'Comm_sponsor2
        '
        Me.Comm_sponsor2.TabIndex = 8
        Me.Comm_sponsor2.Location = New System.Drawing.Point(266, 69)
        Me.Comm_sponsor2.Size = New System.Drawing.Size(164, 22)
        Me.Comm_sponsor2.Name = "Comm_sponsor2"
        '
        'Btn_Sponsor2_Add
        '
        Me.Btn_Sponsor2_Add.TabIndex = 9
        Me.Btn_Sponsor2_Add.Location = New System.Drawing.Point(436, 69)
        Me.Btn_Sponsor2_Add.Size = New System.Drawing.Size(31, 24)
        Me.Btn_Sponsor2_Add.Text = "- - -"
        Me.Btn_Sponsor2_Add.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Sponsor2_Add.UseVisualStyleBackColor = True
        Me.Btn_Sponsor2_Add.Name = "Btn_Sponsor2_Add"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Comm_street1)
        Me.GroupBox4.Controls.Add(Me.Btn_Commitment_Map)
        Me.GroupBox4.Controls.Add(Me.Comm_street2)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.Commitment_suburb)
        Me.GroupBox4.Controls.Add(Me.Commitment_suburb_add)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.commitment_postcode)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Commitment_state)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Comm_phone)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Comm_mobile)
        Me.GroupBox4.Controls.Add(Me.Btn_Commitment_SMS)
        Me.GroupBox4.Controls.Add(Me.Label72)
        Me.GroupBox4.Controls.Add(Me.comm_email)
        Me.GroupBox4.Controls.Add(Me.Btn_Commitment_Email)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.Location = New System.Drawing.Point(492, 6)
        Me.GroupBox4.Size = New System.Drawing.Size(500, 222)
        Me.GroupBox4.Text = "Address and Contact"
        Me.GroupBox4.Name = "GroupBox4"
        '
        'Label12
        '
        Me.Label12.TabIndex = 0
        Me.Label12.Location = New System.Drawing.Point(6, 22)
        Me.Label12.Size = New System.Drawing.Size(120, 22)
        Me.Label12.Text = "Street"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.Name = "Label12"
        '
        'Comm_street1
        '
        Me.Comm_street1.TabIndex = 1
        Me.Comm_street1.Location = New System.Drawing.Point(130, 22)
        Me.Comm_street1.Size = New System.Drawing.Size(290, 22)
        Me.Comm_street1.Name = "Comm_street1"
        '
        'Btn_Commitment_Map
        '
        Me.Btn_Commitment_Map.TabIndex = 2
        Me.Btn_Commitment_Map.Location = New System.Drawing.Point(426, 22)
        Me.Btn_Commitment_Map.Size = New System.Drawing.Size(66, 24)
        Me.Btn_Commitment_Map.Text = "&Map"
        Me.Btn_Commitment_Map.Enabled = False
        Me.Btn_Commitment_Map.UseVisualStyleBackColor = True
        Me.Btn_Commitment_Map.Name = "Btn_Commitment_Map"
        '
        'Comm_street2
        '
        Me.Comm_street2.TabIndex = 3
        Me.Comm_street2.Location = New System.Drawing.Point(130, 49)
        Me.Comm_street2.Size = New System.Drawing.Size(290, 22)
        Me.Comm_street2.Name = "Comm_street2"
        '
        'Label38
        '
        Me.Label38.TabIndex = 4
        Me.Label38.Location = New System.Drawing.Point(6, 76)
        Me.Label38.Size = New System.Drawing.Size(120, 22)
        Me.Label38.Text = "Suburb"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label38.Name = "Label38"
        '
        'Commitment_suburb
        '
        Me.Commitment_suburb.TabIndex = 5
        Me.Commitment_suburb.Location = New System.Drawing.Point(130, 76)
        Me.Commitment_suburb.Size = New System.Drawing.Size(290, 24)
        Me.Commitment_suburb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Commitment_suburb.Name = "Commitment_suburb"
        '
        'Commitment_suburb_add
        '
        Me.Commitment_suburb_add.TabIndex = 6
        Me.Commitment_suburb_add.Location = New System.Drawing.Point(426, 76)
        Me.Commitment_suburb_add.Size = New System.Drawing.Size(31, 24)
        Me.Commitment_suburb_add.Text = "- - -"
        Me.Commitment_suburb_add.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Commitment_suburb_add.UseVisualStyleBackColor = True
        Me.Commitment_suburb_add.Name = "Commitment_suburb_add"
        '
        'Label8
        '
        Me.Label8.TabIndex = 7
        Me.Label8.Location = New System.Drawing.Point(6, 103)
        Me.Label8.Size = New System.Drawing.Size(120, 22)
        Me.Label8.Text = "Postcode"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Name = "Label8"
        '
        'commitment_postcode
        '
        Me.commitment_postcode.TabIndex = 8
        Me.commitment_postcode.Location = New System.Drawing.Point(130, 103)
        Me.commitment_postcode.Size = New System.Drawing.Size(80, 22)
        Me.commitment_postcode.Name = "commitment_postcode"
        '
        'Label18
        '
        Me.Label18.TabIndex = 9
        Me.Label18.Location = New System.Drawing.Point(214, 103)
        Me.Label18.Size = New System.Drawing.Size(60, 22)
        Me.Label18.Text = "State"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label18.Name = "Label18"
        '
        'Commitment_state
        '
        Me.Commitment_state.TabIndex = 10
        Me.Commitment_state.Location = New System.Drawing.Point(280, 103)
        Me.Commitment_state.Size = New System.Drawing.Size(140, 24)
        Me.Commitment_state.Name = "Commitment_state"
        '
        'Label13
        '
        Me.Label13.TabIndex = 11
        Me.Label13.Location = New System.Drawing.Point(6, 130)
        Me.Label13.Size = New System.Drawing.Size(120, 22)
        Me.Label13.Text = "Phone"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Name = "Label13"
        '
        'Comm_phone
        '
        Me.Comm_phone.TabIndex = 12
        Me.Comm_phone.Location = New System.Drawing.Point(130, 130)
        Me.Comm_phone.Size = New System.Drawing.Size(200, 22)
        Me.Comm_phone.Name = "Comm_phone"
        '
        'Label14
        '
        Me.Label14.TabIndex = 13
        Me.Label14.Location = New System.Drawing.Point(6, 157)
        Me.Label14.Size = New System.Drawing.Size(120, 22)
        Me.Label14.Text = "Mobile"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Name = "Label14"
        '
        'Comm_mobile
        '
        Me.Comm_mobile.TabIndex = 14
        Me.Comm_mobile.Location = New System.Drawing.Point(130, 157)
        Me.Comm_mobile.Size = New System.Drawing.Size(200, 22)
        Me.Comm_mobile.Name = "Comm_mobile"
        '
        'Btn_Commitment_SMS
        '
        Me.Btn_Commitment_SMS.TabIndex = 15
        Me.Btn_Commitment_SMS.Location = New System.Drawing.Point(336, 157)
        Me.Btn_Commitment_SMS.Size = New System.Drawing.Size(66, 24)
        Me.Btn_Commitment_SMS.Text = "&SMS"
        Me.Btn_Commitment_SMS.Enabled = False
        Me.Btn_Commitment_SMS.UseVisualStyleBackColor = True
        Me.Btn_Commitment_SMS.Name = "Btn_Commitment_SMS"
        '
        'Label72
        '
        Me.Label72.TabIndex = 16
        Me.Label72.Location = New System.Drawing.Point(6, 184)
        Me.Label72.Size = New System.Drawing.Size(120, 22)
        Me.Label72.Text = "Email"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label72.Name = "Label72"
        '
        'comm_email
        '
        Me.comm_email.TabIndex = 17
        Me.comm_email.Location = New System.Drawing.Point(130, 184)
        Me.comm_email.Size = New System.Drawing.Size(290, 22)
        Me.comm_email.Name = "comm_email"
        '
        'Btn_Commitment_Email
        '
        Me.Btn_Commitment_Email.TabIndex = 18
        Me.Btn_Commitment_Email.Location = New System.Drawing.Point(426, 184)
        Me.Btn_Commitment_Email.Size = New System.Drawing.Size(66, 24)
        Me.Btn_Commitment_Email.Text = "&Email"
        Me.Btn_Commitment_Email.Enabled = False
        Me.Btn_Commitment_Email.UseVisualStyleBackColor = True
        Me.Btn_Commitment_Email.Name = "Btn_Commitment_Email"
        '
        'Btn_Commitment_Link
        '
        Me.Btn_Commitment_Link.TabIndex = 4
        Me.Btn_Commitment_Link.Location = New System.Drawing.Point(492, 236)
        Me.Btn_Commitment_Link.Size = New System.Drawing.Size(150, 26)
        Me.Btn_Commitment_Link.Text = "Link to Family File"
        Me.Btn_Commitment_Link.UseVisualStyleBackColor = True
        Me.Btn_Commitment_Link.Name = "Btn_Commitment_Link"
        '
        'comm_link
        '
        Me.comm_link.TabIndex = 5
        Me.comm_link.Location = New System.Drawing.Point(650, 238)
        Me.comm_link.Size = New System.Drawing.Size(76, 22)
        Me.comm_link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.comm_link.Visible = False
        Me.comm_link.Text = "Linked to:"
        Me.comm_link.Name = "comm_link"
        '
        'Comm_Family_Link
        '
        Me.Comm_Family_Link.TabIndex = 6
        Me.Comm_Family_Link.Location = New System.Drawing.Point(730, 238)
        Me.Comm_Family_Link.Size = New System.Drawing.Size(262, 22)
        Me.Comm_Family_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Comm_Family_Link.Visible = False
        Me.Comm_Family_Link.Name = "Comm_Family_Link"
        '
        'Btn_Comm_Break_Link
        '
        Me.Btn_Comm_Break_Link.TabIndex = 7
        Me.Btn_Comm_Break_Link.Location = New System.Drawing.Point(650, 266)
        Me.Btn_Comm_Break_Link.Size = New System.Drawing.Size(110, 26)
        Me.Btn_Comm_Break_Link.Text = "Break Link"
        Me.Btn_Comm_Break_Link.Enabled = False
        Me.Btn_Comm_Break_Link.UseVisualStyleBackColor = True
        Me.Btn_Comm_Break_Link.Name = "Btn_Comm_Break_Link"
        '
        'btn_Comm_View_all_Links
        '
        Me.btn_Comm_View_all_Links.TabIndex = 8
        Me.btn_Comm_View_all_Links.Location = New System.Drawing.Point(766, 266)
        Me.btn_Comm_View_all_Links.Size = New System.Drawing.Size(110, 26)
        Me.btn_Comm_View_all_Links.Text = "View all Links"
        Me.btn_Comm_View_all_Links.Enabled = False
        Me.btn_Comm_View_all_Links.UseVisualStyleBackColor = True
        Me.btn_Comm_View_all_Links.Name = "btn_Comm_View_all_Links"
        '
        'Label9
        '
        Me.Label9.TabIndex = 9
        Me.Label9.Location = New System.Drawing.Point(492, 300)
        Me.Label9.Size = New System.Drawing.Size(120, 22)
        Me.Label9.Text = "Notes"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Name = "Label9"
        '
        'Comm_notes
        '
        Me.Comm_notes.TabIndex = 10
        Me.Comm_notes.Location = New System.Drawing.Point(492, 324)
        Me.Comm_notes.Size = New System.Drawing.Size(500, 184)
        Me.Comm_notes.Multiline = True
        Me.Comm_notes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Comm_notes.Name = "Comm_notes"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.Marriage_Tab)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Weddings"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Name = "TabPage2"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.Marriage_date)
        Me.GroupBox5.Controls.Add(Me.Label102)
        Me.GroupBox5.Controls.Add(Me.Submission_date)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.Marriage_Location)
        Me.GroupBox5.Controls.Add(Me.Btn_Marriage_Location)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.Marriage_Officiating)
        Me.GroupBox5.Controls.Add(Me.btn_Marriage_Officating)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Controls.Add(Me.Marriage_Cetificate)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Marriage_Witness1)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Marriage_Witness2)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox5.Size = New System.Drawing.Size(986, 112)
        Me.GroupBox5.Text = "Wedding"
        Me.GroupBox5.Name = "GroupBox5"
        '
        'Label31
        '
        Me.Label31.TabIndex = 0
        Me.Label31.Location = New System.Drawing.Point(6, 22)
        Me.Label31.Size = New System.Drawing.Size(120, 22)
        Me.Label31.Text = "Wedding Date"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label31.Name = "Label31"
        '
        'Marriage_date
        '
        Me.Marriage_date.TabIndex = 1
        Me.Marriage_date.Location = New System.Drawing.Point(130, 22)
        Me.Marriage_date.Size = New System.Drawing.Size(100, 22)
        Me.Marriage_date.Name = "Marriage_date"
        '
        'Label102
        '
        Me.Label102.TabIndex = 2
        Me.Label102.Location = New System.Drawing.Point(236, 22)
        Me.Label102.Size = New System.Drawing.Size(110, 22)
        Me.Label102.Text = "Submission Date"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label102.Name = "Label102"
        '
        'Submission_date
        '
        Me.Submission_date.TabIndex = 3
        Me.Submission_date.Location = New System.Drawing.Point(350, 22)
        Me.Submission_date.Size = New System.Drawing.Size(100, 22)
        Me.Submission_date.Name = "Submission_date"
        '
        'Label36
        '
        Me.Label36.TabIndex = 4
        Me.Label36.Location = New System.Drawing.Point(6, 49)
        Me.Label36.Size = New System.Drawing.Size(120, 22)
        Me.Label36.Text = "Location"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label36.Name = "Label36"
        '
        'Marriage_Location
        '
        Me.Marriage_Location.TabIndex = 5
        Me.Marriage_Location.Location = New System.Drawing.Point(130, 49)
        Me.Marriage_Location.Size = New System.Drawing.Size(283, 24)
        Me.Marriage_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Marriage_Location.Name = "Marriage_Location"
        '
        'Btn_Marriage_Location
        '
        Me.Btn_Marriage_Location.TabIndex = 6
        Me.Btn_Marriage_Location.Location = New System.Drawing.Point(419, 49)
        Me.Btn_Marriage_Location.Size = New System.Drawing.Size(31, 24)
        Me.Btn_Marriage_Location.Text = "- - -"
        Me.Btn_Marriage_Location.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Marriage_Location.UseVisualStyleBackColor = True
        Me.Btn_Marriage_Location.Name = "Btn_Marriage_Location"
        '
        'Label35
        '
        Me.Label35.TabIndex = 7
        Me.Label35.Location = New System.Drawing.Point(6, 76)
        Me.Label35.Size = New System.Drawing.Size(120, 22)
        Me.Label35.Text = "Officiating Person"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label35.Name = "Label35"
        '
        'Marriage_Officiating
        '
        Me.Marriage_Officiating.TabIndex = 8
        Me.Marriage_Officiating.Location = New System.Drawing.Point(130, 76)
        Me.Marriage_Officiating.Size = New System.Drawing.Size(283, 24)
        Me.Marriage_Officiating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Marriage_Officiating.Name = "Marriage_Officiating"
        '
        'btn_Marriage_Officating
        '
        Me.btn_Marriage_Officating.TabIndex = 9
        Me.btn_Marriage_Officating.Location = New System.Drawing.Point(419, 76)
        Me.btn_Marriage_Officating.Size = New System.Drawing.Size(31, 24)
        Me.btn_Marriage_Officating.Text = "- - -"
        Me.btn_Marriage_Officating.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Marriage_Officating.UseVisualStyleBackColor = True
        Me.btn_Marriage_Officating.Name = "btn_Marriage_Officating"
        '
        'Label37
        '
        Me.Label37.TabIndex = 10
        Me.Label37.Location = New System.Drawing.Point(470, 22)
        Me.Label37.Size = New System.Drawing.Size(130, 22)
        Me.Label37.Text = "Certificate Number"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label37.Name = "Label37"
        '
        'Marriage_Cetificate
        '
        Me.Marriage_Cetificate.TabIndex = 11
        Me.Marriage_Cetificate.Location = New System.Drawing.Point(604, 22)
        Me.Marriage_Cetificate.Size = New System.Drawing.Size(200, 22)
        Me.Marriage_Cetificate.Name = "Marriage_Cetificate"
        '
        'Label22
        '
        Me.Label22.TabIndex = 12
        Me.Label22.Location = New System.Drawing.Point(470, 49)
        Me.Label22.Size = New System.Drawing.Size(130, 22)
        Me.Label22.Text = "Witness 1"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label22.Name = "Label22"
        '
        'Marriage_Witness1
        '
        Me.Marriage_Witness1.TabIndex = 13
        Me.Marriage_Witness1.Location = New System.Drawing.Point(604, 49)
        Me.Marriage_Witness1.Size = New System.Drawing.Size(300, 22)
        Me.Marriage_Witness1.Name = "Marriage_Witness1"
        '
        'Label21
        '
        Me.Label21.TabIndex = 14
        Me.Label21.Location = New System.Drawing.Point(470, 76)
        Me.Label21.Size = New System.Drawing.Size(130, 22)
        Me.Label21.Text = "Witness 2"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label21.Name = "Label21"
        '
        'Marriage_Witness2
        '
        Me.Marriage_Witness2.TabIndex = 15
        Me.Marriage_Witness2.Location = New System.Drawing.Point(604, 76)
        Me.Marriage_Witness2.Size = New System.Drawing.Size(300, 22)
        Me.Marriage_Witness2.Name = "Marriage_Witness2"
        '
        'Marriage_Tab
        '
        Me.Marriage_Tab.Controls.Add(Me.Tab_Groom)
        Me.Marriage_Tab.Controls.Add(Me.Tab_Bride)
        Me.Marriage_Tab.Controls.Add(Me.Tab_Notes)
        Me.Marriage_Tab.TabIndex = 1
        Me.Marriage_Tab.Location = New System.Drawing.Point(6, 124)
        Me.Marriage_Tab.Size = New System.Drawing.Size(986, 384)
        Me.Marriage_Tab.Name = "Marriage_Tab"
        '
        'Tab_Groom
        '
        Me.Tab_Groom.Controls.Add(Me.Label96)
        Me.Tab_Groom.Controls.Add(Me.Groom_Title)
        Me.Tab_Groom.Controls.Add(Me.Label33)
        Me.Tab_Groom.Controls.Add(Me.Groom_Surname)
        Me.Tab_Groom.Controls.Add(Me.Label34)
        Me.Tab_Groom.Controls.Add(Me.Groom_Given)
        Me.Tab_Groom.Controls.Add(Me.Label84)
        Me.Tab_Groom.Controls.Add(Me.Groom_Preffered_Given)
        Me.Tab_Groom.Controls.Add(Me.Label39)
        Me.Tab_Groom.Controls.Add(Me.Groom_Other)
        Me.Tab_Groom.Controls.Add(Me.Label32)
        Me.Tab_Groom.Controls.Add(Me.Groom_Birthdate)
        Me.Tab_Groom.Controls.Add(Me.btn_Groom_Date)
        Me.Tab_Groom.Controls.Add(Me.Groom_age)
        Me.Tab_Groom.Controls.Add(Me.Label41)
        Me.Tab_Groom.Controls.Add(Me.Groom_Birth_Place)
        Me.Tab_Groom.Controls.Add(Me.Label89)
        Me.Tab_Groom.Controls.Add(Me.Groom_Residenance_Period)
        Me.Tab_Groom.Controls.Add(Me.Label61)
        Me.Tab_Groom.Controls.Add(Me.Groom_Occupation)
        Me.Tab_Groom.Controls.Add(Me.btn_Groom_Occupation_build)
        Me.Tab_Groom.Controls.Add(Me.Label64)
        Me.Tab_Groom.Controls.Add(Me.Groom_Conjugal)
        Me.Tab_Groom.Controls.Add(Me.Label90)
        Me.Tab_Groom.Controls.Add(Me.Groom_Marriage)
        Me.Tab_Groom.Controls.Add(Me.Label30)
        Me.Tab_Groom.Controls.Add(Me.Groom_Street1)
        Me.Tab_Groom.Controls.Add(Me.Btn_Groom_Map)
        Me.Tab_Groom.Controls.Add(Me.Groom_Street2)
        Me.Tab_Groom.Controls.Add(Me.Label29)
        Me.Tab_Groom.Controls.Add(Me.Groom_suburb)
        Me.Tab_Groom.Controls.Add(Me.Groom_suburb_add)
        Me.Tab_Groom.Controls.Add(Me.Label28)
        Me.Tab_Groom.Controls.Add(Me.Groom_postcode)
        Me.Tab_Groom.Controls.Add(Me.Label27)
        Me.Tab_Groom.Controls.Add(Me.Groom_State)
        Me.Tab_Groom.Controls.Add(Me.Label26)
        Me.Tab_Groom.Controls.Add(Me.Groom_Phone)
        Me.Tab_Groom.Controls.Add(Me.Label25)
        Me.Tab_Groom.Controls.Add(Me.Groom_Mobile)
        Me.Tab_Groom.Controls.Add(Me.Btn_Groom_SMS)
        Me.Tab_Groom.Controls.Add(Me.Label24)
        Me.Tab_Groom.Controls.Add(Me.Groom_Email)
        Me.Tab_Groom.Controls.Add(Me.Btn_Groom_Email)
        Me.Tab_Groom.Controls.Add(Me.Label62)
        Me.Tab_Groom.Controls.Add(Me.Groom_Father)
        Me.Tab_Groom.Controls.Add(Me.Label65)
        Me.Tab_Groom.Controls.Add(Me.Groom_Father_Country)
        Me.Tab_Groom.Controls.Add(Me.Label63)
        Me.Tab_Groom.Controls.Add(Me.Groom_Mother)
        Me.Tab_Groom.Controls.Add(Me.Label66)
        Me.Tab_Groom.Controls.Add(Me.Groom_mother_Country)
        Me.Tab_Groom.Controls.Add(Me.btn_Groom_Link)
        Me.Tab_Groom.Controls.Add(Me.Groom_link)
        Me.Tab_Groom.Controls.Add(Me.Groom_Family_Link)
        Me.Tab_Groom.Controls.Add(Me.Btn_Groom_Break_Link)
        Me.Tab_Groom.Controls.Add(Me.btn_Groom_View_all_Links)
        Me.Tab_Groom.TabIndex = 0
        Me.Tab_Groom.Text = "Groom"
        Me.Tab_Groom.UseVisualStyleBackColor = True
        Me.Tab_Groom.Name = "Tab_Groom"
        '
        'Label96
        '
        Me.Label96.TabIndex = 0
        Me.Label96.Location = New System.Drawing.Point(6, 8)
        Me.Label96.Size = New System.Drawing.Size(120, 22)
        Me.Label96.Text = "Title"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label96.Name = "Label96"
        '
        'Groom_Title
        '
        Me.Groom_Title.TabIndex = 1
        Me.Groom_Title.Location = New System.Drawing.Point(130, 8)
        Me.Groom_Title.Size = New System.Drawing.Size(100, 24)
        Me.Groom_Title.Name = "Groom_Title"
        '
        'Label33
        '
        Me.Label33.TabIndex = 2
        Me.Label33.Location = New System.Drawing.Point(6, 35)
        Me.Label33.Size = New System.Drawing.Size(120, 22)
        Me.Label33.Text = "Surname *"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label33.Name = "Label33"
        '
        'Groom_Surname
        '
        Me.Groom_Surname.TabIndex = 3
        Me.Groom_Surname.Location = New System.Drawing.Point(130, 35)
        Me.Groom_Surname.Size = New System.Drawing.Size(290, 22)
        Me.Groom_Surname.Name = "Groom_Surname"
        '
        'Label34
        '
        Me.Label34.TabIndex = 4
        Me.Label34.Location = New System.Drawing.Point(6, 62)
        Me.Label34.Size = New System.Drawing.Size(120, 22)
        Me.Label34.Text = "Given Name *"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label34.Name = "Label34"
        '
        'Groom_Given
        '
        Me.Groom_Given.TabIndex = 5
        Me.Groom_Given.Location = New System.Drawing.Point(130, 62)
        Me.Groom_Given.Size = New System.Drawing.Size(290, 22)
        Me.Groom_Given.Name = "Groom_Given"
        '
        'Label84
        '
        Me.Label84.TabIndex = 6
        Me.Label84.Location = New System.Drawing.Point(6, 89)
        Me.Label84.Size = New System.Drawing.Size(120, 22)
        Me.Label84.Text = "Preferred Name"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label84.Name = "Label84"
        '
        'Groom_Preffered_Given
        '
        Me.Groom_Preffered_Given.TabIndex = 7
        Me.Groom_Preffered_Given.Location = New System.Drawing.Point(130, 89)
        Me.Groom_Preffered_Given.Size = New System.Drawing.Size(290, 22)
        Me.Groom_Preffered_Given.Name = "Groom_Preffered_Given"
        '
        'Label39
        '
        Me.Label39.TabIndex = 8
        Me.Label39.Location = New System.Drawing.Point(6, 116)
        Me.Label39.Size = New System.Drawing.Size(120, 22)
        Me.Label39.Text = "Middle Name"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label39.Name = "Label39"
        '
        'Groom_Other
        '
        Me.Groom_Other.TabIndex = 9
        Me.Groom_Other.Location = New System.Drawing.Point(130, 116)
        Me.Groom_Other.Size = New System.Drawing.Size(290, 22)
        Me.Groom_Other.Name = "Groom_Other"
        '
        'Label32
        '
        Me.Label32.TabIndex = 10
        Me.Label32.Location = New System.Drawing.Point(6, 143)
        Me.Label32.Size = New System.Drawing.Size(120, 22)
        Me.Label32.Text = "Birthdate"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label32.Name = "Label32"
        '
        'Groom_Birthdate
        '
        Me.Groom_Birthdate.TabIndex = 11
        Me.Groom_Birthdate.Location = New System.Drawing.Point(130, 143)
        Me.Groom_Birthdate.Size = New System.Drawing.Size(100, 22)
        Me.Groom_Birthdate.Name = "Groom_Birthdate"
        '
        'btn_Groom_Date
        '
        Me.btn_Groom_Date.TabIndex = 12
        Me.btn_Groom_Date.Location = New System.Drawing.Point(234, 143)
        Me.btn_Groom_Date.Size = New System.Drawing.Size(31, 24)
        Me.btn_Groom_Date.Text = "- - -"
        Me.btn_Groom_Date.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Groom_Date.UseVisualStyleBackColor = True
        Me.btn_Groom_Date.Name = "btn_Groom_Date"
        '
        'Groom_age
        '
        Me.Groom_age.TabIndex = 13
        Me.Groom_age.Location = New System.Drawing.Point(272, 143)
        Me.Groom_age.Size = New System.Drawing.Size(160, 22)
        Me.Groom_age.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Groom_age.Name = "Groom_age"
        '
        'Label41
        '
        Me.Label41.TabIndex = 14
        Me.Label41.Location = New System.Drawing.Point(6, 170)
        Me.Label41.Size = New System.Drawing.Size(120, 22)
        Me.Label41.Text = "Place of Birth"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label41.Name = "Label41"
        '
        'Groom_Birth_Place
        '
        Me.Groom_Birth_Place.TabIndex = 15
        Me.Groom_Birth_Place.Location = New System.Drawing.Point(130, 170)
        Me.Groom_Birth_Place.Size = New System.Drawing.Size(290, 22)
        Me.Groom_Birth_Place.Name = "Groom_Birth_Place"
        '
        'Label89
        '
        Me.Label89.TabIndex = 16
        Me.Label89.Location = New System.Drawing.Point(6, 197)
        Me.Label89.Size = New System.Drawing.Size(120, 22)
        Me.Label89.Text = "Residency Period"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label89.Name = "Label89"
        '
        'Groom_Residenance_Period
        '
        Me.Groom_Residenance_Period.TabIndex = 17
        Me.Groom_Residenance_Period.Location = New System.Drawing.Point(130, 197)
        Me.Groom_Residenance_Period.Size = New System.Drawing.Size(150, 22)
        Me.Groom_Residenance_Period.Name = "Groom_Residenance_Period"
        '
        'Label61
        '
        Me.Label61.TabIndex = 18
        Me.Label61.Location = New System.Drawing.Point(6, 224)
        Me.Label61.Size = New System.Drawing.Size(120, 22)
        Me.Label61.Text = "Occupation"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label61.Name = "Label61"
        '
        'Groom_Occupation
        '
        Me.Groom_Occupation.TabIndex = 19
        Me.Groom_Occupation.Location = New System.Drawing.Point(130, 224)
        Me.Groom_Occupation.Size = New System.Drawing.Size(253, 24)
        Me.Groom_Occupation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Groom_Occupation.Name = "Groom_Occupation"
        '
        'btn_Groom_Occupation_build
        '
        Me.btn_Groom_Occupation_build.TabIndex = 20
        Me.btn_Groom_Occupation_build.Location = New System.Drawing.Point(389, 224)
        Me.btn_Groom_Occupation_build.Size = New System.Drawing.Size(31, 24)
        Me.btn_Groom_Occupation_build.Text = "- - -"
        Me.btn_Groom_Occupation_build.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Groom_Occupation_build.UseVisualStyleBackColor = True
        Me.btn_Groom_Occupation_build.Name = "btn_Groom_Occupation_build"
        '
        'Label64
        '
        Me.Label64.TabIndex = 21
        Me.Label64.Location = New System.Drawing.Point(6, 251)
        Me.Label64.Size = New System.Drawing.Size(120, 22)
        Me.Label64.Text = "Conjugal Status"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label64.Name = "Label64"
        '
        'Groom_Conjugal
        '
        Me.Groom_Conjugal.TabIndex = 22
        Me.Groom_Conjugal.Location = New System.Drawing.Point(130, 251)
        Me.Groom_Conjugal.Size = New System.Drawing.Size(150, 24)
        Me.Groom_Conjugal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Groom_Conjugal.Name = "Groom_Conjugal"
        '
        'Label90
        '
        Me.Label90.TabIndex = 23
        Me.Label90.Location = New System.Drawing.Point(6, 278)
        Me.Label90.Size = New System.Drawing.Size(120, 22)
        Me.Label90.Text = "Marriages"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label90.Name = "Label90"
        '
        'Groom_Marriage
        '
        Me.Groom_Marriage.TabIndex = 24
        Me.Groom_Marriage.Location = New System.Drawing.Point(130, 278)
        Me.Groom_Marriage.Size = New System.Drawing.Size(80, 24)
        Me.Groom_Marriage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Groom_Marriage.Name = "Groom_Marriage"
        '
        'Label30
        '
        Me.Label30.TabIndex = 25
        Me.Label30.Location = New System.Drawing.Point(470, 8)
        Me.Label30.Size = New System.Drawing.Size(120, 22)
        Me.Label30.Text = "Street"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label30.Name = "Label30"
        '
        'Groom_Street1
        '
        Me.Groom_Street1.TabIndex = 26
        Me.Groom_Street1.Location = New System.Drawing.Point(594, 8)
        Me.Groom_Street1.Size = New System.Drawing.Size(290, 22)
        Me.Groom_Street1.Name = "Groom_Street1"
        '
        'Btn_Groom_Map
        '
        Me.Btn_Groom_Map.TabIndex = 27
        Me.Btn_Groom_Map.Location = New System.Drawing.Point(890, 8)
        Me.Btn_Groom_Map.Size = New System.Drawing.Size(66, 24)
        Me.Btn_Groom_Map.Text = "&Map"
        Me.Btn_Groom_Map.Enabled = False
        Me.Btn_Groom_Map.UseVisualStyleBackColor = True
        Me.Btn_Groom_Map.Name = "Btn_Groom_Map"
        '
        'Groom_Street2
        '
        Me.Groom_Street2.TabIndex = 28
        Me.Groom_Street2.Location = New System.Drawing.Point(594, 35)
        Me.Groom_Street2.Size = New System.Drawing.Size(290, 22)
        Me.Groom_Street2.Name = "Groom_Street2"
        '
        'Label29
        '
        Me.Label29.TabIndex = 29
        Me.Label29.Location = New System.Drawing.Point(470, 62)
        Me.Label29.Size = New System.Drawing.Size(120, 22)
        Me.Label29.Text = "Suburb"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label29.Name = "Label29"
        '
        'Groom_suburb
        '
        Me.Groom_suburb.TabIndex = 30
        Me.Groom_suburb.Location = New System.Drawing.Point(594, 62)
        Me.Groom_suburb.Size = New System.Drawing.Size(253, 24)
        Me.Groom_suburb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Groom_suburb.Name = "Groom_suburb"
        '
        'Groom_suburb_add
        '
        Me.Groom_suburb_add.TabIndex = 31
        Me.Groom_suburb_add.Location = New System.Drawing.Point(853, 62)
        Me.Groom_suburb_add.Size = New System.Drawing.Size(31, 24)
        Me.Groom_suburb_add.Text = "- - -"
        Me.Groom_suburb_add.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Groom_suburb_add.UseVisualStyleBackColor = True
        Me.Groom_suburb_add.Name = "Groom_suburb_add"
        '
        'Label28
        '
        Me.Label28.TabIndex = 32
        Me.Label28.Location = New System.Drawing.Point(470, 89)
        Me.Label28.Size = New System.Drawing.Size(120, 22)
        Me.Label28.Text = "Postcode"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label28.Name = "Label28"
        '
        'Groom_postcode
        '
        Me.Groom_postcode.TabIndex = 33
        Me.Groom_postcode.Location = New System.Drawing.Point(594, 89)
        Me.Groom_postcode.Size = New System.Drawing.Size(80, 22)
        Me.Groom_postcode.Name = "Groom_postcode"
        '
        'Label27
        '
        Me.Label27.TabIndex = 34
        Me.Label27.Location = New System.Drawing.Point(678, 89)
        Me.Label27.Size = New System.Drawing.Size(60, 22)
        Me.Label27.Text = "State"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label27.Name = "Label27"
        '
        'Groom_State
        '
        Me.Groom_State.TabIndex = 35
        Me.Groom_State.Location = New System.Drawing.Point(744, 89)
        Me.Groom_State.Size = New System.Drawing.Size(140, 24)
        Me.Groom_State.Name = "Groom_State"
        '
        'Label26
        '
        Me.Label26.TabIndex = 36
        Me.Label26.Location = New System.Drawing.Point(470, 116)
        Me.Label26.Size = New System.Drawing.Size(120, 22)
        Me.Label26.Text = "Phone"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label26.Name = "Label26"
        '
        'Groom_Phone
        '
        Me.Groom_Phone.TabIndex = 37
        Me.Groom_Phone.Location = New System.Drawing.Point(594, 116)
        Me.Groom_Phone.Size = New System.Drawing.Size(200, 22)
        Me.Groom_Phone.Name = "Groom_Phone"
        '
        'Label25
        '
        Me.Label25.TabIndex = 38
        Me.Label25.Location = New System.Drawing.Point(470, 143)
        Me.Label25.Size = New System.Drawing.Size(120, 22)
        Me.Label25.Text = "Mobile"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label25.Name = "Label25"
        '
        'Groom_Mobile
        '
        Me.Groom_Mobile.TabIndex = 39
        Me.Groom_Mobile.Location = New System.Drawing.Point(594, 143)
        Me.Groom_Mobile.Size = New System.Drawing.Size(200, 22)
        Me.Groom_Mobile.Name = "Groom_Mobile"
        '
        'Btn_Groom_SMS
        '
        Me.Btn_Groom_SMS.TabIndex = 40
        Me.Btn_Groom_SMS.Location = New System.Drawing.Point(800, 143)
        Me.Btn_Groom_SMS.Size = New System.Drawing.Size(66, 24)
        Me.Btn_Groom_SMS.Text = "&SMS"
        Me.Btn_Groom_SMS.Enabled = False
        Me.Btn_Groom_SMS.UseVisualStyleBackColor = True
        Me.Btn_Groom_SMS.Name = "Btn_Groom_SMS"
        '
        'Label24
        '
        Me.Label24.TabIndex = 41
        Me.Label24.Location = New System.Drawing.Point(470, 170)
        Me.Label24.Size = New System.Drawing.Size(120, 22)
        Me.Label24.Text = "Email"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label24.Name = "Label24"
        '
        'Groom_Email
        '
        Me.Groom_Email.TabIndex = 42
        Me.Groom_Email.Location = New System.Drawing.Point(594, 170)
        Me.Groom_Email.Size = New System.Drawing.Size(290, 22)
        Me.Groom_Email.Name = "Groom_Email"
        '
        'Btn_Groom_Email
        '
        Me.Btn_Groom_Email.TabIndex = 43
        Me.Btn_Groom_Email.Location = New System.Drawing.Point(890, 170)
        Me.Btn_Groom_Email.Size = New System.Drawing.Size(66, 24)
        Me.Btn_Groom_Email.Text = "&Email"
        Me.Btn_Groom_Email.Enabled = False
        Me.Btn_Groom_Email.UseVisualStyleBackColor = True
        Me.Btn_Groom_Email.Name = "Btn_Groom_Email"
        '
        'Label62
        '
        Me.Label62.TabIndex = 44
        Me.Label62.Location = New System.Drawing.Point(470, 197)
        Me.Label62.Size = New System.Drawing.Size(120, 22)
        Me.Label62.Text = "Father's Name"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label62.Name = "Label62"
        '
        'Groom_Father
        '
        Me.Groom_Father.TabIndex = 45
        Me.Groom_Father.Location = New System.Drawing.Point(594, 197)
        Me.Groom_Father.Size = New System.Drawing.Size(290, 22)
        Me.Groom_Father.Name = "Groom_Father"
        '
        'Label65
        '
        Me.Label65.TabIndex = 46
        Me.Label65.Location = New System.Drawing.Point(470, 224)
        Me.Label65.Size = New System.Drawing.Size(120, 22)
        Me.Label65.Text = "Father's Country"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label65.Name = "Label65"
        '
        'Groom_Father_Country
        '
        Me.Groom_Father_Country.TabIndex = 47
        Me.Groom_Father_Country.Location = New System.Drawing.Point(594, 224)
        Me.Groom_Father_Country.Size = New System.Drawing.Size(200, 22)
        Me.Groom_Father_Country.Name = "Groom_Father_Country"
        '
        'Label63
        '
        Me.Label63.TabIndex = 48
        Me.Label63.Location = New System.Drawing.Point(470, 251)
        Me.Label63.Size = New System.Drawing.Size(120, 22)
        Me.Label63.Text = "Mother's Name"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label63.Name = "Label63"
        '
        'Groom_Mother
        '
        Me.Groom_Mother.TabIndex = 49
        Me.Groom_Mother.Location = New System.Drawing.Point(594, 251)
        Me.Groom_Mother.Size = New System.Drawing.Size(290, 22)
        Me.Groom_Mother.Name = "Groom_Mother"
        '
        'Label66
        '
        Me.Label66.TabIndex = 50
        Me.Label66.Location = New System.Drawing.Point(470, 278)
        Me.Label66.Size = New System.Drawing.Size(120, 22)
        Me.Label66.Text = "Mother's Country"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label66.Name = "Label66"
        '
        'Groom_mother_Country
        '
        Me.Groom_mother_Country.TabIndex = 51
        Me.Groom_mother_Country.Location = New System.Drawing.Point(594, 278)
        Me.Groom_mother_Country.Size = New System.Drawing.Size(200, 22)
        Me.Groom_mother_Country.Name = "Groom_mother_Country"
        '
        'btn_Groom_Link
        '
        Me.btn_Groom_Link.TabIndex = 52
        Me.btn_Groom_Link.Location = New System.Drawing.Point(6, 311)
        Me.btn_Groom_Link.Size = New System.Drawing.Size(150, 26)
        Me.btn_Groom_Link.Text = "Link to Family File"
        Me.btn_Groom_Link.UseVisualStyleBackColor = True
        Me.btn_Groom_Link.Name = "btn_Groom_Link"
        '
        'Groom_link
        '
        Me.Groom_link.TabIndex = 53
        Me.Groom_link.Location = New System.Drawing.Point(164, 313)
        Me.Groom_link.Size = New System.Drawing.Size(76, 22)
        Me.Groom_link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Groom_link.Visible = False
        Me.Groom_link.Text = "Linked to:"
        Me.Groom_link.Name = "Groom_link"
        '
        'Groom_Family_Link
        '
        Me.Groom_Family_Link.TabIndex = 54
        Me.Groom_Family_Link.Location = New System.Drawing.Point(244, 313)
        Me.Groom_Family_Link.Size = New System.Drawing.Size(340, 22)
        Me.Groom_Family_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Groom_Family_Link.Visible = False
        Me.Groom_Family_Link.Name = "Groom_Family_Link"
        '
        'Btn_Groom_Break_Link
        '
        Me.Btn_Groom_Break_Link.TabIndex = 55
        Me.Btn_Groom_Break_Link.Location = New System.Drawing.Point(594, 311)
        Me.Btn_Groom_Break_Link.Size = New System.Drawing.Size(110, 26)
        Me.Btn_Groom_Break_Link.Text = "Break Link"
        Me.Btn_Groom_Break_Link.Enabled = False
        Me.Btn_Groom_Break_Link.UseVisualStyleBackColor = True
        Me.Btn_Groom_Break_Link.Name = "Btn_Groom_Break_Link"
        '
        'btn_Groom_View_all_Links
        '
        Me.btn_Groom_View_all_Links.TabIndex = 56
        Me.btn_Groom_View_all_Links.Location = New System.Drawing.Point(710, 311)
        Me.btn_Groom_View_all_Links.Size = New System.Drawing.Size(110, 26)
        Me.btn_Groom_View_all_Links.Text = "View all Links"
        Me.btn_Groom_View_all_Links.Enabled = False
        Me.btn_Groom_View_all_Links.UseVisualStyleBackColor = True
        Me.btn_Groom_View_all_Links.Name = "btn_Groom_View_all_Links"
        '
        'Tab_Bride
        '
        Me.Tab_Bride.Controls.Add(Me.Label95)
        Me.Tab_Bride.Controls.Add(Me.Bride_Title)
        Me.Tab_Bride.Controls.Add(Me.Label68)
        Me.Tab_Bride.Controls.Add(Me.Bride_Surname)
        Me.Tab_Bride.Controls.Add(Me.Label20)
        Me.Tab_Bride.Controls.Add(Me.Bride_Given)
        Me.Tab_Bride.Controls.Add(Me.Label92)
        Me.Tab_Bride.Controls.Add(Me.Bride_Preffered_Given)
        Me.Tab_Bride.Controls.Add(Me.Label77)
        Me.Tab_Bride.Controls.Add(Me.Bride_Other)
        Me.Tab_Bride.Controls.Add(Me.Label71)
        Me.Tab_Bride.Controls.Add(Me.Bride_Birthdate)
        Me.Tab_Bride.Controls.Add(Me.Btn_Bride_birth)
        Me.Tab_Bride.Controls.Add(Me.Bride_Age)
        Me.Tab_Bride.Controls.Add(Me.Label74)
        Me.Tab_Bride.Controls.Add(Me.Bride_Birth_Place)
        Me.Tab_Bride.Controls.Add(Me.Label91)
        Me.Tab_Bride.Controls.Add(Me.Bride_Residenance_Period)
        Me.Tab_Bride.Controls.Add(Me.Label82)
        Me.Tab_Bride.Controls.Add(Me.Bride_Occupation)
        Me.Tab_Bride.Controls.Add(Me.Btn_Bride_Occupation)
        Me.Tab_Bride.Controls.Add(Me.Label70)
        Me.Tab_Bride.Controls.Add(Me.Bride_Conjugal)
        Me.Tab_Bride.Controls.Add(Me.Label88)
        Me.Tab_Bride.Controls.Add(Me.Bride_Marriage)
        Me.Tab_Bride.Controls.Add(Me.Label85)
        Me.Tab_Bride.Controls.Add(Me.Bride_Street1)
        Me.Tab_Bride.Controls.Add(Me.Btn_Bride_Map)
        Me.Tab_Bride.Controls.Add(Me.Bride_Street2)
        Me.Tab_Bride.Controls.Add(Me.Label19)
        Me.Tab_Bride.Controls.Add(Me.Bride_Suburb)
        Me.Tab_Bride.Controls.Add(Me.Bride_suburb_add)
        Me.Tab_Bride.Controls.Add(Me.Label87)
        Me.Tab_Bride.Controls.Add(Me.Bride_Postcode)
        Me.Tab_Bride.Controls.Add(Me.Label86)
        Me.Tab_Bride.Controls.Add(Me.Bride_State)
        Me.Tab_Bride.Controls.Add(Me.Label81)
        Me.Tab_Bride.Controls.Add(Me.Bride_Phone)
        Me.Tab_Bride.Controls.Add(Me.Label80)
        Me.Tab_Bride.Controls.Add(Me.Bride_mobile)
        Me.Tab_Bride.Controls.Add(Me.Btn_Bride_Sms)
        Me.Tab_Bride.Controls.Add(Me.Label76)
        Me.Tab_Bride.Controls.Add(Me.Bride_Email)
        Me.Tab_Bride.Controls.Add(Me.Btn_Bride_Email)
        Me.Tab_Bride.Controls.Add(Me.Label75)
        Me.Tab_Bride.Controls.Add(Me.Bride_Father)
        Me.Tab_Bride.Controls.Add(Me.Label69)
        Me.Tab_Bride.Controls.Add(Me.Bride_Father_Country)
        Me.Tab_Bride.Controls.Add(Me.Label73)
        Me.Tab_Bride.Controls.Add(Me.Bride_Mother)
        Me.Tab_Bride.Controls.Add(Me.Label67)
        Me.Tab_Bride.Controls.Add(Me.Bride_Mother_country)
        Me.Tab_Bride.Controls.Add(Me.Btn_Bride_Link)
        Me.Tab_Bride.Controls.Add(Me.Bride_link)
        Me.Tab_Bride.Controls.Add(Me.Bride_Family_Link)
        Me.Tab_Bride.Controls.Add(Me.Btn_Bride_Break_Link)
        Me.Tab_Bride.Controls.Add(Me.btn_Bride_View_all_Links)
        Me.Tab_Bride.TabIndex = 1
        Me.Tab_Bride.Text = "Bride"
        Me.Tab_Bride.UseVisualStyleBackColor = True
        Me.Tab_Bride.Name = "Tab_Bride"
        '
        'Label95
        '
        Me.Label95.TabIndex = 0
        Me.Label95.Location = New System.Drawing.Point(6, 8)
        Me.Label95.Size = New System.Drawing.Size(120, 22)
        Me.Label95.Text = "Title"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label95.Name = "Label95"
        '
        'Bride_Title
        '
        Me.Bride_Title.TabIndex = 1
        Me.Bride_Title.Location = New System.Drawing.Point(130, 8)
        Me.Bride_Title.Size = New System.Drawing.Size(100, 24)
        Me.Bride_Title.Name = "Bride_Title"
        '
        'Label68
        '
        Me.Label68.TabIndex = 2
        Me.Label68.Location = New System.Drawing.Point(6, 35)
        Me.Label68.Size = New System.Drawing.Size(120, 22)
        Me.Label68.Text = "Surname *"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label68.Name = "Label68"
        '
        'Bride_Surname
        '
        Me.Bride_Surname.TabIndex = 3
        Me.Bride_Surname.Location = New System.Drawing.Point(130, 35)
        Me.Bride_Surname.Size = New System.Drawing.Size(290, 22)
        Me.Bride_Surname.Name = "Bride_Surname"
        '
        'Label20
        '
        Me.Label20.TabIndex = 4
        Me.Label20.Location = New System.Drawing.Point(6, 62)
        Me.Label20.Size = New System.Drawing.Size(120, 22)
        Me.Label20.Text = "Given Name *"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label20.Name = "Label20"
        '
        'Bride_Given
        '
        Me.Bride_Given.TabIndex = 5
        Me.Bride_Given.Location = New System.Drawing.Point(130, 62)
        Me.Bride_Given.Size = New System.Drawing.Size(290, 22)
        Me.Bride_Given.Name = "Bride_Given"
        '
        'Label92
        '
        Me.Label92.TabIndex = 6
        Me.Label92.Location = New System.Drawing.Point(6, 89)
        Me.Label92.Size = New System.Drawing.Size(120, 22)
        Me.Label92.Text = "Preferred Name"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label92.Name = "Label92"
        '
        'Bride_Preffered_Given
        '
        Me.Bride_Preffered_Given.TabIndex = 7
        Me.Bride_Preffered_Given.Location = New System.Drawing.Point(130, 89)
        Me.Bride_Preffered_Given.Size = New System.Drawing.Size(290, 22)
        Me.Bride_Preffered_Given.Name = "Bride_Preffered_Given"
        '
        'Label77
        '
        Me.Label77.TabIndex = 8
        Me.Label77.Location = New System.Drawing.Point(6, 116)
        Me.Label77.Size = New System.Drawing.Size(120, 22)
        Me.Label77.Text = "Middle Name"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label77.Name = "Label77"
        '
        'Bride_Other
        '
        Me.Bride_Other.TabIndex = 9
        Me.Bride_Other.Location = New System.Drawing.Point(130, 116)
        Me.Bride_Other.Size = New System.Drawing.Size(290, 22)
        Me.Bride_Other.Name = "Bride_Other"
        '
        'Label71
        '
        Me.Label71.TabIndex = 10
        Me.Label71.Location = New System.Drawing.Point(6, 143)
        Me.Label71.Size = New System.Drawing.Size(120, 22)
        Me.Label71.Text = "Birthdate"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label71.Name = "Label71"
        '
        'Bride_Birthdate
        '
        Me.Bride_Birthdate.TabIndex = 11
        Me.Bride_Birthdate.Location = New System.Drawing.Point(130, 143)
        Me.Bride_Birthdate.Size = New System.Drawing.Size(100, 22)
        Me.Bride_Birthdate.Name = "Bride_Birthdate"
        '
        'Btn_Bride_birth
        '
        Me.Btn_Bride_birth.TabIndex = 12
        Me.Btn_Bride_birth.Location = New System.Drawing.Point(234, 143)
        Me.Btn_Bride_birth.Size = New System.Drawing.Size(31, 24)
        Me.Btn_Bride_birth.Text = "- - -"
        Me.Btn_Bride_birth.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Bride_birth.UseVisualStyleBackColor = True
        Me.Btn_Bride_birth.Name = "Btn_Bride_birth"
        '
        'Bride_Age
        '
        Me.Bride_Age.TabIndex = 13
        Me.Bride_Age.Location = New System.Drawing.Point(272, 143)
        Me.Bride_Age.Size = New System.Drawing.Size(160, 22)
        Me.Bride_Age.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Bride_Age.Name = "Bride_Age"
        '
        'Label74
        '
        Me.Label74.TabIndex = 14
        Me.Label74.Location = New System.Drawing.Point(6, 170)
        Me.Label74.Size = New System.Drawing.Size(120, 22)
        Me.Label74.Text = "Place of Birth"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label74.Name = "Label74"
        '
        'Bride_Birth_Place
        '
        Me.Bride_Birth_Place.TabIndex = 15
        Me.Bride_Birth_Place.Location = New System.Drawing.Point(130, 170)
        Me.Bride_Birth_Place.Size = New System.Drawing.Size(290, 22)
        Me.Bride_Birth_Place.Name = "Bride_Birth_Place"
        '
        'Label91
        '
        Me.Label91.TabIndex = 16
        Me.Label91.Location = New System.Drawing.Point(6, 197)
        Me.Label91.Size = New System.Drawing.Size(120, 22)
        Me.Label91.Text = "Residency Period"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label91.Name = "Label91"
        '
        'Bride_Residenance_Period
        '
        Me.Bride_Residenance_Period.TabIndex = 17
        Me.Bride_Residenance_Period.Location = New System.Drawing.Point(130, 197)
        Me.Bride_Residenance_Period.Size = New System.Drawing.Size(150, 22)
        Me.Bride_Residenance_Period.Name = "Bride_Residenance_Period"
        '
        'Label82
        '
        Me.Label82.TabIndex = 18
        Me.Label82.Location = New System.Drawing.Point(6, 224)
        Me.Label82.Size = New System.Drawing.Size(120, 22)
        Me.Label82.Text = "Occupation"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label82.Name = "Label82"
        '
        'Bride_Occupation
        '
        Me.Bride_Occupation.TabIndex = 19
        Me.Bride_Occupation.Location = New System.Drawing.Point(130, 224)
        Me.Bride_Occupation.Size = New System.Drawing.Size(253, 24)
        Me.Bride_Occupation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Bride_Occupation.Name = "Bride_Occupation"
        '
        'Btn_Bride_Occupation
        '
        Me.Btn_Bride_Occupation.TabIndex = 20
        Me.Btn_Bride_Occupation.Location = New System.Drawing.Point(389, 224)
        Me.Btn_Bride_Occupation.Size = New System.Drawing.Size(31, 24)
        Me.Btn_Bride_Occupation.Text = "- - -"
        Me.Btn_Bride_Occupation.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Bride_Occupation.UseVisualStyleBackColor = True
        Me.Btn_Bride_Occupation.Name = "Btn_Bride_Occupation"
        '
        'Label70
        '
        Me.Label70.TabIndex = 21
        Me.Label70.Location = New System.Drawing.Point(6, 251)
        Me.Label70.Size = New System.Drawing.Size(120, 22)
        Me.Label70.Text = "Conjugal Status"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label70.Name = "Label70"
        '
        'Bride_Conjugal
        '
        Me.Bride_Conjugal.TabIndex = 22
        Me.Bride_Conjugal.Location = New System.Drawing.Point(130, 251)
        Me.Bride_Conjugal.Size = New System.Drawing.Size(150, 24)
        Me.Bride_Conjugal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Bride_Conjugal.Name = "Bride_Conjugal"
        '
        'Label88
        '
        Me.Label88.TabIndex = 23
        Me.Label88.Location = New System.Drawing.Point(6, 278)
        Me.Label88.Size = New System.Drawing.Size(120, 22)
        Me.Label88.Text = "Marriages"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label88.Name = "Label88"
        '
        'Bride_Marriage
        '
        Me.Bride_Marriage.TabIndex = 24
        Me.Bride_Marriage.Location = New System.Drawing.Point(130, 278)
        Me.Bride_Marriage.Size = New System.Drawing.Size(80, 24)
        Me.Bride_Marriage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Bride_Marriage.Name = "Bride_Marriage"
        '
        'Label85
        '
        Me.Label85.TabIndex = 25
        Me.Label85.Location = New System.Drawing.Point(470, 8)
        Me.Label85.Size = New System.Drawing.Size(120, 22)
        Me.Label85.Text = "Street"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label85.Name = "Label85"
        '
        'Bride_Street1
        '
        Me.Bride_Street1.TabIndex = 26
        Me.Bride_Street1.Location = New System.Drawing.Point(594, 8)
        Me.Bride_Street1.Size = New System.Drawing.Size(290, 22)
        Me.Bride_Street1.Name = "Bride_Street1"
        '
        'Btn_Bride_Map
        '
        Me.Btn_Bride_Map.TabIndex = 27
        Me.Btn_Bride_Map.Location = New System.Drawing.Point(890, 8)
        Me.Btn_Bride_Map.Size = New System.Drawing.Size(66, 24)
        Me.Btn_Bride_Map.Text = "&Map"
        Me.Btn_Bride_Map.Enabled = False
        Me.Btn_Bride_Map.UseVisualStyleBackColor = True
        Me.Btn_Bride_Map.Name = "Btn_Bride_Map"
        '
        'Bride_Street2
        '
        Me.Bride_Street2.TabIndex = 28
        Me.Bride_Street2.Location = New System.Drawing.Point(594, 35)
        Me.Bride_Street2.Size = New System.Drawing.Size(290, 22)
        Me.Bride_Street2.Name = "Bride_Street2"
        '
        'Label19
        '
        Me.Label19.TabIndex = 29
        Me.Label19.Location = New System.Drawing.Point(470, 62)
        Me.Label19.Size = New System.Drawing.Size(120, 22)
        Me.Label19.Text = "Suburb"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label19.Name = "Label19"
        '
        'Bride_Suburb
        '
        Me.Bride_Suburb.TabIndex = 30
        Me.Bride_Suburb.Location = New System.Drawing.Point(594, 62)
        Me.Bride_Suburb.Size = New System.Drawing.Size(253, 24)
        Me.Bride_Suburb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Bride_Suburb.Name = "Bride_Suburb"
        '
        'Bride_suburb_add
        '
        Me.Bride_suburb_add.TabIndex = 31
        Me.Bride_suburb_add.Location = New System.Drawing.Point(853, 62)
        Me.Bride_suburb_add.Size = New System.Drawing.Size(31, 24)
        Me.Bride_suburb_add.Text = "- - -"
        Me.Bride_suburb_add.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bride_suburb_add.UseVisualStyleBackColor = True
        Me.Bride_suburb_add.Name = "Bride_suburb_add"
        '
        'Label87
        '
        Me.Label87.TabIndex = 32
        Me.Label87.Location = New System.Drawing.Point(470, 89)
        Me.Label87.Size = New System.Drawing.Size(120, 22)
        Me.Label87.Text = "Postcode"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label87.Name = "Label87"
        '
        'Bride_Postcode
        '
        Me.Bride_Postcode.TabIndex = 33
        Me.Bride_Postcode.Location = New System.Drawing.Point(594, 89)
        Me.Bride_Postcode.Size = New System.Drawing.Size(80, 22)
        Me.Bride_Postcode.Name = "Bride_Postcode"
        '
        'Label86
        '
        Me.Label86.TabIndex = 34
        Me.Label86.Location = New System.Drawing.Point(678, 89)
        Me.Label86.Size = New System.Drawing.Size(60, 22)
        Me.Label86.Text = "State"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label86.Name = "Label86"
        '
        'Bride_State
        '
        Me.Bride_State.TabIndex = 35
        Me.Bride_State.Location = New System.Drawing.Point(744, 89)
        Me.Bride_State.Size = New System.Drawing.Size(140, 24)
        Me.Bride_State.Name = "Bride_State"
        '
        'Label81
        '
        Me.Label81.TabIndex = 36
        Me.Label81.Location = New System.Drawing.Point(470, 116)
        Me.Label81.Size = New System.Drawing.Size(120, 22)
        Me.Label81.Text = "Phone"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label81.Name = "Label81"
        '
        'Bride_Phone
        '
        Me.Bride_Phone.TabIndex = 37
        Me.Bride_Phone.Location = New System.Drawing.Point(594, 116)
        Me.Bride_Phone.Size = New System.Drawing.Size(200, 22)
        Me.Bride_Phone.Name = "Bride_Phone"
        '
        'Label80
        '
        Me.Label80.TabIndex = 38
        Me.Label80.Location = New System.Drawing.Point(470, 143)
        Me.Label80.Size = New System.Drawing.Size(120, 22)
        Me.Label80.Text = "Mobile"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label80.Name = "Label80"
        '
        'Bride_mobile
        '
        Me.Bride_mobile.TabIndex = 39
        Me.Bride_mobile.Location = New System.Drawing.Point(594, 143)
        Me.Bride_mobile.Size = New System.Drawing.Size(200, 22)
        Me.Bride_mobile.Name = "Bride_mobile"
        '
        'Btn_Bride_Sms
        '
        Me.Btn_Bride_Sms.TabIndex = 40
        Me.Btn_Bride_Sms.Location = New System.Drawing.Point(800, 143)
        Me.Btn_Bride_Sms.Size = New System.Drawing.Size(66, 24)
        Me.Btn_Bride_Sms.Text = "&SMS"
        Me.Btn_Bride_Sms.Enabled = False
        Me.Btn_Bride_Sms.UseVisualStyleBackColor = True
        Me.Btn_Bride_Sms.Name = "Btn_Bride_Sms"
        '
        'Label76
        '
        Me.Label76.TabIndex = 41
        Me.Label76.Location = New System.Drawing.Point(470, 170)
        Me.Label76.Size = New System.Drawing.Size(120, 22)
        Me.Label76.Text = "Email"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label76.Name = "Label76"
        '
        'Bride_Email
        '
        Me.Bride_Email.TabIndex = 42
        Me.Bride_Email.Location = New System.Drawing.Point(594, 170)
        Me.Bride_Email.Size = New System.Drawing.Size(290, 22)
        Me.Bride_Email.Name = "Bride_Email"
        '
        'Btn_Bride_Email
        '
        Me.Btn_Bride_Email.TabIndex = 43
        Me.Btn_Bride_Email.Location = New System.Drawing.Point(890, 170)
        Me.Btn_Bride_Email.Size = New System.Drawing.Size(66, 24)
        Me.Btn_Bride_Email.Text = "&Email"
        Me.Btn_Bride_Email.Enabled = False
        Me.Btn_Bride_Email.UseVisualStyleBackColor = True
        Me.Btn_Bride_Email.Name = "Btn_Bride_Email"
        '
        'Label75
        '
        Me.Label75.TabIndex = 44
        Me.Label75.Location = New System.Drawing.Point(470, 197)
        Me.Label75.Size = New System.Drawing.Size(120, 22)
        Me.Label75.Text = "Father's Name"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label75.Name = "Label75"
        '
        'Bride_Father
        '
        Me.Bride_Father.TabIndex = 45
        Me.Bride_Father.Location = New System.Drawing.Point(594, 197)
        Me.Bride_Father.Size = New System.Drawing.Size(290, 22)
        Me.Bride_Father.Name = "Bride_Father"
        '
        'Label69
        '
        Me.Label69.TabIndex = 46
        Me.Label69.Location = New System.Drawing.Point(470, 224)
        Me.Label69.Size = New System.Drawing.Size(120, 22)
        Me.Label69.Text = "Father's Country"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label69.Name = "Label69"
        '
        'Bride_Father_Country
        '
        Me.Bride_Father_Country.TabIndex = 47
        Me.Bride_Father_Country.Location = New System.Drawing.Point(594, 224)
        Me.Bride_Father_Country.Size = New System.Drawing.Size(200, 22)
        Me.Bride_Father_Country.Name = "Bride_Father_Country"
        '
        'Label73
        '
        Me.Label73.TabIndex = 48
        Me.Label73.Location = New System.Drawing.Point(470, 251)
        Me.Label73.Size = New System.Drawing.Size(120, 22)
        Me.Label73.Text = "Mother's Name"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label73.Name = "Label73"
        '
        'Bride_Mother
        '
        Me.Bride_Mother.TabIndex = 49
        Me.Bride_Mother.Location = New System.Drawing.Point(594, 251)
        Me.Bride_Mother.Size = New System.Drawing.Size(290, 22)
        Me.Bride_Mother.Name = "Bride_Mother"
        '
        'Label67
        '
        Me.Label67.TabIndex = 50
        Me.Label67.Location = New System.Drawing.Point(470, 278)
        Me.Label67.Size = New System.Drawing.Size(120, 22)
        Me.Label67.Text = "Mother's Country"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label67.Name = "Label67"
        '
        'Bride_Mother_country
        '
        Me.Bride_Mother_country.TabIndex = 51
        Me.Bride_Mother_country.Location = New System.Drawing.Point(594, 278)
        Me.Bride_Mother_country.Size = New System.Drawing.Size(200, 22)
        Me.Bride_Mother_country.Name = "Bride_Mother_country"
        '
        'Btn_Bride_Link
        '
        Me.Btn_Bride_Link.TabIndex = 52
        Me.Btn_Bride_Link.Location = New System.Drawing.Point(6, 311)
        Me.Btn_Bride_Link.Size = New System.Drawing.Size(150, 26)
        Me.Btn_Bride_Link.Text = "Link to Family File"
        Me.Btn_Bride_Link.UseVisualStyleBackColor = True
        Me.Btn_Bride_Link.Name = "Btn_Bride_Link"
        '
        'Bride_link
        '
        Me.Bride_link.TabIndex = 53
        Me.Bride_link.Location = New System.Drawing.Point(164, 313)
        Me.Bride_link.Size = New System.Drawing.Size(76, 22)
        Me.Bride_link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Bride_link.Visible = False
        Me.Bride_link.Text = "Linked to:"
        Me.Bride_link.Name = "Bride_link"
        '
        'Bride_Family_Link
        '
        Me.Bride_Family_Link.TabIndex = 54
        Me.Bride_Family_Link.Location = New System.Drawing.Point(244, 313)
        Me.Bride_Family_Link.Size = New System.Drawing.Size(340, 22)
        Me.Bride_Family_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Bride_Family_Link.Visible = False
        Me.Bride_Family_Link.Name = "Bride_Family_Link"
        '
        'Btn_Bride_Break_Link
        '
        Me.Btn_Bride_Break_Link.TabIndex = 55
        Me.Btn_Bride_Break_Link.Location = New System.Drawing.Point(594, 311)
        Me.Btn_Bride_Break_Link.Size = New System.Drawing.Size(110, 26)
        Me.Btn_Bride_Break_Link.Text = "Break Link"
        Me.Btn_Bride_Break_Link.Enabled = False
        Me.Btn_Bride_Break_Link.UseVisualStyleBackColor = True
        Me.Btn_Bride_Break_Link.Name = "Btn_Bride_Break_Link"
        '
        'btn_Bride_View_all_Links
        '
        Me.btn_Bride_View_all_Links.TabIndex = 56
        Me.btn_Bride_View_all_Links.Location = New System.Drawing.Point(710, 311)
        Me.btn_Bride_View_all_Links.Size = New System.Drawing.Size(110, 26)
        Me.btn_Bride_View_all_Links.Text = "View all Links"
        Me.btn_Bride_View_all_Links.Enabled = False
        Me.btn_Bride_View_all_Links.UseVisualStyleBackColor = True
        Me.btn_Bride_View_all_Links.Name = "btn_Bride_View_all_Links"
        '
        'Tab_Notes
        '
        Me.Tab_Notes.Controls.Add(Me.Marriage_Notes)
        Me.Tab_Notes.TabIndex = 2
        Me.Tab_Notes.Text = "Notes"
        Me.Tab_Notes.UseVisualStyleBackColor = True
        Me.Tab_Notes.Name = "Tab_Notes"
        '
        'Marriage_Notes
        '
        Me.Marriage_Notes.TabIndex = 0
        Me.Marriage_Notes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Marriage_Notes.Multiline = True
        Me.Marriage_Notes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Marriage_Notes.Name = "Marriage_Notes"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.btn_Funeral_Link)
        Me.TabPage3.Controls.Add(Me.Funeral_link)
        Me.TabPage3.Controls.Add(Me.funeral_Family_Link)
        Me.TabPage3.Controls.Add(Me.Btn_Funeral_Break_Link)
        Me.TabPage3.Controls.Add(Me.btn_Funeral_View_all_Links)
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.Funeral_Notes)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Funerals"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage3.Name = "TabPage3"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label53)
        Me.GroupBox6.Controls.Add(Me.Funeral_Date)
        Me.GroupBox6.Controls.Add(Me.Btn_Funeral_date)
        Me.GroupBox6.Controls.Add(Me.Label58)
        Me.GroupBox6.Controls.Add(Me.Funeral_Location)
        Me.GroupBox6.Controls.Add(Me.Btn_Funeral_Location)
        Me.GroupBox6.Controls.Add(Me.Label57)
        Me.GroupBox6.Controls.Add(Me.Funeral_Officiating)
        Me.GroupBox6.Controls.Add(Me.btn_Funeral_Officating)
        Me.GroupBox6.Controls.Add(Me.Label44)
        Me.GroupBox6.Controls.Add(Me.Directors)
        Me.GroupBox6.Controls.Add(Me.btn_Funeral_Directors_Add)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.Funeral_Interment)
        Me.GroupBox6.Controls.Add(Me.btn_Funeral_Interment_Add)
        Me.GroupBox6.Controls.Add(Me.Radio_Burial)
        Me.GroupBox6.Controls.Add(Me.Radio_Cremated)
        Me.GroupBox6.Controls.Add(Me.Label101)
        Me.GroupBox6.Controls.Add(Me.Funeral_Cetificate)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Size = New System.Drawing.Size(480, 222)
        Me.GroupBox6.Text = "Funeral"
        Me.GroupBox6.Name = "GroupBox6"
        '
        'Label53
        '
        Me.Label53.TabIndex = 0
        Me.Label53.Location = New System.Drawing.Point(6, 22)
        Me.Label53.Size = New System.Drawing.Size(120, 22)
        Me.Label53.Text = "Funeral Date"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label53.Name = "Label53"
        '
        'Funeral_Date
        '
        Me.Funeral_Date.TabIndex = 1
        Me.Funeral_Date.Location = New System.Drawing.Point(130, 22)
        Me.Funeral_Date.Size = New System.Drawing.Size(100, 22)
        Me.Funeral_Date.Name = "Funeral_Date"
        '
        'Btn_Funeral_date
        '
        Me.Btn_Funeral_date.TabIndex = 2
        Me.Btn_Funeral_date.Location = New System.Drawing.Point(234, 22)
        Me.Btn_Funeral_date.Size = New System.Drawing.Size(31, 24)
        Me.Btn_Funeral_date.Text = "- - -"
        Me.Btn_Funeral_date.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Funeral_date.UseVisualStyleBackColor = True
        Me.Btn_Funeral_date.Name = "Btn_Funeral_date"
        '
        'Label58
        '
        Me.Label58.TabIndex = 3
        Me.Label58.Location = New System.Drawing.Point(6, 49)
        Me.Label58.Size = New System.Drawing.Size(120, 22)
        Me.Label58.Text = "Location"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label58.Name = "Label58"
        '
        'Funeral_Location
        '
        Me.Funeral_Location.TabIndex = 4
        Me.Funeral_Location.Location = New System.Drawing.Point(130, 49)
        Me.Funeral_Location.Size = New System.Drawing.Size(300, 24)
        Me.Funeral_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Funeral_Location.Name = "Funeral_Location"
        '
        'Btn_Funeral_Location
        '
        Me.Btn_Funeral_Location.TabIndex = 5
        Me.Btn_Funeral_Location.Location = New System.Drawing.Point(436, 49)
        Me.Btn_Funeral_Location.Size = New System.Drawing.Size(31, 24)
        Me.Btn_Funeral_Location.Text = "- - -"
        Me.Btn_Funeral_Location.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Funeral_Location.UseVisualStyleBackColor = True
        Me.Btn_Funeral_Location.Name = "Btn_Funeral_Location"
        '
        'Label57
        '
        Me.Label57.TabIndex = 6
        Me.Label57.Location = New System.Drawing.Point(6, 76)
        Me.Label57.Size = New System.Drawing.Size(120, 22)
        Me.Label57.Text = "Officiating Person"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label57.Name = "Label57"
        '
        'Funeral_Officiating
        '
        Me.Funeral_Officiating.TabIndex = 7
        Me.Funeral_Officiating.Location = New System.Drawing.Point(130, 76)
        Me.Funeral_Officiating.Size = New System.Drawing.Size(300, 24)
        Me.Funeral_Officiating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Funeral_Officiating.Name = "Funeral_Officiating"
        '
        'btn_Funeral_Officating
        '
        Me.btn_Funeral_Officating.TabIndex = 8
        Me.btn_Funeral_Officating.Location = New System.Drawing.Point(436, 76)
        Me.btn_Funeral_Officating.Size = New System.Drawing.Size(31, 24)
        Me.btn_Funeral_Officating.Text = "- - -"
        Me.btn_Funeral_Officating.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Funeral_Officating.UseVisualStyleBackColor = True
        Me.btn_Funeral_Officating.Name = "btn_Funeral_Officating"
        '
        'Label44
        '
        Me.Label44.TabIndex = 9
        Me.Label44.Location = New System.Drawing.Point(6, 103)
        Me.Label44.Size = New System.Drawing.Size(120, 22)
        Me.Label44.Text = "Funeral Directors"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label44.Name = "Label44"
        '
        'Directors
        '
        Me.Directors.TabIndex = 10
        Me.Directors.Location = New System.Drawing.Point(130, 103)
        Me.Directors.Size = New System.Drawing.Size(300, 24)
        Me.Directors.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Directors.Name = "Directors"
        '
        'btn_Funeral_Directors_Add
        '
        Me.btn_Funeral_Directors_Add.TabIndex = 11
        Me.btn_Funeral_Directors_Add.Location = New System.Drawing.Point(436, 103)
        Me.btn_Funeral_Directors_Add.Size = New System.Drawing.Size(31, 24)
        Me.btn_Funeral_Directors_Add.Text = "- - -"
        Me.btn_Funeral_Directors_Add.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Funeral_Directors_Add.UseVisualStyleBackColor = True
        Me.btn_Funeral_Directors_Add.Name = "btn_Funeral_Directors_Add"
        '
        'Label23
        '
        Me.Label23.TabIndex = 12
        Me.Label23.Location = New System.Drawing.Point(6, 130)
        Me.Label23.Size = New System.Drawing.Size(120, 22)
        Me.Label23.Text = "Interment Location"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label23.Name = "Label23"
        '
        'Funeral_Interment
        '
        Me.Funeral_Interment.TabIndex = 13
        Me.Funeral_Interment.Location = New System.Drawing.Point(130, 130)
        Me.Funeral_Interment.Size = New System.Drawing.Size(300, 24)
        Me.Funeral_Interment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Funeral_Interment.Name = "Funeral_Interment"
        '
        'btn_Funeral_Interment_Add
        '
        Me.btn_Funeral_Interment_Add.TabIndex = 14
        Me.btn_Funeral_Interment_Add.Location = New System.Drawing.Point(436, 130)
        Me.btn_Funeral_Interment_Add.Size = New System.Drawing.Size(31, 24)
        Me.btn_Funeral_Interment_Add.Text = "- - -"
        Me.btn_Funeral_Interment_Add.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Funeral_Interment_Add.UseVisualStyleBackColor = True
        Me.btn_Funeral_Interment_Add.Name = "btn_Funeral_Interment_Add"
        '
        'Radio_Burial
        '
        Me.Radio_Burial.TabIndex = 15
        Me.Radio_Burial.Location = New System.Drawing.Point(130, 157)
        Me.Radio_Burial.Size = New System.Drawing.Size(90, 22)
        Me.Radio_Burial.Text = "Burial"
        Me.Radio_Burial.Checked = True
        Me.Radio_Burial.Name = "Radio_Burial"
        '
        'Radio_Cremated
        '
        Me.Radio_Cremated.TabIndex = 16
        Me.Radio_Cremated.Location = New System.Drawing.Point(226, 157)
        Me.Radio_Cremated.Size = New System.Drawing.Size(100, 22)
        Me.Radio_Cremated.Text = "Cremated"
        Me.Radio_Cremated.Name = "Radio_Cremated"
        '
        'Label101
        '
        Me.Label101.TabIndex = 17
        Me.Label101.Location = New System.Drawing.Point(6, 184)
        Me.Label101.Size = New System.Drawing.Size(120, 22)
        Me.Label101.Text = "Certificate Number"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label101.Name = "Label101"
        '
        'Funeral_Cetificate
        '
        Me.Funeral_Cetificate.TabIndex = 18
        Me.Funeral_Cetificate.Location = New System.Drawing.Point(130, 184)
        Me.Funeral_Cetificate.Size = New System.Drawing.Size(200, 22)
        Me.Funeral_Cetificate.Name = "Funeral_Cetificate"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label97)
        Me.GroupBox7.Controls.Add(Me.Funeral_Title)
        Me.GroupBox7.Controls.Add(Me.Label55)
        Me.GroupBox7.Controls.Add(Me.Funeral_Surname)
        Me.GroupBox7.Controls.Add(Me.Label56)
        Me.GroupBox7.Controls.Add(Me.funeral_Given)
        Me.GroupBox7.Controls.Add(Me.Label93)
        Me.GroupBox7.Controls.Add(Me.Funeral_Preffered_Given)
        Me.GroupBox7.Controls.Add(Me.Label79)
        Me.GroupBox7.Controls.Add(Me.Funeral_Other)
        Me.GroupBox7.Controls.Add(Me.Label54)
        Me.GroupBox7.Controls.Add(Me.Funeral_Birthdate)
        Me.GroupBox7.Controls.Add(Me.Btn_Funeral_Birthdate)
        Me.GroupBox7.Controls.Add(Me.Label59)
        Me.GroupBox7.Controls.Add(Me.Funeral_PasseAway_date)
        Me.GroupBox7.Controls.Add(Me.Btn_Funeral_Passed)
        Me.GroupBox7.Controls.Add(Me.Death_Calc)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.Location = New System.Drawing.Point(6, 234)
        Me.GroupBox7.Size = New System.Drawing.Size(480, 222)
        Me.GroupBox7.Text = "Deceased"
        Me.GroupBox7.Name = "GroupBox7"
        '
        'Label97
        '
        Me.Label97.TabIndex = 0
        Me.Label97.Location = New System.Drawing.Point(6, 22)
        Me.Label97.Size = New System.Drawing.Size(120, 22)
        Me.Label97.Text = "Title"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label97.Name = "Label97"
        '
        'Funeral_Title
        '
        Me.Funeral_Title.TabIndex = 1
        Me.Funeral_Title.Location = New System.Drawing.Point(130, 22)
        Me.Funeral_Title.Size = New System.Drawing.Size(100, 24)
        Me.Funeral_Title.Name = "Funeral_Title"
        '
        'Label55
        '
        Me.Label55.TabIndex = 2
        Me.Label55.Location = New System.Drawing.Point(6, 49)
        Me.Label55.Size = New System.Drawing.Size(120, 22)
        Me.Label55.Text = "Surname *"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label55.Name = "Label55"
        '
        'Funeral_Surname
        '
        Me.Funeral_Surname.TabIndex = 3
        Me.Funeral_Surname.Location = New System.Drawing.Point(130, 49)
        Me.Funeral_Surname.Size = New System.Drawing.Size(300, 22)
        Me.Funeral_Surname.Name = "Funeral_Surname"
        '
        'Label56
        '
        Me.Label56.TabIndex = 4
        Me.Label56.Location = New System.Drawing.Point(6, 76)
        Me.Label56.Size = New System.Drawing.Size(120, 22)
        Me.Label56.Text = "Given Name *"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label56.Name = "Label56"
        '
        'funeral_Given
        '
        Me.funeral_Given.TabIndex = 5
        Me.funeral_Given.Location = New System.Drawing.Point(130, 76)
        Me.funeral_Given.Size = New System.Drawing.Size(300, 22)
        Me.funeral_Given.Name = "funeral_Given"
        '
        'Label93
        '
        Me.Label93.TabIndex = 6
        Me.Label93.Location = New System.Drawing.Point(6, 103)
        Me.Label93.Size = New System.Drawing.Size(120, 22)
        Me.Label93.Text = "Preferred Name"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label93.Name = "Label93"
        '
        'Funeral_Preffered_Given
        '
        Me.Funeral_Preffered_Given.TabIndex = 7
        Me.Funeral_Preffered_Given.Location = New System.Drawing.Point(130, 103)
        Me.Funeral_Preffered_Given.Size = New System.Drawing.Size(300, 22)
        Me.Funeral_Preffered_Given.Name = "Funeral_Preffered_Given"
        '
        'Label79
        '
        Me.Label79.TabIndex = 8
        Me.Label79.Location = New System.Drawing.Point(6, 130)
        Me.Label79.Size = New System.Drawing.Size(120, 22)
        Me.Label79.Text = "Middle Name"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label79.Name = "Label79"
        '
        'Funeral_Other
        '
        Me.Funeral_Other.TabIndex = 9
        Me.Funeral_Other.Location = New System.Drawing.Point(130, 130)
        Me.Funeral_Other.Size = New System.Drawing.Size(300, 22)
        Me.Funeral_Other.Name = "Funeral_Other"
        '
        'Label54
        '
        Me.Label54.TabIndex = 10
        Me.Label54.Location = New System.Drawing.Point(6, 157)
        Me.Label54.Size = New System.Drawing.Size(120, 22)
        Me.Label54.Text = "Birthdate"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label54.Name = "Label54"
        '
        'Funeral_Birthdate
        '
        Me.Funeral_Birthdate.TabIndex = 11
        Me.Funeral_Birthdate.Location = New System.Drawing.Point(130, 157)
        Me.Funeral_Birthdate.Size = New System.Drawing.Size(100, 22)
        Me.Funeral_Birthdate.Name = "Funeral_Birthdate"
        '
        'Btn_Funeral_Birthdate
        '
        Me.Btn_Funeral_Birthdate.TabIndex = 12
        Me.Btn_Funeral_Birthdate.Location = New System.Drawing.Point(234, 157)
        Me.Btn_Funeral_Birthdate.Size = New System.Drawing.Size(31, 24)
        Me.Btn_Funeral_Birthdate.Text = "- - -"
        Me.Btn_Funeral_Birthdate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Funeral_Birthdate.UseVisualStyleBackColor = True
        Me.Btn_Funeral_Birthdate.Name = "Btn_Funeral_Birthdate"
        '
        'Label59
        '
        Me.Label59.TabIndex = 13
        Me.Label59.Location = New System.Drawing.Point(6, 184)
        Me.Label59.Size = New System.Drawing.Size(120, 22)
        Me.Label59.Text = "Passed Away"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label59.Name = "Label59"
        '
        'Funeral_PasseAway_date
        '
        Me.Funeral_PasseAway_date.TabIndex = 14
        Me.Funeral_PasseAway_date.Location = New System.Drawing.Point(130, 184)
        Me.Funeral_PasseAway_date.Size = New System.Drawing.Size(100, 22)
        Me.Funeral_PasseAway_date.Name = "Funeral_PasseAway_date"
        '
        'Btn_Funeral_Passed
        '
        Me.Btn_Funeral_Passed.TabIndex = 15
        Me.Btn_Funeral_Passed.Location = New System.Drawing.Point(234, 184)
        Me.Btn_Funeral_Passed.Size = New System.Drawing.Size(31, 24)
        Me.Btn_Funeral_Passed.Text = "- - -"
        Me.Btn_Funeral_Passed.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Funeral_Passed.UseVisualStyleBackColor = True
        Me.Btn_Funeral_Passed.Name = "Btn_Funeral_Passed"
        '
        'Death_Calc
        '
        Me.Death_Calc.TabIndex = 16
        Me.Death_Calc.Location = New System.Drawing.Point(272, 184)
        Me.Death_Calc.Size = New System.Drawing.Size(160, 22)
        Me.Death_Calc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Death_Calc.Name = "Death_Calc"
        '
        'btn_Funeral_Link
        '
        Me.btn_Funeral_Link.TabIndex = 2
        Me.btn_Funeral_Link.Location = New System.Drawing.Point(6, 464)
        Me.btn_Funeral_Link.Size = New System.Drawing.Size(150, 26)
        Me.btn_Funeral_Link.Text = "Link to Family File"
        Me.btn_Funeral_Link.UseVisualStyleBackColor = True
        Me.btn_Funeral_Link.Name = "btn_Funeral_Link"
        '
        'Funeral_link
        '
        Me.Funeral_link.TabIndex = 3
        Me.Funeral_link.Location = New System.Drawing.Point(164, 466)
        Me.Funeral_link.Size = New System.Drawing.Size(76, 22)
        Me.Funeral_link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Funeral_link.Visible = False
        Me.Funeral_link.Text = "Linked to:"
        Me.Funeral_link.Name = "Funeral_link"
        '
        'funeral_Family_Link
        '
        Me.funeral_Family_Link.TabIndex = 4
        Me.funeral_Family_Link.Location = New System.Drawing.Point(244, 466)
        Me.funeral_Family_Link.Size = New System.Drawing.Size(242, 22)
        Me.funeral_Family_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.funeral_Family_Link.Visible = False
        Me.funeral_Family_Link.Name = "funeral_Family_Link"
        '
        'Btn_Funeral_Break_Link
        '
        Me.Btn_Funeral_Break_Link.TabIndex = 5
        Me.Btn_Funeral_Break_Link.Location = New System.Drawing.Point(164, 494)
        Me.Btn_Funeral_Break_Link.Size = New System.Drawing.Size(110, 26)
        Me.Btn_Funeral_Break_Link.Text = "Break Link"
        Me.Btn_Funeral_Break_Link.Enabled = False
        Me.Btn_Funeral_Break_Link.UseVisualStyleBackColor = True
        Me.Btn_Funeral_Break_Link.Name = "Btn_Funeral_Break_Link"
        '
        'btn_Funeral_View_all_Links
        '
        Me.btn_Funeral_View_all_Links.TabIndex = 6
        Me.btn_Funeral_View_all_Links.Location = New System.Drawing.Point(280, 494)
        Me.btn_Funeral_View_all_Links.Size = New System.Drawing.Size(110, 26)
        Me.btn_Funeral_View_all_Links.Text = "View all Links"
        Me.btn_Funeral_View_all_Links.Enabled = False
        Me.btn_Funeral_View_all_Links.UseVisualStyleBackColor = True
        Me.btn_Funeral_View_all_Links.Name = "btn_Funeral_View_all_Links"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label60)
        Me.GroupBox8.Controls.Add(Me.Funeral_Relationship)
        Me.GroupBox8.Controls.Add(Me.Label99)
        Me.GroupBox8.Controls.Add(Me.Relative_Title)
        Me.GroupBox8.Controls.Add(Me.Label42)
        Me.GroupBox8.Controls.Add(Me.Funeral_Relationship_Surname)
        Me.GroupBox8.Controls.Add(Me.Label43)
        Me.GroupBox8.Controls.Add(Me.Funeral_Relationship_Given)
        Me.GroupBox8.Controls.Add(Me.Label52)
        Me.GroupBox8.Controls.Add(Me.Funeral_Relationship_Street1)
        Me.GroupBox8.Controls.Add(Me.Btn_Funeral_Map)
        Me.GroupBox8.Controls.Add(Me.Funeral_Relationship_Street2)
        Me.GroupBox8.Controls.Add(Me.Label51)
        Me.GroupBox8.Controls.Add(Me.Funeral_relationship_suburb)
        Me.GroupBox8.Controls.Add(Me.Funeral_suburb_add)
        Me.GroupBox8.Controls.Add(Me.Label50)
        Me.GroupBox8.Controls.Add(Me.Funeral_Relationship_Postcode)
        Me.GroupBox8.Controls.Add(Me.Label49)
        Me.GroupBox8.Controls.Add(Me.Funeral_Relationship_State)
        Me.GroupBox8.Controls.Add(Me.Label48)
        Me.GroupBox8.Controls.Add(Me.Funeral_Relationship_Phone)
        Me.GroupBox8.Controls.Add(Me.Label47)
        Me.GroupBox8.Controls.Add(Me.Funeral_Relationship_Mobile)
        Me.GroupBox8.Controls.Add(Me.Btn_Funeral_Sms)
        Me.GroupBox8.Controls.Add(Me.Label46)
        Me.GroupBox8.Controls.Add(Me.funeral_Relationship_Email)
        Me.GroupBox8.Controls.Add(Me.Btn_Funeral_Email)
        Me.GroupBox8.TabIndex = 7
        Me.GroupBox8.Location = New System.Drawing.Point(492, 6)
        Me.GroupBox8.Size = New System.Drawing.Size(500, 330)
        Me.GroupBox8.Text = "Contact"
        Me.GroupBox8.Name = "GroupBox8"
        '
        'Label60
        '
        Me.Label60.TabIndex = 0
        Me.Label60.Location = New System.Drawing.Point(6, 22)
        Me.Label60.Size = New System.Drawing.Size(120, 22)
        Me.Label60.Text = "Relationship"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label60.Name = "Label60"
        '
        'Funeral_Relationship
        '
        Me.Funeral_Relationship.TabIndex = 1
        Me.Funeral_Relationship.Location = New System.Drawing.Point(130, 22)
        Me.Funeral_Relationship.Size = New System.Drawing.Size(200, 22)
        Me.Funeral_Relationship.Name = "Funeral_Relationship"
        '
        'Label99
        '
        Me.Label99.TabIndex = 2
        Me.Label99.Location = New System.Drawing.Point(6, 49)
        Me.Label99.Size = New System.Drawing.Size(120, 22)
        Me.Label99.Text = "Title"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label99.Name = "Label99"
        '
        'Relative_Title
        '
        Me.Relative_Title.TabIndex = 3
        Me.Relative_Title.Location = New System.Drawing.Point(130, 49)
        Me.Relative_Title.Size = New System.Drawing.Size(100, 24)
        Me.Relative_Title.Name = "Relative_Title"
        '
        'Label42
        '
        Me.Label42.TabIndex = 4
        Me.Label42.Location = New System.Drawing.Point(6, 76)
        Me.Label42.Size = New System.Drawing.Size(120, 22)
        Me.Label42.Text = "Surname"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label42.Name = "Label42"
        '
        'Funeral_Relationship_Surname
        '
        Me.Funeral_Relationship_Surname.TabIndex = 5
        Me.Funeral_Relationship_Surname.Location = New System.Drawing.Point(130, 76)
        Me.Funeral_Relationship_Surname.Size = New System.Drawing.Size(290, 22)
        Me.Funeral_Relationship_Surname.Name = "Funeral_Relationship_Surname"
        '
        'Label43
        '
        Me.Label43.TabIndex = 6
        Me.Label43.Location = New System.Drawing.Point(6, 103)
        Me.Label43.Size = New System.Drawing.Size(120, 22)
        Me.Label43.Text = "Given Name"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label43.Name = "Label43"
        '
        'Funeral_Relationship_Given
        '
        Me.Funeral_Relationship_Given.TabIndex = 7
        Me.Funeral_Relationship_Given.Location = New System.Drawing.Point(130, 103)
        Me.Funeral_Relationship_Given.Size = New System.Drawing.Size(290, 22)
        Me.Funeral_Relationship_Given.Name = "Funeral_Relationship_Given"
        '
        'Label52
        '
        Me.Label52.TabIndex = 8
        Me.Label52.Location = New System.Drawing.Point(6, 130)
        Me.Label52.Size = New System.Drawing.Size(120, 22)
        Me.Label52.Text = "Street"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label52.Name = "Label52"
        '
        'Funeral_Relationship_Street1
        '
        Me.Funeral_Relationship_Street1.TabIndex = 9
        Me.Funeral_Relationship_Street1.Location = New System.Drawing.Point(130, 130)
        Me.Funeral_Relationship_Street1.Size = New System.Drawing.Size(290, 22)
        Me.Funeral_Relationship_Street1.Name = "Funeral_Relationship_Street1"
        '
        'Btn_Funeral_Map
        '
        Me.Btn_Funeral_Map.TabIndex = 10
        Me.Btn_Funeral_Map.Location = New System.Drawing.Point(426, 130)
        Me.Btn_Funeral_Map.Size = New System.Drawing.Size(66, 24)
        Me.Btn_Funeral_Map.Text = "&Map"
        Me.Btn_Funeral_Map.Enabled = False
        Me.Btn_Funeral_Map.UseVisualStyleBackColor = True
        Me.Btn_Funeral_Map.Name = "Btn_Funeral_Map"
        '
        'Funeral_Relationship_Street2
        '
        Me.Funeral_Relationship_Street2.TabIndex = 11
        Me.Funeral_Relationship_Street2.Location = New System.Drawing.Point(130, 157)
        Me.Funeral_Relationship_Street2.Size = New System.Drawing.Size(290, 22)
        Me.Funeral_Relationship_Street2.Name = "Funeral_Relationship_Street2"
        '
        'Label51
        '
        Me.Label51.TabIndex = 12
        Me.Label51.Location = New System.Drawing.Point(6, 184)
        Me.Label51.Size = New System.Drawing.Size(120, 22)
        Me.Label51.Text = "Suburb"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label51.Name = "Label51"
        '
        'Funeral_relationship_suburb
        '
        Me.Funeral_relationship_suburb.TabIndex = 13
        Me.Funeral_relationship_suburb.Location = New System.Drawing.Point(130, 184)
        Me.Funeral_relationship_suburb.Size = New System.Drawing.Size(290, 24)
        Me.Funeral_relationship_suburb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Funeral_relationship_suburb.Name = "Funeral_relationship_suburb"
        '
        'Funeral_suburb_add
        '
        Me.Funeral_suburb_add.TabIndex = 14
        Me.Funeral_suburb_add.Location = New System.Drawing.Point(426, 184)
        Me.Funeral_suburb_add.Size = New System.Drawing.Size(31, 24)
        Me.Funeral_suburb_add.Text = "- - -"
        Me.Funeral_suburb_add.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Funeral_suburb_add.UseVisualStyleBackColor = True
        Me.Funeral_suburb_add.Name = "Funeral_suburb_add"
        '
        'Label50
        '
        Me.Label50.TabIndex = 15
        Me.Label50.Location = New System.Drawing.Point(6, 211)
        Me.Label50.Size = New System.Drawing.Size(120, 22)
        Me.Label50.Text = "Postcode"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label50.Name = "Label50"
        '
        'Funeral_Relationship_Postcode
        '
        Me.Funeral_Relationship_Postcode.TabIndex = 16
        Me.Funeral_Relationship_Postcode.Location = New System.Drawing.Point(130, 211)
        Me.Funeral_Relationship_Postcode.Size = New System.Drawing.Size(80, 22)
        Me.Funeral_Relationship_Postcode.Name = "Funeral_Relationship_Postcode"
        '
        'Label49
        '
        Me.Label49.TabIndex = 17
        Me.Label49.Location = New System.Drawing.Point(214, 211)
        Me.Label49.Size = New System.Drawing.Size(60, 22)
        Me.Label49.Text = "State"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label49.Name = "Label49"
        '
        'Funeral_Relationship_State
        '
        Me.Funeral_Relationship_State.TabIndex = 18
        Me.Funeral_Relationship_State.Location = New System.Drawing.Point(280, 211)
        Me.Funeral_Relationship_State.Size = New System.Drawing.Size(140, 24)
        Me.Funeral_Relationship_State.Name = "Funeral_Relationship_State"
        '
        'Label48
        '
        Me.Label48.TabIndex = 19
        Me.Label48.Location = New System.Drawing.Point(6, 238)
        Me.Label48.Size = New System.Drawing.Size(120, 22)
        Me.Label48.Text = "Phone"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label48.Name = "Label48"
        '
        'Funeral_Relationship_Phone
        '
        Me.Funeral_Relationship_Phone.TabIndex = 20
        Me.Funeral_Relationship_Phone.Location = New System.Drawing.Point(130, 238)
        Me.Funeral_Relationship_Phone.Size = New System.Drawing.Size(200, 22)
        Me.Funeral_Relationship_Phone.Name = "Funeral_Relationship_Phone"
        '
        'Label47
        '
        Me.Label47.TabIndex = 21
        Me.Label47.Location = New System.Drawing.Point(6, 265)
        Me.Label47.Size = New System.Drawing.Size(120, 22)
        Me.Label47.Text = "Mobile"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label47.Name = "Label47"
        '
        'Funeral_Relationship_Mobile
        '
        Me.Funeral_Relationship_Mobile.TabIndex = 22
        Me.Funeral_Relationship_Mobile.Location = New System.Drawing.Point(130, 265)
        Me.Funeral_Relationship_Mobile.Size = New System.Drawing.Size(200, 22)
        Me.Funeral_Relationship_Mobile.Name = "Funeral_Relationship_Mobile"
        '
        'Btn_Funeral_Sms
        '
        Me.Btn_Funeral_Sms.TabIndex = 23
        Me.Btn_Funeral_Sms.Location = New System.Drawing.Point(336, 265)
        Me.Btn_Funeral_Sms.Size = New System.Drawing.Size(66, 24)
        Me.Btn_Funeral_Sms.Text = "&SMS"
        Me.Btn_Funeral_Sms.Enabled = False
        Me.Btn_Funeral_Sms.UseVisualStyleBackColor = True
        Me.Btn_Funeral_Sms.Name = "Btn_Funeral_Sms"
        '
        'Label46
        '
        Me.Label46.TabIndex = 24
        Me.Label46.Location = New System.Drawing.Point(6, 292)
        Me.Label46.Size = New System.Drawing.Size(120, 22)
        Me.Label46.Text = "Email"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label46.Name = "Label46"
        '
        'funeral_Relationship_Email
        '
        Me.funeral_Relationship_Email.TabIndex = 25
        Me.funeral_Relationship_Email.Location = New System.Drawing.Point(130, 292)
        Me.funeral_Relationship_Email.Size = New System.Drawing.Size(290, 22)
        Me.funeral_Relationship_Email.Name = "funeral_Relationship_Email"
        '
        'Btn_Funeral_Email
        '
        Me.Btn_Funeral_Email.TabIndex = 26
        Me.Btn_Funeral_Email.Location = New System.Drawing.Point(426, 292)
        Me.Btn_Funeral_Email.Size = New System.Drawing.Size(66, 24)
        Me.Btn_Funeral_Email.Text = "&Email"
        Me.Btn_Funeral_Email.Enabled = False
        Me.Btn_Funeral_Email.UseVisualStyleBackColor = True
        Me.Btn_Funeral_Email.Name = "Btn_Funeral_Email"
        '
        'Label45
        '
        Me.Label45.TabIndex = 8
        Me.Label45.Location = New System.Drawing.Point(492, 342)
        Me.Label45.Size = New System.Drawing.Size(120, 22)
        Me.Label45.Text = "Notes"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label45.Name = "Label45"
        '
        'Funeral_Notes
        '
        Me.Funeral_Notes.TabIndex = 9
        Me.Funeral_Notes.Location = New System.Drawing.Point(492, 366)
        Me.Funeral_Notes.Size = New System.Drawing.Size(500, 150)
        Me.Funeral_Notes.Multiline = True
        Me.Funeral_Notes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Funeral_Notes.Name = "Funeral_Notes"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Preview_Report)
        Me.TabPage4.Controls.Add(Me.Preview_Background)
        Me.TabPage4.Controls.Add(Me.Preview_cover)
        Me.TabPage4.Controls.Add(Me.Report_tree)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Reports"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TabPage4.Name = "TabPage4"
        '
        'Preview_Report
        '
        Me.Preview_Report.TabIndex = 0
        Me.Preview_Report.Location = New System.Drawing.Point(551, 15)
        Me.Preview_Report.Size = New System.Drawing.Size(440, 500)
        Me.Preview_Report.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Preview_Report.Visible = False
        Me.Preview_Report.TabStop = False
        Me.Preview_Report.Name = "Preview_Report"
        '
        'Preview_Background
        '
        Me.Preview_Background.TabIndex = 1
        Me.Preview_Background.Location = New System.Drawing.Point(549, 5)
        Me.Preview_Background.Size = New System.Drawing.Size(443, 520)
        Me.Preview_Background.Visible = False
        Me.Preview_Background.TabStop = False
        Me.Preview_Background.Name = "Preview_Background"
        '
        'Preview_cover
        '
        Me.Preview_cover.Controls.Add(Me.PictureBox1)
        Me.Preview_cover.TabIndex = 2
        Me.Preview_cover.Location = New System.Drawing.Point(549, 5)
        Me.Preview_cover.Size = New System.Drawing.Size(443, 520)
        Me.Preview_cover.Name = "Preview_cover"
        '
        'PictureBox1
        '
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Size = New System.Drawing.Size(443, 329)
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Name = "PictureBox1"
        '
        'Report_tree
        '
        Me.Report_tree.TabIndex = 3
        Me.Report_tree.Location = New System.Drawing.Point(6, 5)
        Me.Report_tree.Size = New System.Drawing.Size(530, 520)
        Me.Report_tree.ImageList = Me.ImageList1
        Me.Report_tree.HideSelection = False
        Me.Report_tree.Name = "Report_tree"
        '
        'Registry_Church
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 640)
        Me.Controls.Add(Me.Registry_Main_Tab)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Registry_Church"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registry"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Background, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Report, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Preview_cover.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Tab_Notes.ResumeLayout(False)
        Me.Tab_Notes.PerformLayout()
        Me.Tab_Bride.ResumeLayout(False)
        Me.Tab_Bride.PerformLayout()
        Me.Tab_Groom.ResumeLayout(False)
        Me.Tab_Groom.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Marriage_Tab.ResumeLayout(False)
        Me.Registry_Main_Tab.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
