''' <summary>
''' A filter dialog for a commitment report: it fills the type, location, officiating, sponsor and
''' year lists from registry queries, then turns the user's choices into a WHERE clause. It talks to
''' its caller only through shared variables. pass2, pass3 and Selected_report_To_run decide which
''' options are shown. On Process it writes the clause to PassH, sets pass4, pass8, pass9 and pass10
''' from the check boxes, and sets pass1 to 0, while Cancel sets pass1 to -1. Load rebuilds the
''' lists only before Shown has run, or when Registry_Reload_Report_Setup asks for a reload.
''' </summary>
Public Class Commitment_Pre_Flight
    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        ' Me.Tag is the key passed to both help routines, so the button and the key handler open
        ' the same help entry.
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Commitment_Pre_Flight_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    Sub New()
        '
        ' Initial SceneSize Graphics to Local User
        Scale_Mode_Auto_Set(Me)
        '
        ' This call is required by the designer.
        InitializeComponent()
        '
        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
        '
    End Sub
    ''' <summary>
    ''' Set to -1 by the Shown handler so a later Load can skip rebuilding the lists.
    ''' </summary>
    Private loaded As Integer

    Private Sub Commitment_Pre_Flight_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cu As String
        Dim u As Integer
        ' The shared flags use -1 for true and 0 for false, the same convention Process writes
        ' back.
        If pass2 = -1 Then
            Panel1.Visible = False
        Else
            Panel1.Visible = True
        End If
        If pass3 = -1 Then
            Page_Break.Visible = True
        Else
            Page_Break.Visible = False
        End If
        If Selected_report_To_run = 1201 Then
            Prefer.Visible = True
        Else
            Prefer.Visible = False
        End If
        '
        If loaded = -1 And Registry_Reload_Report_Setup = 0 Then
            Exit Sub
        End If
        '
        Commitment_Type.Items.Clear()
        Report_Location.Items.Clear()
        Officiating.Items.Clear()
        Sponsor_list.Items.Clear()
        M_Year_record.Items.Clear()
        ' The reload request is consumed here, so the next Load skips the rebuild unless the flag
        ' is set again.
        Registry_Reload_Report_Setup = 0

        Dim iBaseYear As Integer = Now.Year
        Dim iYearSpan As Integer

        ' Find how many years that we have from 2015
        iYearSpan = iBaseYear - 10
        ' While the current year minus 10 is no later than 2015, the span stays 10 and the list
        ' holds 11 years, the current one and the ten before it; after that the list reaches back
        ' to 2015.
        If iYearSpan > 2015 Then
            iYearSpan = iBaseYear - 2015
        Else
            iYearSpan = 10
        End If

        ' "All Years" takes index 0, which Process reads as no year filter.
        M_Year_record.Items.Add("All Years")
        For iy = 0 To iYearSpan
            M_Year_record.Items.Add(iBaseYear - iy)
        Next iy
        M_Year_record.SelectedIndex = 0


        ' Each list starts with "No Filtering" tagged -2 at index 0. Each loop reads rows 0
        ' through MaxRowSV of the view opened just before it, so each OpenSV call must come before
        ' its loop.
        Common_Combobox.ComboBuild(Commitment_Type, "No Filtering", -2)
        DB_Family_View_Single.OpenSV("Qry_Registry_Comittment_list")
        For x = 0 To MaxRowSV
            Common_Combobox.ComboBuild(Commitment_Type, DB_Family_View_Single.ViewSV("Commitment", x), DB_Family_View_Single.ViewSV("Commitment_id", x))
        Next

        Common_Combobox.ComboBuild(Report_Location, "No Filtering", -2)
        DB_Family_View_Single.OpenSV("Qry_Registry_Location_List")
        For x = 0 To MaxRowSV
            cu = DB_Family_View_Single.ViewSV("Location", x)
            u = DB_Family_View_Single.ViewSV("Location_id", x)
            Common_Combobox.ComboBuild(Report_Location, cu, u)
        Next

        Common_Combobox.ComboBuild(Officiating, "No Filtering", -2)
        DB_Family_View_Single.OpenSV("Qry_Registry_Officiating_list")
        For x = 0 To MaxRowSV
            cu = DB_Family_View_Single.ViewSV("Officiating", x)
            u = DB_Family_View_Single.ViewSV("Officiating_id", x)
            Common_Combobox.ComboBuild(Officiating, cu, u)
        Next

        Common_Combobox.ComboBuild(Sponsor_list, "No Filtering", -2)
        DB_Family_View_Single.OpenSV("Qry_Registry_Sponsor_list")
        For x = 0 To MaxRowSV
            cu = DB_Family_View_Single.ViewSV("Sponsor", x)
            u = DB_Family_View_Single.ViewSV("Sponsor_id", x)
            Common_Combobox.ComboBuild(Sponsor_list, cu, u)
        Next


    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        ' -1 in pass1 marks a cancelled dialog. Process sets 0 instead.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click

        ' The clause is built from pieces joined with AND. It gets the WHERE prefix only at the
        ' end.
        Dim Build_Extract As String = ""
        ' Ignore teh date span if the all years option is selected
        If F_Year.Checked = True Then
            ' Index 0 is "All Years", so a year condition is added only for a real year.
            If M_Year_record.SelectedIndex > 0 Then
                ' The chosen year's text fills #-delimited date literals covering the whole year,
                ' from the first of January to the thirty-first of December.
                Build_Extract &= " ([Commitment_Date]>= #01/01/" + Common_Combobox.ComboDesc(M_Year_record, -1) & "# AND " _
                                  + "[Commitment_Date]<=  #12/31/" + Common_Combobox.ComboDesc(M_Year_record, -1) + "#)"
            End If
        Else
            Dim d_from As String
            Dim d_To As String
            d_from = Date_From.Value
            d_To = Date_to.Value
            ' Both date strings go through Fix_actual_Dates before they are put into the clause.
            Call Fix_actual_Dates(d_from, d_To)
            If Len(Build_Extract) = 0 Then
                Build_Extract &= " ([Commitment_Date]>= #" + d_from + "# AND " _
                     + "[Commitment_Date]<=  #" + d_To + "#)"
            Else
                Build_Extract &= " AND ([Commitment_Date]>= #" + d_from + "# AND " _
                    + "[Commitment_Date]<=  #" + d_To + "#)"
            End If
        End If
        ' -1 means no filter, because the selection handlers below turn a choice of "No Filtering"
        ' into -1.
        If Commitment_Type.SelectedIndex > -1 Then
            If Len(Build_Extract) = 0 Then
                Build_Extract = Build_Extract & " [Commitment_Type] =" & Common_Combobox.ComboItemD(Commitment_Type, -1)
            Else
                Build_Extract = Build_Extract & " AND [Commitment_Type] =" & Common_Combobox.ComboItemD(Commitment_Type, -1)
            End If
        End If
        If Report_Location.SelectedIndex > -1 Then
            If Len(Build_Extract) = 0 Then
                Build_Extract = Build_Extract & " [Location_id] =" & Common_Combobox.ComboItemD(Report_Location, -1)
            Else
                Build_Extract = Build_Extract & " AND [Location_id] =" & Common_Combobox.ComboItemD(Report_Location, -1)
            End If
        End If
        If Officiating.SelectedIndex > -1 Then
            If Len(Build_Extract) = 0 Then
                Build_Extract = Build_Extract & " [Officating_id] =" & Common_Combobox.ComboItemD(Officiating, -1)
            Else
                Build_Extract = Build_Extract & " AND [Officating_id] =" & Common_Combobox.ComboItemD(Officiating, -1)
            End If
        End If
        If Sponsor_list.SelectedIndex > -1 Then
            If Len(Build_Extract) = 0 Then
                ' The two sponsor tests are wrapped in parentheses so the OR stays inside one
                ' condition and cannot weaken the other AND terms.
                Build_Extract = Build_Extract & " ( [Sponsor1_id] =" & Common_Combobox.ComboItemD(Sponsor_list, -1) _
                & " OR [Sponsor2_id] =" & Common_Combobox.ComboItemD(Sponsor_list, -1) _
                & ")"
            Else
                Build_Extract = Build_Extract & " AND ([Sponsor1_id] =" & Common_Combobox.ComboItemD(Sponsor_list, -1) _
                    & " OR [Sponsor2_id] =" & Common_Combobox.ComboItemD(Sponsor_list, -1) _
                    & ")"
            End If
        End If
        ' With no filters chosen, PassH stays an empty string rather than a bare WHERE.
        If Len(Build_Extract) > 0 Then
            Build_Extract = "WHERE " + Build_Extract
        End If
        PassH = Build_Extract
        ' Each check box becomes a -1 or 0 flag for the caller.
        If Page_Break.Checked = True Then
            pass8 = -1
        Else
            pass8 = 0
        End If
        If Order_Surname.Checked = True Then
            pass9 = -1
        Else
            pass9 = 0
        End If
        If Pre_Select.Checked = True Then
            pass4 = -1
        Else
            pass4 = 0
        End If
        If Prefer.Checked = True Then
            pass10 = -1
        Else
            pass10 = 0
        End If
        ' 0 in pass1 tells the caller to run the report with these settings.
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub Sponsor_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Sponsor_list.SelectedIndexChanged
        ' Choosing "No Filtering" at index 0 resets the selection to -1, so Process adds no
        ' sponsor filter. The next three handlers do the same for their lists.
        If Sponsor_list.SelectedIndex <> -1 Then
            If Sponsor_list.SelectedIndex = 0 Then
                Sponsor_list.SelectedIndex = -1
                Exit Sub
            End If
        End If
    End Sub

    Private Sub Commitment_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Commitment_Type.SelectedIndexChanged
        If Commitment_Type.SelectedIndex <> -1 Then
            If Commitment_Type.SelectedIndex = 0 Then
                Commitment_Type.SelectedIndex = -1
                Exit Sub
            End If
        End If
    End Sub

    Private Sub Commitment_Location_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Report_Location.SelectedIndexChanged, Report_Location.SelectedIndexChanged
        If Report_Location.SelectedIndex <> -1 Then
            If Report_Location.SelectedIndex = 0 Then
                Report_Location.SelectedIndex = -1
                Exit Sub
            End If
        End If
    End Sub

    Private Sub Comittment_Officiating_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Officiating.SelectedIndexChanged
        If Officiating.SelectedIndex <> -1 Then
            If Officiating.SelectedIndex = 0 Then
                Officiating.SelectedIndex = -1
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' F_Year and M_Date switch between a single-year filter and a From/To date range. Each handler
    ''' acts only when its own option becomes checked, enabling its inputs and disabling the others.
    ''' </summary>
    Private Sub C_Year_CheckedChanged(sender As Object, e As EventArgs) Handles F_Year.CheckedChanged
        If F_Year.Checked Then
            Date_From.Enabled = False
            Date_to.Enabled = False
            Label4.Enabled = False
            M_Year_record.Enabled = True
        End If
    End Sub

    Private Sub C_Date_CheckedChanged(sender As Object, e As EventArgs) Handles M_Date.CheckedChanged
        If M_Date.Checked Then
            Date_From.Enabled = True
            Date_to.Enabled = True
            Label4.Enabled = True
            M_Year_record.Enabled = False
        End If
    End Sub

    Private Sub Commitment_Pre_Flight_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' This runs after Load, so the first Load always fills the lists.
        loaded = -1
    End Sub

End Class
