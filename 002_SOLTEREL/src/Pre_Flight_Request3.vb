''' <summary>
''' A dialog that gathers report settings and returns them through shared variables instead of a
''' return value. It also resets locked_Listbox when OK is pressed. On load it hides or shows four
''' option boxes depending on pass1, then fills Visit_Team from Qry_Visitation_Team_Load. When the
''' form is shown it selects the first team, which fills Team_member with that team's people. OK
''' needs a chosen member and writes the member id, the optional date bounds and the four box
''' states; Cancel only sets pass14 to -1.
''' </summary>
Public Class Pre_Flight_Request3

    ''' <summary>
    ''' Starts at 0, so Load fills the team list; Shown sets it to -1, after which Load skips the
    ''' fill.
    ''' </summary>
    Private loaded As Integer


    Public Sub New()

        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Scale_Mode_Rescale_Set(Me)


    End Sub

    Private Sub Pre_Flight_Team_Members_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Hidden boxes keep their Checked state, and OK still copies it into pass5, pass6, pass7
        ' and pass11.
        If pass1 = 1 Then

            CheckBox1.Visible = False
            CheckBox2.Visible = False
            CheckBox3.Visible = False
            CheckBox4.Visible = False

        Else

            CheckBox1.Visible = True
            CheckBox2.Visible = True
            CheckBox3.Visible = True
            CheckBox4.Visible = True

        End If
        If loaded <> -1 Then

            Try

                OpenSV("Qry_Visitation_Team_Load")
                ' The loop includes MaxRowSV, so that is the last row index; each row adds one
                ' entry holding the Team text and its Team_id.
                For Buildx As Integer = 0 To MaxRowSV

                    Me.Visit_Team.Items.Add(New ItemData(ViewSV("Team", Buildx), ViewSV("Team_id", Buildx)))

                Next Buildx


            Catch ex As Exception
                MsgBox("The team list could not be loaded: " & ex.Message, vbOKOnly + vbExclamation, Pc)
            End Try
        End If

    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click

        ' OK never sets pass14, so this value is the only thing that sets Cancel apart from OK
        ' here.
        pass14 = -1
        Me.Close()

    End Sub

    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click

        If Team_member.SelectedIndex = -1 Then

            MsgBox("Please Select which team member you would like to run the report on first", vbOKOnly + vbInformation, Pc)
            Exit Sub
        End If

        pass8 = ListItemD(Team_member, -1)
        locked_Listbox.Items.Clear()
        If Date_filtering.Checked = True Then

            Report_lower_Date = Date_Short_Time(Date_From.Value)
            Report_Upper_Date = Date_Short_Time(Date_To.Value)
            'this is to include the latest date selected
            Report_Upper_Date = DateAdd("d", 1, Report_Upper_Date)
            Fix_actual_Dates(Report_lower_Date, Report_Upper_Date)

        Else

            ' Turning filtering off clears both bounds, so a range from an earlier run does not
            ' carry over.
            Report_lower_Date = ""
            Report_Upper_Date = ""

        End If


        pass5 = CheckBox1.Checked
        pass6 = CheckBox2.Checked
        pass7 = CheckBox3.Checked
        pass11 = CheckBox4.Checked
        Me.Close()

    End Sub

    Private Sub Pre_Flight_Team_Members_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' Shown follows Load, and setting index 0 raises Visit_Team_SelectedIndexChanged, which
        ' fills Team_member.
        loaded = -1

        If Visit_Team.Items.Count > 0 Then

            Visit_Team.SelectedIndex = 0

        End If

    End Sub

    Private Sub Date_filtering_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering.CheckedChanged

        If Date_filtering.Checked = True Then

            Date_From.Enabled = True
            Date_To.Enabled = True
            Label2.Enabled = True

        Else

            Date_From.Enabled = False
            Date_To.Enabled = False
            Label2.Enabled = False

        End If

    End Sub

    Private Sub Visit_Team_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Visit_Team.SelectedIndexChanged
        Team_member.Items.Clear()

        If Visit_Team.SelectedIndex > -1 Then

            Team_member.Items.Clear()
            Dim teamid As Integer = ListItemD(Visit_Team, -1)
            ' teamid is an Integer, so only digits are joined into the query text.
            OpenSV("SELECT * FROM qry_visitation_team_members WHERE team_id=" & teamid & ";")
            For i As Integer = 0 To MaxRowSV
                Dim surname As String = ViewSV("Surname", i)
                Dim first_name As String = ViewSV("name", i)
                Dim memberid As Integer = ViewSV("person_id", i)
                ' Each entry shows "Surname name" and carries person_id, which Btn_ok later reads
                ' into pass8.
                ListBuild(Team_member, surname + " " + first_name, memberid)
            Next i

        End If
    End Sub

    Private Sub Team_member_DoubleClick(sender As Object, e As EventArgs) Handles Team_member.DoubleClick

        ' A double-click runs OK's selection check and closes the form the same way.
        Btn_ok.PerformClick()

    End Sub

    Private Sub Team_member_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Team_member.SelectedIndexChanged

    End Sub
End Class
