''' <summary>
''' Collects the filter and layout choices for a marriage registry report and hands them back
''' through shared fields instead of return values. Load sets which options are visible from the
''' incoming pass2, pass3 and Selected_report_To_run values, then fills the year, location and
''' officiating lists. Process turns the choices into a WHERE clause in PassH, sets the pass8, pass9
''' and pass4 flags, and sets pass1 to 0; Cancel sets pass1 to -1. The caller reads these after the
''' form closes.
''' </summary>
Public Class Weddings_Pre_Flight
    Private Sub Marriage_Pre_flight_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        LoadHelpKey(e, Me.Tag)
    End Sub
    ''' <summary>
    ''' Set to -1 by the Shown event so that later Load events skip rebuilding the lists unless
    ''' Registry_Reload_Report_Setup asks for it.
    ''' </summary>
    Dim loaded As Integer
    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Marriage_Pre_flight_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The shared flags use -1 for on, so any other value hides the panel.
        If pass2 = -1 Then
            Panel2.Visible = False
        Else
            Panel2.Visible = True
        End If
        If pass3 = -1 Then
            Page_Break.Visible = True
        Else
            Page_Break.Visible = False
        End If
        If Selected_report_To_run = 1204 Then
            Prefer.Visible = True
        Else
            Prefer.Visible = False
        End If

        ' Only the list rebuild is skipped here; the visibility settings above are applied on
        ' every Load.
        If loaded = -1 And Registry_Reload_Report_Setup = 0 Then
            Exit Sub
        End If

        ' Clears the reload request so the next Load skips the rebuild again.
        Registry_Reload_Report_Setup = 0
        Dim ThisYear As Integer
        Dim desc As String
        Dim pos As Integer
        Dim ndx As Integer
        Dim Years As Integer

        Report_Location.Items.Clear()
        Officiating.Items.Clear()
        M_Year_record.Items.Clear()

        ThisYear = Now.Year
        ' In 2030, 2020 > 2015 gives Years = 15, so the list runs from 2030 down to 2015. In 2024
        ' the test fails, Years = 10, and the list runs from 2024 down to 2014. The loop is
        ' inclusive, so it always adds Years + 1 entries.
        If ThisYear - 10 > 2015 Then
            Years = ThisYear - 2015
        Else
            Years = 10
        End If

        ' "All Years" sits at index 0, so Process treats an index of 0 or less as no year filter.
        M_Year_record.Items.Add("All Years")
        For icnt As Integer = 0 To Years
            M_Year_record.Items.Add(ThisYear - icnt)
        Next

        M_Year_record.SelectedIndex = 0

        ' "No Filtering" is item 0 with value -2. Choosing it resets the selection to -1, so
        ' Process adds no location condition.
        ComboBuild(Report_Location, "No Filtering", -2)

        OpenSV("Qry_Registry_Location_List")
        ' The loop runs from 0 to MaxRowSV inclusive, adding each row's name paired with its id.
        For ndx = 0 To MaxRowSV
            desc = ViewSV("Location", ndx)
            pos = ViewSV("Location_id", ndx)
            ComboBuild(Report_Location, desc, pos)
        Next

        ComboBuild(Officiating, "No Filtering", -2)

        OpenSV("Qry_Registry_Officiating_list")
        For ndx = 0 To MaxRowSV
            desc = ViewSV("Officiating", ndx)
            pos = ViewSV("Officiating_id", ndx)
            ComboBuild(Officiating, desc, pos)
        Next
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        Dim Filter_String As String
        Dim fm_date As String
        Dim to_date As String

        Filter_String = ""

        If F_Year.Checked = True Then
            If M_Year_record.SelectedIndex <= 0 Then
            Else

                ' Covers the whole calendar year with #month/day/year# date literals built from
                ' the selected year's text.
                Filter_String += " ([Marriage_Date]>= #01/01/" & ComboDesc(M_Year_record, -1) &
                    "# AND [Marriage_Date]<=  #12/31/" & ComboDesc(M_Year_record, -1) & "#)"

            End If
        Else

            fm_date = Marriage_Date_From.Value
            to_date = Marriage_Date_to.Value
            ' Both date strings pass through Fix_actual_Dates before they are embedded in the
            ' clause.
            Fix_actual_Dates(fm_date, to_date)

            If Len(Filter_String) = 0 Then
                Filter_String += " ([Marriage_Date]>= #" & fm_date & "# AND [Marriage_Date]<=  #" & to_date & "#)"
            Else
                Filter_String += " AND ([Marriage_Date]>= #" & fm_date & "# AND [Marriage_Date]<=  #" & to_date & "#)"
            End If

        End If

        ' A selection above -1 is always a real location, because picking index 0 clears the
        ' selection. The value is appended without quotes.
        If Report_Location.SelectedIndex > -1 Then
            If Len(Filter_String) = 0 Then
                Filter_String += " [location_id] =" & ComboItemD(Report_Location, -1)
            Else
                Filter_String += " AND [location_id] =" & ComboItemD(Report_Location, -1)
            End If
        End If

        If Officiating.SelectedIndex > -1 Then
            If Len(Filter_String) = 0 Then
                Filter_String += " [Officating_id] =" & ComboItemD(Officiating, -1)
            Else
                Filter_String += " AND [Officating_id] =" & ComboItemD(Officiating, -1)
            End If
        End If


        ' WHERE is added only when at least one condition exists, so an empty PassH means the
        ' report is not filtered.
        If Len(Filter_String) > 0 Then
            Filter_String = "WHERE " & Filter_String
        End If

        PassH = Filter_String

        ' Checked options become -1 and unchecked options become 0, the same convention used by
        ' the incoming flags.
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

        ' A pass1 of 0 tells the caller to run the report; Cancel sets -1.
        pass1 = 0
        Me.Close()
        Exit Sub
    End Sub

    Private Sub Location_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Report_Location.SelectedIndexChanged, Report_Location.SelectedIndexChanged
        If Report_Location.SelectedIndex = -1 Then Exit Sub
        ' Setting the index to -1 raises this event again, and the first check then exits.
        If Report_Location.SelectedIndex = 0 Then
            Report_Location.SelectedIndex = -1
        End If
    End Sub

    Private Sub Marriage_Officiating_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Officiating.SelectedIndexChanged
        If Officiating.SelectedIndex = -1 Then Exit Sub
        If Officiating.SelectedIndex = 0 Then
            Officiating.SelectedIndex = -1
        End If
    End Sub

    Private Sub M_Year_CheckedChanged(sender As Object, e As EventArgs) Handles F_Year.CheckedChanged
        ' Acts only when this option becomes checked; the M_Date handler below enables the
        ' opposite set of controls.
        If F_Year.Checked = True Then

            M_Year_record.Enabled = True

            Marriage_Date_From.Enabled = False
            Marriage_Date_to.Enabled = False
            Label5.Enabled = False
        End If
    End Sub
    Private Sub M_Date_CheckedChanged(sender As Object, e As EventArgs) Handles M_Date.CheckedChanged
        If M_Date.Checked = True Then

            M_Year_record.Enabled = False

            Marriage_Date_From.Enabled = True
            Marriage_Date_to.Enabled = True
            Label5.Enabled = True
        End If
    End Sub

    Private Sub Marriage_Pre_flight_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown fires after the first Load, so every later Load finds loaded = -1.
        loaded = -1
    End Sub

    Private Sub Pre_Select_CheckedChanged(sender As Object, e As EventArgs) Handles Pre_Select.CheckedChanged

    End Sub
End Class
