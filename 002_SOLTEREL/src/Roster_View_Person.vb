''' <summary>
''' Dialog that lets the user pick a person on a roster duty and hands the choice back through
''' shared variables. On load it lists the duties matched by the condition in PassA, and when pass2
''' is -1 each duty is prefixed with its roster project name. Choosing a duty refills the people
''' list for that duty. Closing with a chosen person sets pass2 to that person's id and pass1 to 0,
''' while cancelling sets pass1 to -1.
''' </summary>
Public Class Roster_View_Person
    Dim activate_project_names As Integer

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click

        ' Without a chosen person the form stays open and pass1 and pass2 are left untouched.
        If out_individual.SelectedIndex = -1 Then
            MsgBox("Please choose an individual that you wish to build the roster for", MsgBoxStyle.Information, PC)
            Exit Sub
        End If


        ' pass2 is reused here for the output, so its input value must already have been copied at
        ' load.
        pass2 = CommonClass.ListItemD(out_individual, -1)
        pass1 = 0
        Me.Close()


    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()

    End Sub

    Private Sub Roster_View_Person_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roster_View_Person_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try
            ' pass2 is read as input here because btn_close later overwrites it with the person
            ' id.
            activate_project_names = pass2

            ' PassA is inserted verbatim as the WHERE condition, so the caller must set it before
            ' showing the form.
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE " & PassA & ";")
            DB_Family_View_Single2.OpenSV2("tbl_roster_project")

            Dim group_project_temp As String

            Dim roster_project_id_temp As Integer

            Dim work_data As Object

            For x = 0 To MaxRowSV

                If activate_project_names = -1 Then

                    roster_project_id_temp = DB_Family_View_Single.ViewSV("roster_project_id", x)

                    ' If no project row matches, the duty is left out of the list entirely in this
                    ' mode.
                    work_data = DataRow_Retrieve_Data.LRow2("Roster_project_id =" & roster_project_id_temp)

                    If work_data.length > 0 Then

                        group_project_temp = DB_Common.Vrow(work_data(0)("roster_project"))

                        CommonClass.ListBuild(Out_Duty, group_project_temp & " / " &
                                          Duty_Fix(DB_Family_View_Single.ViewSV("duty", x)), DB_Family_View_Single.ViewSV("duty_id", x))
                    End If
                Else
                    CommonClass.ListBuild(Out_Duty, Duty_Fix(DB_Family_View_Single.ViewSV("duty", x)), DB_Family_View_Single.ViewSV("duty_id", x))
                End If

            Next

            If Out_Duty.Items.Count > 0 Then
                ' Selecting the first duty raises SelectedIndexChanged, which fills the people
                ' list straight away.
                Out_Duty.SelectedIndex = 0
            End If

        Catch ex As Exception


            err("Roster View Person Load", ex, "", 0)

        End Try

    End Sub


    Private Sub Out_Duty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Out_Duty.SelectedIndexChanged

        Dim name_temp As String

        Try
            If Out_Duty.SelectedIndex > -1 Then

                ' Cleared first so the list holds only the people of the newly chosen duty.
                out_individual.Items.Clear()

                DB_Family_View_Single.OpenSV("SELECT * FROM [qry_roster_load_people] WHERE [duty_id] = " & ListItemD(Out_Duty, -1) & ";")

                For x = 0 To MaxRowSV

                    name_temp = Roster_Surname(x) & " " & Given_Name("QRY_1", x, Dtset_S_V)

                    ListBuild(out_individual, name_temp, DB_Family_View_Single.ViewSV("person_id", x))
                Next

            End If

        Catch ex As Exception


            err("Roster View Person Selection change ", ex, "", 0)

        End Try



    End Sub

    Private Sub out_individual_DoubleClick(sender As Object, e As EventArgs) Handles out_individual.DoubleClick

        ' Double-click goes through the same check and return values as the close button.
        btn_close.PerformClick()


    End Sub

    Private Sub out_individual_SelectedIndexChanged(sender As Object, e As EventArgs) Handles out_individual.SelectedIndexChanged

    End Sub
End Class
