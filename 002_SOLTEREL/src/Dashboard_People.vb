''' <summary>
''' Shows the people behind one dashboard category, chosen from shared values (pass1, pass2, pass3,
''' pass6, pass7, PassB) that are set before the form opens. The Shown handler dispatches on pass1
''' to one finder method. That finder fills the Group_people list and, for some categories, a grid
''' whose rows are added in step with the list items, so row index equals list index. After filling,
''' form_load becomes -1, which lets the grids' CellEnter handlers move the list selection, and each
''' list selection loads address details into address2. The buttons act on the filled list: report,
''' map, email, SMS and visitation request, each behind its own checks.
''' </summary>
Public Class Dashboard_People
    ''' <summary>
    ''' Stays 0 while the Shown handler fills the list and grids, and becomes -1 once filling is
    ''' done. The CellEnter handlers copy the grid row index into Group_people.SelectedIndex only
    ''' when it is -1, so rows added during loading do not move the list selection.
    ''' </summary>
    Dim form_load As Integer
    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it, so
    ''' the designer controls exist only for the second call; keep that order when editing.
    ''' </summary>
    Public Sub New()
        ' Initialise auto scaling
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Following may scale your screen bigger
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' Closing the form here raises FormClosing, which disposes the form.
    ''' </summary>
    Private Sub btn_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Disposes the form as it closes; a disposed form cannot be shown again, so each opening needs
    ''' a new Dashboard_People.
    ''' </summary>
    Private Sub Dashboard_People_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Passes every key press, together with the form's Tag, to LoadHelpKey.
    ''' </summary>
    Private Sub Dashboard_People_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub
    ''' <summary>
    ''' Fills the three header labels from PassA, PassE and PassF. Load runs before Shown, so the
    ''' Care Plus finders later overwrite total with PassB and hide percentage.
    ''' </summary>
    Private Sub Dashboard_People_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Stat.Text = PassA
        Me.total.Text = PassE
        Me.percentage.Text = PassF
    End Sub
    ''' <summary>
    ''' Lists people from the Care Plus risk query for compliance_id pass3 and risk_id pass2. Two
    ''' result sets are opened: OpenSV2 selects people whose condition is 0 or 1 and who are active
    ''' or have privacy set, and OpenSV selects the dashboard rows. The Status, Review, Procedure,
    ''' Event and Comment finders follow the same pattern with a different query and id column.
    ''' </summary>
    Public Sub Find_Care_Plus_Risk()
        Try
            total.Text = PassB
            percentage.Visible = False
            Total_people.Visible = False
            OpenSV2("SELECT * FROM [Qry_filter1_All] WHERE ([condition]=0 or [Condition]=1) And ([active]= 1 or [privacy]=1) ;")
            ' pass3 and pass2 are joined into the SQL without quotes, so both must hold numeric
            ' values for the query to parse.
            OpenSV("SELECT * FROM [Qry_Careplus_Dashboard_Risk] WHERE [compliance_id]=" & pass3 & " AND risk_id=" & pass2 & ";")
            ' MaxRowSV is used as an inclusive last index, so the loop visits rows 0 through
            ' MaxRowSV of the OpenSV result.
            For y As Integer = 0 To MaxRowSV Step 1
                ' A dashboard row is kept only when LRow2 returns a non-empty result for the
                ' filter person_id=<id>; for example, a row with Person_id 57 is tested with the
                ' filter text person_id=57.
                If LRow2("person_id=" & ViewSV("Person_id", y)).length > 0 Then
                    ' Each item holds the "Surname Name" text, the surname_id and the person_id;
                    ' the visitation button later uses the value read from the selected item as a
                    ' surname_id.
                    Group_people.Items.Add(New ItemData5(ViewSV("Surname", y) & " " & ViewSV("Name", y), ViewSV("Surname_id", y), ViewSV("Person_id", y)))

                End If
            Next
            ' Total_people is cleared and stays hidden, so Care Plus lists show no count.
            Me.Total_people.Text = ""
        Catch ex As Exception
            ' Any exception ends the scan. Items already added stay in the list, and the Shown
            ' handler still enables the buttons if the list is not empty.
            err("Dashboard Analysing Child Safe Risk", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as Find_Care_Plus_Risk, but rows come from the status query filtered on status_id
    ''' = pass2.
    ''' </summary>
    Public Sub Find_Care_Plus_Status()
        Try
            total.Text = PassB
            percentage.Visible = False
            Total_people.Visible = False
            OpenSV2("SELECT * FROM [Qry_filter1_All] WHERE ([condition]=0 or [Condition]=1) And ([active]= 1 or [privacy]=1) ;")
            OpenSV("SELECT * FROM [Qry_Careplus_Dashboard_Status] WHERE [compliance_id]=" & pass3 & " AND status_id=" & pass2 & ";")
            For y As Integer = 0 To MaxRowSV Step 1
                If LRow2("person_id=" & ViewSV("Person_id", y)).length > 0 Then
                    Group_people.Items.Add(New ItemData5(ViewSV("Surname", y) & " " & ViewSV("Name", y), ViewSV("Surname_id", y), ViewSV("Person_id", y)))
                End If
            Next
            Me.Total_people.Text = ""
        Catch ex As Exception
            err("Dashboard Analysing Child Safe Status", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as Find_Care_Plus_Risk, with rows from the reviews query filtered on Reviews_id =
    ''' pass2.
    ''' </summary>
    Public Sub Find_Care_Plus_Review()
        Try
            total.Text = PassB
            percentage.Visible = False
            Total_people.Visible = False
            OpenSV2("SELECT * FROM [Qry_filter1_All] WHERE ([condition]=0 or [Condition]=1) And ([active]= 1 or [privacy]=1) ;")
            OpenSV("SELECT * FROM [Qry_Careplus_Dashboard_Reviews] WHERE [compliance_id]=" & pass3 & " AND Reviews_id=" & pass2 & ";")
            For y As Integer = 0 To MaxRowSV Step 1
                If LRow2("person_id=" & ViewSV("Person_id", y)).length > 0 Then
                    Group_people.Items.Add(New ItemData5(ViewSV("Surname", y) & " " & ViewSV("Name", y), ViewSV("Surname_id", y), ViewSV("Person_id", y)))
                End If
            Next
            Me.Total_people.Text = ""
        Catch ex As Exception
            err("Dashboard Analysing Child Safe Review", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as Find_Care_Plus_Risk, with rows from the procedure query filtered on
    ''' Procedure_id = pass2.
    ''' </summary>
    Public Sub Find_Care_Plus_Procedure()
        Try
            total.Text = PassB
            percentage.Visible = False
            Total_people.Visible = False
            OpenSV2("SELECT * FROM [Qry_filter1_All] WHERE ([condition]=0 or [Condition]=1) And ([active]= 1 or [privacy]=1) ;")
            OpenSV("SELECT * FROM [Qry_Careplus_Dashboard_Procedure] WHERE [compliance_id]=" & pass3 & " AND Procedure_id=" & pass2 & ";")
            For y As Integer = 0 To MaxRowSV Step 1
                If LRow2("person_id=" & ViewSV("Person_id", y)).length > 0 Then
                    Group_people.Items.Add(New ItemData5(ViewSV("Surname", y) & " " & ViewSV("Name", y), ViewSV("Surname_id", y), ViewSV("Person_id", y)))
                End If
            Next
            Me.Total_people.Text = ""
        Catch ex As Exception
            err("Dashboard Analysing Child Safe Procedure", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Works like Find_Care_Plus_Risk but shows results in the CarePlus_Event grid: the grid is
    ''' made visible and Group_people hidden. Every kept person is still added to both, so grid row
    ''' n and list item n refer to the same person, and the CellEnter handler can mirror the
    ''' selection.
    ''' </summary>
    Public Sub Find_Care_Plus_Event()
        Try
            Dim pp As String
            CarePlus_Event.Visible = True
            Group_people.Visible = False
            CarePlus_Event.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
            CarePlus_Event.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
            ' Header visual styles must be off for the header BackColor set on the next line to
            ' take effect in a DataGridView.
            CarePlus_Event.EnableHeadersVisualStyles = False
            CarePlus_Event.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            Call Change_To_Arial_10_Font(CarePlus_Event)
            Me.total.Text = PassB
            Me.percentage.Visible = False
            Me.Total_people.Visible = False
            OpenSV2("SELECT * FROM [Qry_filter1_All] WHERE ([condition]=0 or [Condition]=1) And ([active]= 1 or [privacy]=1) ;")
            OpenSV("SELECT * FROM [Qry_Careplus_Dashboard_Event] WHERE [compliance_id]=" & pass3 & " AND Event_id=" & pass2 & ";")
            For y As Integer = 0 To MaxRowSV Step 1
                If LRow2("person_id=" & ViewSV("Person_id", y)).length > 0 Then
                    pp = ViewSV("Surname", y) & " " & ViewSV("Name", y)
                    Group_people.Items.Add(New ItemData5(pp, ViewSV("Surname_id", y), ViewSV("Person_id", y)))
                    ' The second cell is event_date passed through Date_Short_Time. The row is
                    ' added right after the list item so the two indexes stay equal.
                    CarePlus_Event.Rows.Add(pp, Date_Short_Time(ViewSV("event_date", y)))
                End If
            Next
            Me.Total_people.Text = ""
            ' An empty grid is passed to Turn_Grid_On_Off with 0 and dummy_grid. Any exception
            ' from that call is swallowed here, so it never reaches the outer err report.
            Try
                If CarePlus_Event.Rows.Count <= 0 Then
                    Call Turn_Grid_On_Off(0, CarePlus_Event, dummy_grid)
                End If
            Catch ex2 As Exception
            End Try

        Catch ex As Exception
            err("Dashboard Analysing Child Safe Event", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Works like Find_Care_Plus_Event but fills CarePlus_Comment with each person's name and
    ''' description. Before filling, it widens and moves the window to make room for the comment
    ''' column.
    ''' </summary>
    Public Sub Find_Care_Plus_Comment()
        Try
            Dim pp As String
            ' Sets the form to 938 wide, places Panel1 at left 629 and moves the window 120 to the
            ' left. The shift is relative to the current position, so each call moves the window
            ' further left.
            Me.Width = 938
            Panel1.Left = 629
            Me.Left = Me.Left - 120
            CarePlus_Comment.Visible = True
            Group_people.Visible = False
            CarePlus_Comment.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
            CarePlus_Comment.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
            CarePlus_Comment.EnableHeadersVisualStyles = False
            CarePlus_Comment.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            Call Change_To_Arial_10_Font(CarePlus_Comment)
            Me.total.Text = PassB
            Me.percentage.Visible = False
            Me.Total_people.Visible = False
            OpenSV2("SELECT * FROM [Qry_filter1_All] WHERE ([condition]=0 or [Condition]=1) And ([active]= 1 or [privacy]=1) ;")
            OpenSV("SELECT * FROM [Qry_Careplus_Dashboard_Comment] WHERE [compliance_id]=" & pass3 & " AND Comment_id=" & pass2 & ";")
            For y As Integer = 0 To MaxRowSV Step 1
                If LRow2("person_id=" & ViewSV("Person_id", y)).length > 0 Then
                    pp = ViewSV("Surname", y) & " " & ViewSV("Name", y)
                    Group_people.Items.Add(New ItemData5(pp, ViewSV("Surname_id", y), ViewSV("Person_id", y)))
                    ' Cells are name then description, added directly after the matching list item
                    ' so the indexes line up.
                    CarePlus_Comment.Rows.Add(pp, ViewSV("description", y))

                End If
            Next
            Me.Total_people.Text = ""
            Try
                If CarePlus_Comment.Rows.Count <= 0 Then
                    Call Turn_Grid_On_Off(0, CarePlus_Comment, dummy_grid)
                End If
            Catch ex2 As Exception
            End Try
        Catch ex As Exception
            err("Dashboard Analysing Child Safe Comment", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Dispatches on pass1 to the finder for the requested category, then sets form_load and
    ''' enables or greys the list. Values -1 to -6 select the Care Plus finders. Other values go
    ''' through separate range tests: below 17, 20-36, 40-49, 50-51, 100-117, 150-167, 200-204 and
    ''' above 299. Values in the gaps, such as 17, 38 or 60, fill nothing and leave the list empty
    ''' and disabled.
    ''' </summary>
    Private Sub Dashboard_People_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim startage As Integer
        Try
            If pass1 = -1 Then
                Call Find_Care_Plus_Risk()
            ElseIf pass1 = -2 Then
                Call Find_Care_Plus_Status()
            ElseIf pass1 = -3 Then
                Call Find_Care_Plus_Review()
            ElseIf pass1 = -4 Then
                Call Find_Care_Plus_Procedure()
            ElseIf pass1 = -5 Then
                Call Find_Care_Plus_Event()
            ElseIf pass1 = -6 Then
                Call Find_Care_Plus_Comment()
            Else
                ' Covers 0 to 16 and also any negative value other than -1 to -6; find_church_info
                ' adds people only for pos 0 to 16, though its counts still run for other values.
                If pass1 < 17 Then
                    Call find_church_info(pass1)
                End If

                '18-19 reseverd
                If pass1 > 19 And pass1 < 37 Then
                    ' For 20 to 36 the age grid replaces the list on screen, and its two data
                    ' columns are tinted before find_age_info adds rows.
                    Age_Grid.Visible = True
                    Group_people.Visible = False
                    Age_Grid.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
                    Age_Grid.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
                    Age_Grid.EnableHeadersVisualStyles = False
                    Age_Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
                    Call Change_To_Arial_10_Font(Age_Grid)
                    Call find_age_info(pass1)
                End If

                ' # 37 to 39 reserved


                If pass1 > 39 And pass1 < 50 Then
                    ' Covers 40 to 49. The count label is set here because find_Condition_info
                    ' does not touch it.
                    Call find_Condition_info(pass1)
                    Me.Total_people.Text = "Total People = " & Group_people.Items.Count
                End If

                ' 50 and 51 call find_age_info without showing Age_Grid, because those positions
                ' add only list items (no birth date, no record) and never grid rows.
                If pass1 > 49 And pass1 < 52 Then
                    Call find_age_info(pass1)
                End If


                ' startage is pass1 - 100. Values 100 to 116 give bands 0 to 16 and are shown in
                ' date_grid, while 117 gives 17, which lists people without a date and keeps the
                ' list visible. Find_in_date does its own subtraction from pass1.
                If pass1 > 99 And pass1 < 118 Then
                    startage = pass1 - 100
                    If startage < 17 Then
                        date_grid.Visible = True
                        Group_people.Visible = False
                        date_grid.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
                        date_grid.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
                        date_grid.EnableHeadersVisualStyles = False
                        date_grid.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
                        Call Change_To_Arial_10_Font(date_grid)
                    End If
                    Call Find_in_date(pass1)
                End If

                ' Same as the 100 range with an offset of 150: 150 to 166 show date_grid, and 167
                ' lists families without a date.
                If pass1 > 149 And pass1 < 168 Then
                    startage = pass1 - 150
                    If startage < 17 Then
                        date_grid.Visible = True
                        Group_people.Visible = False
                        date_grid.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
                        date_grid.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
                        date_grid.EnableHeadersVisualStyles = False
                        date_grid.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
                        Call Change_To_Arial_10_Font(date_grid)
                    End If
                    Call Find_family_date(pass1)
                End If

                ' 200 to 204 run the total analysis, where pass6 picks the data source and pass1 -
                ' 200 the column.
                If pass1 > 199 And pass1 < 205 Then
                    Call Run_Group_Total_analayis()
                End If

                ' Above 299, pass6 picks the group kind and pass7 its id. Kinds 7, 8, 14 and 15
                ' are the date kinds, which show date_tag instead of the list.
                If pass1 > 299 Then
                    If pass6 = 7 Or pass6 = 8 Or pass6 = 14 Or pass6 = 15 Then
                        date_tag.Visible = True
                        Group_people.Visible = False
                        date_tag.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
                        date_tag.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
                        date_tag.EnableHeadersVisualStyles = False
                        date_tag.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
                        Call Change_To_Arial_10_Font(date_tag)
                    End If
                    Call Run_Group_analayis()
                End If
            End If
            '
            ' do it for all other reports
            '
100:        form_load = -1
            ' form_load is set to -1 just above, after all filling, so grid CellEnter events
            ' raised while rows were being added did not change the list selection.
            If Group_people.Items.Count > 0 Then
                btn_group_map.Enabled = True
                btn_group_email.Enabled = True
                btn_group_sms.Enabled = True
                Btn_Family_Visitation.Enabled = True
                btn_group_report.Enabled = True
                address2.Enabled = True
                ' Setting SelectedIndex to 0 raises SelectedIndexChanged, which loads the first
                ' person's address into address2.
                If Group_people.Items.Count > 0 Then
                    Group_people.SelectedIndex = 0
                End If

            Else
                ' An empty result disables and greys the list, and the action buttons are not
                ' enabled on this path.
                Group_people.Enabled = False
                Group_people.BackColor = Color.LightGray
            End If
        Catch ex As Exception
            err("Dashboard Analysing People Window", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the group analysis for pass1 above 299. pass6 selects the query, flags and mode passed
    ''' to Dashboard_Group_Analysis_Find, and pass7 is the id placed in the WHERE clause.
    ''' Group_people and the date_tag grid are both handed to that call. age_limit, marital and
    ''' gender are never assigned, so they pass 0 in every case.
    ''' </summary>
    Public Sub Run_Group_analayis()
        Dim cc As Integer
        Dim sql5 As String
        Dim report As Integer
        Dim ministry As Integer
        Dim list As Integer
        Dim age_limit As Integer
        Dim marital As Integer
        Dim gender As Integer

        ' Any pass6 outside 0 to 15 matches no case, so nothing is searched and the list is greyed
        ' below.
        Select Case pass6
            Case 0 'primary
                cc = 0
                sql5 = "SELECT * FROM qry_status_all where status_id =" & pass7 & ";"
                report = 0
                ministry = 0
                list = 0
                ' The first argument is 0 for the plain kinds, 1 for the individual date kinds (7,
                ' 8) and 2 for the family date kinds (14, 15). Apart from that and the query, only
                ' cc, report and ministry differ between the calls.
                Call Dashboard_Group_Analysis_Find(0, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)
            Case 1 'secondary
                cc = 0
                sql5 = "SELECT * FROM qry_group_all where group_id =" & pass7 & ";"
                report = 0
                ministry = 0
                list = 0
                Call Dashboard_Group_Analysis_Find(0, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)
            Case 2 'ministry group (adult)
                cc = 0
                sql5 = "SELECT * FROM qry_ministry_all where ministry_id =" & pass7 & ";"
                report = 0
                ' ministry is 1 here and 2 for case 3. Both cases run the same ministry_id query,
                ' so this flag is the only thing that tells the two apart.
                ministry = 1
                list = 0
                Call Dashboard_Group_Analysis_Find(0, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)
            Case 3 'ministry group (Child)
                cc = 0
                sql5 = "SELECT * FROM qry_ministry_all where ministry_id =" & pass7 & ";"
                report = 0
                ministry = 2
                list = 0
                Call Dashboard_Group_Analysis_Find(0, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)
            Case 4 'medical
                cc = 0
                sql5 = "SELECT * FROM qry_medical_all where medical_id =" & pass7 & ";"
                report = 0
                ministry = 0
                list = 0
                Call Dashboard_Group_Analysis_Find(0, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)
            Case 5 'relationship
                cc = 0
                sql5 = "SELECT * FROM qry_relationship_all where relationship_id =" & pass7 & ";"
                report = 0
                ministry = 0
                list = 0
                Call Dashboard_Group_Analysis_Find(0, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)
            Case 6 'occupation
                cc = 0
                sql5 = "SELECT * FROM tbl_occupation where occupation_id =" & pass7 & ";"
                report = 0
                ministry = 0
                list = 0
                Call Dashboard_Group_Analysis_Find(0, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)
            Case 7 'Start Date
                cc = 0
                sql5 = "SELECT * FROM qry_in_date_all where in_date_id =" & pass7 & ";"
                report = 0
                ministry = 0
                list = 0
                Call Dashboard_Group_Analysis_Find(1, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)
            Case 8 'End Date
                ' Cases 7 and 8 run the same in_date query in mode 1; only cc differs (0 versus
                ' 1).
                cc = 1
                sql5 = "SELECT * FROM qry_in_date_all where in_date_id =" & pass7 & ";"
                report = 0
                ministry = 0
                list = 0
                Call Dashboard_Group_Analysis_Find(1, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)
            Case 9 'Flexible  1
                cc = 0
                sql5 = "SELECT * FROM qry_flexi_all where flexi_id =" & pass7 & ";"
                report = 0
                ministry = 0
                list = 0
                Call Dashboard_Group_Analysis_Find(0, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)
            Case 10 'Flexible 2
                ' Cases 9 and 10 share the flexi query; cc 2 marks case 10.
                cc = 2
                sql5 = "SELECT * FROM qry_flexi_all where flexi_id =" & pass7 & ";"
                report = 0
                ministry = 0
                list = 0
                Call Dashboard_Group_Analysis_Find(0, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)
            ' Cases 11 and 12 pass identical queries and arguments, so any difference between them
            ' comes only from the pass7 id.
            Case 11 'SMS List
                cc = 0
                sql5 = "SELECT * FROM [qry_sms_all] WHERE [list_id] = " & pass7 & ";"
                report = 0
                ministry = 0
                list = 0
                Call Dashboard_Group_Analysis_Find(0, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)
            Case 12 'Non SMS List
                cc = 0
                sql5 = "SELECT * FROM [qry_sms_all] WHERE [list_id] = " & pass7 & ";"
                report = 0
                ministry = 0
                list = 0
                Call Dashboard_Group_Analysis_Find(0, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)
            Case 13 'family 
                cc = 0
                sql5 = "SELECT * FROM qry_family_all where family_group_id =" & pass7 & ";"
                ' report is 1 for the family kinds 13 to 15 and 0 for all others.
                report = 1
                ministry = 0
                list = 0
                Call Dashboard_Group_Analysis_Find(0, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)
            Case 14 ' family start date lookup
                cc = 0
                sql5 = "SELECT * FROM qry_family_date_all where family_date_id =" & pass7 & ";"
                report = 1
                ministry = 0
                list = 0
                Call Dashboard_Group_Analysis_Find(2, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)
            Case 15 ' family end lookup
                ' Cases 14 and 15 share the family date query and mode 2; cc 3 marks case 15.
                cc = 3
                sql5 = "SELECT * FROM qry_family_date_all where family_date_id =" & pass7 & ";"
                report = 1
                ministry = 0
                list = 0
                Call Dashboard_Group_Analysis_Find(2, list, sql5, report, age_limit, marital, gender, ministry, cc, Group_people, date_tag)

        End Select

        ' Greys the list when the analysis added no one; the Shown handler repeats this check
        ' afterwards.
        If Group_people.Items.Count = 0 Then
            Group_people.Enabled = False
            Group_people.BackColor = Color.LightGray
        End If
    End Sub
    ''' <summary>
    ''' Runs the totals for pass1 200 to 204. pass6 picks a source, kept in sql2 as a bare table or
    ''' query name rather than a full SELECT, and pass1 - 200 picks the column. A value of 0 lists
    ''' everyone, 1 and 2 call Dashboard_Group_Analysis_Find with column 1 or 2, and 3 or 4 match no
    ''' case, leaving the list empty and greyed. The SMS kinds 11 and 12 use a separate call and
    ''' return early.
    ''' </summary>
    Public Sub Run_Group_Total_analayis()

        Dim sql1 As Integer = 0
        Dim report As Integer = 0
        Dim sql2 As String = ""
        Dim ministry As Integer = 0
        Dim sql3 As String
        Dim marital As Integer
        Dim gender As Integer
        Dim column1 As Integer
        Dim build As String
        Dim errtext As Integer
        Dim marker As Integer
        Dim id_field1 As String
        Dim id_field2 As String
        Dim name_field As String
        Dim export1 As String
        ' sql1 defaults to 0 and is set to 1, 2 or 3 for the end date, second flexible and family
        ' end kinds. These match the cc values Run_Group_analayis uses for the same kinds.
        Select Case pass6
            Case = 0 'primary
                sql2 = "qry_status_all"
            Case = 1 'secondary
                sql2 = "qry_group_all"
            Case = 2 'ministry (adult)
                sql2 = "qry_ministry_all"
                ministry = 1
            Case = 3 'ministry (child)
                sql2 = "qry_ministry_all"
                ministry = 2
            Case = 4 'medical
                sql2 = "qry_medical_all"
            Case = 5 'relationship
                sql2 = "qry_relationship_all"
            Case = 6 'occupation
                sql2 = "tbl_occupation"
            Case = 7 'Start Date
                sql2 = "qry_in_date_all"
            Case = 8  'End Date
                sql2 = "qry_in_date_all"
                sql1 = 1
            Case = 9  'Flexible 1
                sql2 = "qry_flexi_all"
            Case = 10  'Flexible 2
                sql2 = "qry_flexi_all"
                sql1 = 2
            ' For the SMS list kind, the list names come from tbl_list_name with list_type 2, and
            ' case 12 uses list_type 1. build selects them and sql3 selects them sorted by
            ' list_name.
            Case = 11  'SMS List
                marker = 0
                sql1 = 0
                build = "SELECT * FROM [tbl_list_name] WHERE [list_type] = 2;"
                sql3 = "SELECT * FROM [tbl_list_name] WHERE [list_type] = 2 ORDER BY list_name;"
                sql2 = "qry_sms_all"
                id_field1 = "list_id" 'dont rename
                id_field2 = "list_id" 'dont rename
                report = 0
                name_field = "list_name" 'dont rename
                ministry = 0
                export1 = "SMS List"
                ' With pass1 = 200, everyone is listed first and
                ' Dashboard_Group_Analysis_Find_Email_SMS still runs afterwards with column1 left
                ' at 0; 201 and 202 set column1 to 1 or 2.
                Select Case pass1 - 200
                    Case = 0 'all in list
                        Call find_Group_Dashboard_everyone(Group_people)
                    Case = 1 'primary
                        report = 0
                        column1 = 1
                    Case = 2 'primary
                        report = 0
                        column1 = 2
                End Select
                Call Dashboard_Group_Analysis_Find_Email_SMS(Group_people, marker, sql2, build, sql3, id_field1, id_field2, report, name_field, column1, marital, gender, export1, ministry, sql1)
                ' Returns before the shared Select below and its grey-out check; the Shown
                ' handler's own empty-list check still applies.
                Exit Sub
            Case = 12  'Non SMS List
                marker = 0
                sql1 = 0
                build = "SELECT * FROM [tbl_list_name] WHERE [list_type] = 1;"
                sql3 = "SELECT * FROM [tbl_list_name] WHERE [list_type] = 1 ORDER BY list_name;"
                sql2 = "qry_sms_all"
                id_field1 = "list_id" 'dont rename
                id_field2 = "list_id" 'dont rename
                report = 0
                name_field = "list_name" 'dont rename
                ministry = 0
                export1 = "SMS List"
                Select Case pass1 - 200
                    Case = 0 'all in list
                        Call find_Group_Dashboard_everyone(Group_people)
                    Case = 1 'primary
                        report = 0
                        column1 = 1
                    Case = 2 'primary
                        report = 0
                        column1 = 2
                End Select
                Call Dashboard_Group_Analysis_Find_Email_SMS(Group_people, marker, sql2, build, sql3, id_field1, id_field2, report, name_field, column1, marital, gender, export1, ministry, sql1)
                Exit Sub
            Case = 13  'family listing
                report = 1
                sql2 = "qry_family_all"
            Case = 14  'family start
                report = 1
                sql2 = "qry_family_date_all"
            Case = 15  'family end
                report = 1
                sql1 = 3
                sql2 = "qry_family_date_all"
        End Select
        ' Only 0, 1 and 2 are handled. errtext, marital and gender are never assigned and pass 0.
        Select Case pass1 - 200

            Case = 0 'all in list
                Call find_Group_Dashboard_everyone(Group_people)
            Case = 1 'primary
                column1 = 1
                ' The argument order differs from Run_Group_analayis: here the second argument is
                ' column1, the fifth is errtext, and the source is the bare name in sql2.
                Call Dashboard_Group_Analysis_Find(0, column1, sql2, report, errtext, marital, gender, ministry, sql1, Group_people, Me.date_tag)
            Case = 2 'primary
                column1 = 2
                Call Dashboard_Group_Analysis_Find(0, column1, sql2, report, errtext, marital, gender, ministry, sql1, Group_people, Me.date_tag)
        End Select

        If Group_people.Items.Count = 0 Then
            Group_people.Enabled = False
            Group_people.BackColor = Color.LightGray
        End If
    End Sub
    ''' <summary>
    ''' Lists people by a condition or flag chosen by pos 40 to 49. Report_DB loads
    ''' Qry_analysis_condition as table "XX". For each person in Dash_Master_Table, the matching XX
    ''' rows are tested. Condition 0 to 3 maps to pos 46 to 49, and the flags active, Privacy,
    ''' Prospect, Archive, Contact and Decease equal to 1 map to pos 40 to 45.
    ''' </summary>
    Public Sub find_Condition_info(ByVal pos As Integer)
        Dim report_sql(0) As String
        Dim sql As String
        Dim condition As Integer
        Dim report_table(0) As String
        report_sql(0) = "SELECT * FROM [Qry_analysis_condition] ;"
        report_table(0) = "XX"
        Call Report_DB(report_sql, report_table)
        ' Dash_Master_Table columns are read by position: 0 surname text, 1 first name, 2
        ' surname_id, 3 person_id. Every finder below reads the same layout.
        For x As Integer = 0 To Dash_Master_Table.Rows.Count - 1 Step 1
            Dim personid As Integer = Dash_Master_Table.Rows(x).Item(3)
            Dim surnameid As Integer = Dash_Master_Table.Rows(x).Item(2)
            Dim surnametext As String = Dash_Master_Table.Rows(x).Item(0)
            Dim firstname As String = Dash_Master_Table.Rows(x).Item(1)
            sql = ""
            ' A person is added once for each XX row that matches pos, so a person with two
            ' matching rows appears twice.
            For Each a In Family_Table_Data("XX", "person_id=" & personid)
                condition = Mrow(a, "Condition")
                ' Example: Condition 2 adds the person only when pos is 48; condition values
                ' outside 0 to 3 add nobody through this block.
                Select Case condition
                    Case 0
                        If pos = 46 Then
                            Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                        End If
                    Case 1
                        If pos = 47 Then
                            Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                        End If
                    Case 2
                        If pos = 48 Then
                            Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                        End If
                    Case 3
                        If pos = 49 Then
                            Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                        End If
                End Select
                ' The flag tests are independent of the condition test, so with pos 40 an active
                ' person is listed whatever their condition.
                If Mrow(a, "active") = 1 Then
                    If pos = 40 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If Mrow(a, "Privacy") = 1 Then
                    If pos = 41 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If Mrow(a, "Prospect") = 1 Then
                    If pos = 42 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If Mrow(a, "Archive") = 1 Then
                    If pos = 43 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If Mrow(a, "Contact") = 1 Then
                    If pos = 44 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If Mrow(a, "Decease") = 1 Then
                    If pos = 45 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
            Next
        Next

        ' Greys the list when nothing matched; Shown then sets the Total People label to the
        ' count, 0 in that case.
        If Group_people.Items.Count = 0 Then
            Group_people.Enabled = False
            Group_people.BackColor = Color.LightGray
        End If
    End Sub
    ''' <summary>
    ''' Buckets people by age at the date PassB, either for pos 20 to 36 (five-year bands shown in
    ''' Age_Grid) or for pos 50 and 51 (list only). Birthdates come from tbl_personal_details,
    ''' loaded as "XX" through Report_DB and read per person_id. Each band match adds a grid row and
    ''' a list item together, keeping row and item indexes equal.
    ''' </summary>
    Public Sub find_age_info(ByVal pos As Integer)
        Dim no_dob_count As Integer
        Dim no_record_count As Integer
        Dim report_sql(0) As String
        Dim age As Integer
        Dim sql As String
        Dim report_table(0) As String
        ' PassB is converted to a Date here, so it must hold text that parses as a date, or the
        ' conversion throws before any row is read.
        Dim tdate As Date = PassB
        Dim marker As Integer = pass3
        report_sql(0) = "SELECT * FROM [tbl_personal_details] ;"
        report_table(0) = "XX"
        Call Report_DB(report_sql, report_table)
        For x As Integer = 0 To Dash_Master_Table.Rows.Count - 1 Step 1
            Dim personid As Integer = Dash_Master_Table.Rows(x).Item(3)
            Dim surnameid As Integer = Dash_Master_Table.Rows(x).Item(2)
            Dim surnametext As String = Dash_Master_Table.Rows(x).Item(0)
            Dim firstname As String = Dash_Master_Table.Rows(x).Item(1)
            sql = ""
            ' marker2 stays 0 for a person unless a row with a birthdate is seen. The Dim with = 0
            ' inside the loop resets it for each person.
            Dim marker2 As Integer = 0
            For Each a In Family_Table_Data("XX", "person_id=" & personid)
                sql = Date_Short_Time(Mrow(a, "birthdate"))
                ' An empty formatted birthdate ends this person's rows with marker2 still 0, so
                ' the person is later counted as having no record (pos 51).
                If Len(sql) = 0 Then
                    Exit For
                End If
                ' A date string containing "1800" is counted in no_dob_count and listed only for
                ' pos 50. marker2 is set so the person is not also counted as having no record.
                If InStr(sql, "1800") > 0 Then
                    marker2 = -1
                    If pos = 50 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                    no_dob_count = no_dob_count + 1
                    Exit For
                End If
                ' The formatted string is converted back to a Date for the age calculation.
                Dim dtx As Date = sql
                marker2 = -1
                Dim case1 As Integer = DateDiff("d", dtx, tdate, FirstDayOfWeek.Sunday) / 365
                ' Band mapping: pos 20 takes ages up to 5, then there is one pos per five years
                ' with inclusive upper bounds, up to pos 36 for over 80. Example: age 42 passes 40
                ' < 42 <= 45, so the person is listed only when pos is 28. Age 5 falls in pos 20
                ' and age 6 in pos 21.
                age = Workout_Age(dtx, tdate)
                If age <= 5 Then
                    If pos = 20 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If age > 5 And age <= 10 Then
                    If pos = 21 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If age > 10 And age <= 15 Then
                    If pos = 22 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If age > 15 And age <= 20 Then
                    If pos = 23 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If age > 20 And age <= 25 Then
                    If pos = 24 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If age > 25 And age <= 30 Then
                    If pos = 25 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If age > 30 And age <= 35 Then
                    If pos = 26 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If age > 35 And age <= 40 Then
                    If pos = 27 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If age > 40 And age <= 45 Then
                    If pos = 28 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If age > 45 And age <= 50 Then
                    If pos = 29 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If age > 50 And age <= 55 Then
                    If pos = 30 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If age > 55 And age <= 60 Then
                    If pos = 31 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If age > 60 And age <= 65 Then
                    If pos = 32 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If age > 65 And age <= 70 Then
                    If pos = 33 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If age > 70 And age <= 75 Then
                    If pos = 34 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                If age > 75 And age <= 80 Then
                    If pos = 35 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
                ' Ages above 80 have no upper limit and all go to pos 36.
                If age > 80 Then
                    If pos = 36 Then
                        Call Age_add_people(surnametext & " " & firstname, sql, age)
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                End If
            Next
            ' People with no birthdate row at all, or whose first row is empty, are listed for pos
            ' 51 and counted in no_record_count.
            If marker2 = 0 Then
                If pos = 51 Then
                    Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                End If
                no_record_count = no_record_count + 1
            End If
        Next
        ' When no band rows were added, the empty grid is passed to Turn_Grid_On_Off; this
        ' includes pos 50 and 51, which never add grid rows. Errors from that call are ignored.
        Try
            If Age_Grid.Rows.Count <= 0 Then
                Turn_Grid_On_Off(0, Age_Grid, dummy_grid)
            End If
        Catch ex2 As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Appends one Age_Grid row with the name, the formatted birthdate and the age. Callers add the
    ''' matching list item in the same step, which the row-index selection mirroring depends on.
    ''' </summary>
    Public Sub Age_add_people(ByVal nm As String, ByVal dt As String, ByVal age As Integer)
        Dim n As Integer = Age_Grid.Rows.Add()
        Age_Grid.Rows(n).Cells(0).Value = nm
        Age_Grid.Rows(n).Cells(1).Value = dt
        Age_Grid.Rows(n).Cells(2).Value = age
    End Sub
    ''' <summary>
    ''' Same as Age_add_people for date_grid. Here dt is the formatted individual or family date,
    ''' and age is the value Workout_Age gave for that date.
    ''' </summary>
    Public Sub Date_add_people(ByVal nm As String, ByVal dt As String, ByVal age As Integer)
        Dim n As Integer = date_grid.Rows.Add()
        date_grid.Rows(n).Cells(0).Value = nm
        date_grid.Rows(n).Cells(1).Value = dt
        date_grid.Rows(n).Cells(2).Value = age
    End Sub
    ''' <summary>
    ''' Lists people for pos 0 to 16 from Qry_analysis_people. pos 0 is everyone, 1 and 2 are adults
    ''' and children, 3 to 6 are male or female adults and children, 7 to 9 are male, female and
    ''' unknown gender, and 10 to 16 are marital groups of adults. Counters for families, adults,
    ''' genders and marital groups are kept alongside the list.
    ''' </summary>
    Public Sub find_church_info(ByVal pos As Integer)
        Dim family_count As Integer
        Dim adult_count As Integer
        Dim child_count As Integer
        Dim male_count As Integer
        Dim male_adult_count As Integer
        Dim male_child_count As Integer
        Dim female_count As Integer
        Dim female_adult_count As Integer
        Dim female_child_count As Integer
        Dim unknown_gender_count As Integer
        Dim marital_count1 As Integer
        Dim marital_count2 As Integer
        Dim marital_count3 As Integer
        Dim marital_count4 As Integer
        Dim marital_count5 As Integer
        Dim marital_count6 As Integer
        Dim marital_count7 As Integer
        Dim report_sql(0) As String
        Dim surnameid2 As Integer
        Dim age As Integer
        Dim marital_flag As Integer
        Dim marital As Integer
        Dim report_table(0) As String
        ' tdate converts PassB to a Date; pass3 also serves below as the adult age threshold.
        Dim tdate As Date = PassB
        Dim marker As Integer = pass3
        ' surnameid2 remembers the previous person's surname_id, and family_count rises whenever
        ' it changes. It therefore counts distinct families only when rows of one surname_id are
        ' adjacent; for example, surname_ids 4, 4, 9, 4 give 3.
        surnameid2 = 0
        report_sql(0) = "SELECT * FROM [Qry_analysis_people] ;"
        report_table(0) = "XX"
        Call Report_DB(report_sql, report_table)
        For x As Integer = 0 To Dash_Master_Table.Rows.Count - 1 Step 1
            Dim personid As Integer = Dash_Master_Table.Rows(x).Item(3)
            Dim surnameid As Integer = Dash_Master_Table.Rows(x).Item(2)
            Dim surnametext As String = Dash_Master_Table.Rows(x).Item(0)
            Dim firstname As String = Dash_Master_Table.Rows(x).Item(1)
            Dim marker1 As Integer
            Dim marker2 As Integer
            ' pos 0 lists every person once, regardless of their XX rows.
            If pos = 0 Then
                Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
            End If
            ' marker1 and marker2 are declared inside the loop without an initialiser, and such a
            ' VB local keeps its value across iterations, so they are reset to 0 here for each
            ' person.
            marker1 = 0
            marker2 = 0
            If surnameid2 <> surnameid Then
                surnameid2 = surnameid
                family_count = family_count + 1
            End If
            For Each a In Family_Table_Data("XX", "person_id=" & personid)
                Dim birthdate As String = Mrow(a, "birthdate")
                ' A non-empty birthdate gives an age at tdate. Ages of 139 or less decide adult
                ' versus child by age and jump to a1, skipping the position1 test, while empty
                ' birthdates and larger ages fall through to position1.
                If Len(birthdate) > 0 Then
                    age = Workout_Age(birthdate, tdate)
                    If age <= 139 Then
                        ' age > pass3 - 1 means age >= pass3. With pass3 = 18, an 18-year-old is
                        ' an adult and a 17-year-old a child.
                        If age > pass3 - 1 Then
                            If pos = 1 Then
                                Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                            End If
                            adult_count = adult_count + 1
                            marital_flag = -1
                            marker1 = -1
                        Else
                            If pos = 2 Then
                                Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                            End If
                            child_count = child_count + 1
                            marital_flag = 0
                            marker2 = -1
                        End If
                        GoTo a1
                    End If
                End If
                ' Without a usable age, position1 below 3 counts as adult and 3 or more as child.
                ' If CInt cannot convert the value, it throws, and the exception reaches the Shown
                ' handler's err report.
                If CInt(Mrow(a, "position1")) < 3 Then
                    If pos = 1 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                    adult_count = adult_count + 1
                    marital_flag = -1
                    marker1 = -1
                Else
                    If pos = 2 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                    child_count = child_count + 1
                    marital_flag = 0
                    marker2 = -1
                End If
' Both classification paths meet here; marker1 or marker2 and marital_flag now describe this row.
a1:             Dim gender As Integer
                gender = Mrow(a, "Gender")
                ' Gender 1 feeds pos 7 and, with the adult or child marker, pos 3 or 5. Gender 2
                ' feeds pos 8, 4 and 6, gender 0 feeds only pos 9, and other values feed none.
                If gender = 1 Then
                    If pos = 7 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                    male_count = male_count + 1
                    If marker1 = -1 Then
                        If pos = 3 Then
                            Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                        End If
                        male_adult_count = male_adult_count + 1
                    End If
                    If marker2 = -1 Then
                        If pos = 5 Then
                            Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                        End If
                        male_child_count = male_child_count + 1
                    End If
                End If
                If gender = 2 Then
                    female_count = female_count + 1
                    If pos = 8 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                    If marker1 = -1 Then
                        If pos = 4 Then
                            Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                        End If
                        female_adult_count = female_adult_count + 1
                    End If
                    If marker2 = -1 Then
                        If pos = 6 Then
                            Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                        End If
                        female_child_count = female_child_count + 1
                    End If
                End If
                If gender = 0 Then
                    If pos = 9 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                    End If
                    unknown_gender_count = unknown_gender_count + 1
                End If
                ' Marital groups apply only to rows classed as adults (marital_flag -1).
                If marital_flag = -1 Then
                    marital = Mrow(a, "Marital")
                    ' The seven groups overlap, so one code can fall in several. Example: marital
                    ' 10 adds the person for pos 10, 14 and 16 and raises counts 1, 5 and 7.
                    ' Marital 14 matches pos 12 and 16.
                    If marital = 1 Or marital = 8 Or marital = 9 Or marital = 10 Then
                        If pos = 10 Then
                            Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                        End If
                        marital_count1 = marital_count1 + 1
                    End If
                    If marital = 2 Or marital = 11 Or marital = 12 Or marital = 13 Then
                        If pos = 11 Then
                            Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                        End If
                        marital_count2 = marital_count2 + 1
                    End If
                    If marital = 3 Or marital = 14 Then
                        If pos = 12 Then
                            Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                        End If
                        marital_count3 = marital_count3 + 1
                    End If
                    If marital = 4 Or marital = 15 Then
                        If pos = 13 Then
                            Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                        End If
                        marital_count4 = marital_count4 + 1
                    End If
                    If marital = 5 Or marital = 8 Or marital = 10 Then
                        If pos = 14 Then
                            Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                        End If
                        marital_count5 = marital_count5 + 1
                    End If
                    If marital = 6 Or marital = 11 Then
                        If pos = 15 Then
                            Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                        End If
                        marital_count6 = marital_count6 + 1
                    End If
                    If marital = 7 Or marital = 9 Or marital = 10 Or marital = 12 Or marital = 13 Or marital = 14 Or marital = 15 Then
                        If pos = 16 Then
                            Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                        End If
                        marital_count7 = marital_count7 + 1
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Buckets people by the years since their individual date of kind pass6 (from
    ''' tbl_individual_date, in_date_id = pass6), measured at PassB. pos arrives as pass1 and is
    ''' reduced by 100 to 0..17. Values 0 to 16 are the same five-year bands as find_age_info, shown
    ''' in date_grid with the age in the list text, and 17 lists people without a date.
    ''' </summary>
    Sub Find_in_date(ByVal pos As Integer)
        Dim total_years As Integer
        pos = pos - 100
        Call CursorBusy()
        Dim total1(16) As Integer
        Dim report_sql(0) As String
        Dim age As Integer
        Dim report_table(0) As String
        Dim tdate As Date = PassB
        Dim no_dob_count As Integer
        ' The id here is pass6, not pass7 as in the group analysis.
        report_sql(0) = "SELECT * FROM [tbl_individual_date] WHERE [in_date_id]=" & pass6 & ";"
        report_table(0) = "XX"
        Call Report_DB(report_sql, report_table)
        For x As Integer = 0 To Dash_Master_Table.Rows.Count - 1 Step 1
            Dim personid As Integer = Dash_Master_Table.Rows(x).Item(3)
            Dim surnameid As Integer = Dash_Master_Table.Rows(x).Item(2)
            Dim surnametext As String = Dash_Master_Table.Rows(x).Item(0)
            Dim firstname As String = Dash_Master_Table.Rows(x).Item(1)
            Dim sql = ""
            ' Declared with = 0 inside the loop, so each person starts unmarked; it turns -1 only
            ' when a usable date is found.
            Dim marker2 = 0
            For Each a In Family_Table_Data("XX", "person_id=" & personid)
                sql = Date_Short_Time(Mrow(a, "in_date"))
                If Len(sql) = 0 Then
                    Exit For
                End If
                ' A date string containing "1800" ends this person's rows without setting marker2,
                ' so they are listed under pos 17 like people with no date.
                If InStr(sql, "1800") > 0 Then
                    Exit For
                End If
                Dim dtx As Date = sql
                marker2 = -1
                Dim case1 As Integer = DateDiff("d", dtx, tdate, FirstDayOfWeek.Sunday) / 365
                total_years = total_years + case1
                ' The band tests match find_age_info, with pos shifted to start at 0. Example:
                ' pass1 = 107 gives pos 7, which takes values over 35 up to 40, so a date 38 years
                ' back lists the person as "Surname First (38 )".
                age = Workout_Age(dtx, tdate)
                If age <= 5 Then
                    If pos = 0 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 5 And age <= 10 Then
                    If pos = 1 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 10 And age <= 15 Then
                    If pos = 2 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 15 And age <= 20 Then
                    If pos = 3 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 20 And age <= 25 Then
                    If pos = 4 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 25 And age <= 30 Then
                    If pos = 5 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 30 And age <= 35 Then
                    If pos = 6 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 35 And age <= 40 Then
                    If pos = 7 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 40 And age <= 45 Then
                    If pos = 8 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 45 And age <= 50 Then
                    If pos = 9 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 50 And age <= 55 Then
                    If pos = 10 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 55 And age <= 60 Then
                    If pos = 11 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 60 And age <= 65 Then
                    If pos = 12 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 65 And age <= 70 Then
                    If pos = 13 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 70 And age <= 75 Then
                    If pos = 14 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 75 And age <= 80 Then
                    If pos = 15 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 80 Then
                    If pos = 16 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
            Next
            ' pos 17 lists the person without a grid row, which is why Shown keeps the list
            ' visible for that value.
            If marker2 = 0 Then
                If pos = 17 Then
                    Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                End If
            End If
        Next
        ' With rows, the current row is deselected so no row starts highlighted; with none, the
        ' grid goes to Turn_Grid_On_Off. Errors here are ignored, for example when CurrentRow is
        ' Nothing.
        Try
            If date_grid.Rows.Count > 0 Then
                If date_grid.CurrentRow.Index > -1 Then
                    date_grid.Rows(date_grid.CurrentRow.Index).Selected = False
                End If
            Else
                Turn_Grid_On_Off(0, date_grid, dummy_grid)
            End If
        Catch ex2 As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same as Find_in_date with an offset of 150, but the dates come from tbl_family_date
    ''' (family_date_id = pass6). pos 17 lists members of families without a date.
    ''' </summary>
    Sub Find_family_date(ByVal pos As Integer)
        Dim total_years As Integer
        pos = pos - 150
        Call CursorBusy()
        Dim total1(16) As Integer
        Dim report_sql(0) As String
        Dim age As Integer
        Dim report_table(0) As String
        Dim tdate As Date = PassB
        Dim no_dob_count As Integer
        report_sql(0) = "SELECT * FROM [tbl_family_date] WHERE [family_date_id]=" & pass6 & ";"
        report_table(0) = "XX"
        Call Report_DB(report_sql, report_table)
        For x As Integer = 0 To Dash_Master_Table.Rows.Count - 1 Step 1
            Dim personid As Integer = Dash_Master_Table.Rows(x).Item(3)
            Dim surnameid As Integer = Dash_Master_Table.Rows(x).Item(2)
            Dim surnametext As String = Dash_Master_Table.Rows(x).Item(0)
            Dim firstname As String = Dash_Master_Table.Rows(x).Item(1)
            Dim sql = ""
            Dim marker2 = 0
            ' Filtering on surname_id rather than person_id gives everyone who shares a surname_id
            ' the same date and band.
            For Each a In Family_Table_Data("XX", "surname_id=" & surnameid)
                sql = Date_Short_Time(Mrow(a, "family_date"))
                If Len(sql) = 0 Then
                    Exit For
                End If
                If InStr(sql, "1800") > 0 Then
                    Exit For
                End If
                Dim dtx As Date = sql
                marker2 = -1
                Dim case1 As Integer = DateDiff("d", dtx, tdate, FirstDayOfWeek.Sunday) / 365
                total_years = total_years + case1
                age = Workout_Age(dtx, tdate)
                If age <= 5 Then
                    If pos = 0 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 5 And age <= 10 Then
                    If pos = 1 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 10 And age <= 15 Then
                    If pos = 2 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 15 And age <= 20 Then
                    If pos = 3 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 20 And age <= 25 Then
                    If pos = 4 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 25 And age <= 30 Then
                    If pos = 5 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 30 And age <= 35 Then
                    If pos = 6 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 35 And age <= 40 Then
                    If pos = 7 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 40 And age <= 45 Then
                    If pos = 8 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 45 And age <= 50 Then
                    If pos = 9 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 50 And age <= 55 Then
                    If pos = 10 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 55 And age <= 60 Then
                    If pos = 11 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 60 And age <= 65 Then
                    If pos = 12 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 65 And age <= 70 Then
                    If pos = 13 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 70 And age <= 75 Then
                    If pos = 14 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 75 And age <= 80 Then
                    If pos = 15 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
                If age > 80 Then
                    If pos = 16 Then
                        Group_people.Items.Add(New ItemData5(surnametext & " " & firstname & " (" & age & " )", surnameid, personid))
                        Call Date_add_people(surnametext & " " & firstname, sql, age)
                    End If
                End If
            Next
            If marker2 = 0 Then
                If pos = 17 Then
                    Group_people.Items.Add(New ItemData5(surnametext & " " & firstname, surnameid, personid))
                End If
            End If
        Next
        ' Unlike Find_in_date, a non-empty grid keeps its current row selection.
        Try
            If date_grid.Rows.Count <= 0 Then
                Call Turn_Grid_On_Off(0, date_grid, dummy_grid)
            End If
        Catch ex2 As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds the master table from the list, and a True result from Make_Master_Table stops here
    ''' without opening the report dialog. pass5 = 0 sets Default_Report_Format to -1 and any other
    ''' value sets it to 0, before Floating_Tree_Control opens modally.
    ''' </summary>
    Private Sub btn_group_report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_group_report.Click
        If Make_Master_Table(Group_people, 1) = True Then
            Exit Sub
        End If
        If pass5 = 0 Then
            Default_Report_Format = -1
        Else
            Default_Report_Format = 0
        End If
        Floating_Tree_Control.ShowDialog()
    End Sub
    ''' <summary>
    ''' Stores the value ListItemD2 returns for the list in pass2, then opens Mapping_Control
    ''' modally.
    ''' </summary>
    Private Sub btn_group_map_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_group_map.Click
        If Group_people.Items.Count = -1 Then
            MsgBox("Please select the person you wish to view mapping with.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        pass2 = ListItemD2(Group_people, 1, -1)
        Mapping_Control.ShowDialog()
    End Sub

    ''' <summary>
    ''' Does nothing when Secure_Test(11) is greater than 0. Otherwise it sets pass1 to 0 and
    ''' Email_Mode to 10 before the email dialog opens modally. After that, pass1 is 0, so later
    ''' list selections skip the pass1 &gt; 299 detail loading in Group_people_SelectedIndexChanged.
    ''' </summary>
    Private Sub btn_group_email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_group_email.Click
        If Secure_Test(11) > 0 Then
        Else
            If Group_people.Items.Count = -1 Then
                MsgBox("No people exist in this group for sending an email to.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            pass1 = 0
            Email_Mode = 10
            B_Flexible_Email_Control.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the email button, using Secure_Test(10), Sms_Mode 8 and the SMS dialog; it also
    ''' leaves pass1 at 0.
    ''' </summary>
    Private Sub btn_group_sms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_group_sms.Click
        If Secure_Test(10) > 0 Then

        Else
            If Group_people.Items.Count = -1 Then
                MsgBox("No people exist in this group for sending a SMS message to.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            pass1 = 0
            Sms_Mode = 8
            B_Flexible_Sms_Control.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Opens a visitation request for the selected family after several checks, each of which ends
    ''' the handler. The checks are Secure_Test(47) above 0, Network_Check_Lock_area(1) or
    ''' Network_Lock_Area(2) returning -1, and visitation_setup_lock_check returning -1. The lock
    ''' check runs before the lock call.
    ''' </summary>
    Private Sub Btn_Family_Visitation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Family_Visitation.Click
        Try
            If Secure_Test(47) > 0 Then ''add_pastoral_visitation
                Exit Sub
            End If
            If Group_people.Items.Count = -1 Then
                MsgBox("Please select the person you wish to add a visitation request.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Network_Check_Lock_area(1) = -1 Then
                Exit Sub
            End If
            If Network_Lock_Area(2) = -1 Then
                Exit Sub
            End If

            If visitation_setup_lock_check() = -1 Then
                Exit Sub
            End If

            Dim Member_list_id As Integer
            ' With no selection, Member_list_id stays 0 and is used as the surname_id in the
            ' address book query.
            If Group_people.SelectedIndex > -1 Then
                Member_list_id = ListItemD2(Group_people, 1, -1)
            End If
            ' populate name field
            OpenSV("SELECT * FROM [qry_Pastoral_address_book_include_decease] where surname_id=" & Member_list_id & ";")

            ' Builds the display name from the address book rows for that surname_id, which the
            ' query returns with deceased people included. The first row gives the surname and, if
            ' its decease is 0, its Left1(name, 1) part. Later living members add " & " and their
            ' part. Example: surname S and name parts A (living), T (deceased), K (living) give "S
            ' A & K".
            Dim namer As String = ""
            Dim surnamer As String = ""
            Dim marker2 As Integer = 0
            For x As Integer = 0 To MaxRowSV Step 1
                If marker2 = 0 Then
                    surnamer = ViewSV("surname", x)
                    If ViewSV("decease", x) = 0 Then
                        namer = Left1(ViewSV("name", x), 1)
                    End If
                    marker2 = -1
                ElseIf ViewSV("decease", x) = 0 Then
                    If Len(namer) > 0 Then
                        namer = namer & " & " & Left1(ViewSV("name", x), 1)
                    Else
                        namer = Left1(ViewSV("name", x), 1)
                    End If
                End If
            Next

            ' The selected id and the built name go out through pass1 and PassA before the request
            ' dialog opens, so pass1 no longer holds the category afterwards.
            pass1 = Member_list_id

            PassA = surnamer & " " & namer
            Pastoral_Visitation_Request.ShowDialog()
        Catch ex As Exception
            err("dashboard Display visitation Event", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected person's address into address2 on every selection. In group analysis mode
    ''' (pass1 above 299), the medical, relationship and flexible kinds (pass6 4, 5, 9 or 10) also
    ''' load their details for the id in pass7.
    ''' </summary>
    Private Sub Group_people_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Group_people.SelectedIndexChanged
        Call load_address(Group_people, address2, 2)

        If pass1 > 299 And pass6 = 4 Then
            Dim Mid = pass7
            load_Medical_Details_Dashboard(address2, Mid, Group_people)
        End If

        If pass1 > 299 And pass6 = 5 Then
            Dim Mid = pass7
            Call Load_Relationship_Details_dashboard(address2, Mid, Group_people)
        End If

        If pass1 > 299 And (pass6 = 9 Or pass6 = 10) Then
            Dim Mid = pass7
            Call load_Flexi_Details_Dashboard(address2, Mid, Group_people)
        End If
    End Sub

    ''' <summary>
    ''' Copies the grid's current row index onto Group_people, relying on rows and list items having
    ''' been added in step. It acts only after Shown sets form_load to -1, and any exception, such
    ''' as no current row or an index beyond the list, is ignored.
    ''' </summary>
    Private Sub Age_Grid_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Age_Grid.CellEnter
        Try
            If form_load = -1 Then
                Group_people.SelectedIndex = Age_Grid.CurrentRow.Index
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same selection mirroring as Age_Grid_CellEnter, for date_grid.
    ''' </summary>
    Private Sub date_grid_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles date_grid.CellEnter
        Try
            If form_load = -1 Then
                Group_people.SelectedIndex = date_grid.CurrentRow.Index
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same mirroring for date_tag, which is handed to Dashboard_Group_Analysis_Find together with
    ''' the list it must line up with.
    ''' </summary>
    Private Sub date_tag_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles date_tag.CellEnter
        Try
            If form_load = -1 Then
                Group_people.SelectedIndex = date_tag.CurrentRow.Index
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub percentage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles percentage.Click

    End Sub

    Private Sub date_tag_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles date_tag.CellContentClick

    End Sub

    Private Sub CarePlus_Event_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CarePlus_Event.CellContentClick

    End Sub

    ''' <summary>
    ''' Same mirroring for CarePlus_Event, whose rows are added in step with the list in
    ''' Find_Care_Plus_Event.
    ''' </summary>
    Private Sub CarePlus_Event_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CarePlus_Event.CellEnter
        Try
            If form_load = -1 Then
                Group_people.SelectedIndex = CarePlus_Event.CurrentRow.Index
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CarePlus_Comment_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CarePlus_Comment.CellContentClick

    End Sub

    ''' <summary>
    ''' Same mirroring for CarePlus_Comment, whose rows are added in step with the list in
    ''' Find_Care_Plus_Comment.
    ''' </summary>
    Private Sub CarePlus_Comment_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CarePlus_Comment.CellEnter
        Try
            If form_load = -1 Then
                Group_people.SelectedIndex = CarePlus_Comment.CurrentRow.Index
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
