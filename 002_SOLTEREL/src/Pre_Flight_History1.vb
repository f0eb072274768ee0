''' <summary>
''' Lets the user choose teams, an optional date range and a page-break option for a report, passing
''' the choices back through shared variables. Load fills the team list with every team checked. OK
''' copies the ids of the checked teams into locked_Listbox, sets the date bounds and page-break
''' flag, then closes. Cancel closes after setting pass14 to -1.
''' </summary>
Public Class Pre_Flight_History1

    Dim loaded As Integer

    Public Sub New()
        MyBase.New()

        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Pre_Flight_Team_Members_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim J As Integer
        ' Shown sets loaded to -1, so a later Load event does not add the teams a second time.
        If loaded = -1 Then Exit Sub
        Try
            DB_Family_View_Single.OpenSV("Qry_Visitation_Team_Load")
            For J = 0 To MaxRowSV
                ' The True argument adds each team already checked; the team name is shown and its
                ' id is stored with it.
                Visit_Team.Items.Add(New Common_ListItem.ItemData(ViewSV("Team", J), ViewSV("Team_id", J)), True)
            Next J
        Catch ex As Exception
            MsgBox("The team list could not be loaded: " & ex.Message, vbExclamation, Pc)
        End Try
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click

        pass14 = -1
        Me.Close()
    End Sub

    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        Dim Z As Integer
        Dim Id As Integer

        If Visit_Team.CheckedItems.Count = 0 Then
            MsgBox("Please Select at least one team to include in the report", vbInformation, Pc)
            Exit Sub
        End If
        ' Cleared first so ids from an earlier selection do not stay; each entry keeps only the
        ' team id behind placeholder text.
        locked_Listbox.Items.Clear()
        For Z = 0 To Visit_Team.Items.Count - 1
            If Visit_Team.GetItemChecked(Z) = True Then
                Id = ListItemD(Visit_Team, Z)
                locked_Listbox.Items.Add(New Common_ListItem.ItemData("g", Id))
            End If
        Next Z

        If Date_filtering.Checked = True Then
            Report_lower_Date = Date_Short_Time(Date_From.Value)
            ' With the added day, a To value of day 5 becomes day 6, so the whole of day 5 is
            ' inside the range.
            Report_Upper_Date = Date_Short_Time(Date_To.Value)
            '    Add 1 day to the upper date
            Report_Upper_Date = DateAdd("d", 1, Report_Upper_Date)
            Fix_actual_Dates(Report_lower_Date, Report_Upper_Date)
        Else
            ' Empty bounds mean no date filter.
            Report_lower_Date = ""
            Report_Upper_Date = ""
        End If

        ' CInt of a Boolean gives -1 when checked and 0 when not.
        pass8 = CInt(Page_Break.Checked)

        Me.Close()

    End Sub

    Private Sub Pre_Flight_Team_Members_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        loaded = -1
    End Sub

    Private Sub Date_filtering_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering.CheckedChanged
        ' The date pickers and their label can be used only while filtering is on.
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
End Class
