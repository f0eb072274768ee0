''' <summary>
''' Collects filter and layout options for a funeral registry report and hands them back through
''' shared globals rather than return values. Load fills the year list and four lookup combos from
''' registry queries, each topped by a "No Filtering" entry with code -2. Process turns the chosen
''' year or date range and any selected lookups into a WHERE clause in PassH, sets the option flags,
''' and sets pass1 to 0. Cancel sets pass1 to -1 instead, so callers should read pass1 before
''' trusting PassH. The loaded field, set on Shown, lets a later Load skip rebuilding the combos
''' unless Registry_Reload_Report_Setup asks for a reload.
''' </summary>
Public Class Funerals_Pre_Flight
    Private Sub Funeral_Pre_Flight_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The form's Tag is passed as the help key, so the same Tag identifies this form for both
        ' F-key and button help.
        Call LoadHelpKey(e, Me.Tag)
    End Sub
    Sub New()

        ' This call is required by the Windows Form Designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Becomes -1 once the form has been shown, and is never cleared here.
    ''' </summary>
    Dim loaded As Integer
    Private Sub Funeral_Pre_Flight_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Callers set pass2 and pass3 before showing the form, using -1 as true, to hide the panel
        ' or show the page-break option.
        If pass2 = -1 Then Panel1.Visible = False Else Panel1.Visible = True
        If pass3 = -1 Then Page_Break.Visible = True Else Page_Break.Visible = False
        If Selected_report_To_run = 1207 Then
            Prefer.Visible = True
        Else
            Prefer.Visible = False
        End If
        ' Visibility above is reapplied on every Load, but the lists are rebuilt only on first
        ' load or when the reload flag is nonzero, which is then reset.
        If loaded = -1 And Registry_Reload_Report_Setup = 0 Then Exit Sub
        Registry_Reload_Report_Setup = 0
        Report_Location.Items.Clear()
        Officiating.Items.Clear()
        Directors.Items.Clear()
        Interment.Items.Clear()
        M_Year_record.Items.Clear()
        Dim lngthisyear As Integer = Now.Year
        Dim intloopfrom As Integer
        ' The year list reaches back at least ten years and never stops short of 2015: in 2024 the
        ' offset is 10, listing 2024 to 2014; in 2030 it is 15, listing 2030 to 2015.
        If lngthisyear - 10 > 2015 Then
            intloopfrom = lngthisyear - 2015
        Else
            intloopfrom = 10
        End If
        Me.M_Year_record.Items.Add("All Years")
        For intyear As Integer = 0 To intloopfrom
            Me.M_Year_record.Items.Add(lngthisyear - intyear)
        Next
        Me.M_Year_record.SelectedIndex = 0
        Call ComboBuild(Report_Location, "No Filtering", -2)
        Call OpenSV("Qry_Registry_Location_List")
        Dim intcount As Integer, strdesc As String, lngcode As Integer
        ' MaxRowSV is used as the last row index, so the loop runs through MaxRowSV inclusive
        ' after each OpenSV.
        For intcount = 0 To MaxRowSV
            strdesc = ViewSV("Location", intcount)
            lngcode = ViewSV("Location_id", intcount)
            Call ComboBuild(Report_Location, strdesc, lngcode)
        Next intcount
        Officiating.Items.Clear()
        Call ComboBuild(Officiating, "No Filtering", -2)
        Call OpenSV("Qry_Registry_Officiating_list")
        For intcount = 0 To MaxRowSV
            strdesc = ViewSV("Officiating", intcount)
            lngcode = ViewSV("Officiating_id", intcount)
            Call ComboBuild(Officiating, strdesc, lngcode)
        Next intcount
        Call ComboBuild(Directors, "No Filtering", -2)
        Call OpenSV("Qry_Registry_Director_list")
        For intcount = 0 To MaxRowSV
            Call ComboBuild(Directors, ViewSV("Director", intcount), ViewSV("Director_id", intcount))
        Next intcount
        Interment.Items.Clear()
        Call ComboBuild(Interment, "No Filtering", -2)
        Call OpenSV("Qry_Registry_Interment_list")
        For intcount = 0 To MaxRowSV
            Call ComboBuild(Interment, ViewSV("Interment", intcount), ViewSV("Interment_id", intcount))
        Next intcount
    End Sub
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub
    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        Dim strWhere As String = ""
        If Me.F_Year.Checked Then
            ' Index 0 is "All Years", which adds no date condition at all.
            If Me.M_Year_record.SelectedIndex > 0 Then
                strWhere = strWhere & " ([Funeral_Date]>= #01/01/" & ComboDesc(Me.M_Year_record, -1) & "# AND [Funeral_Date]<=  #12/31/" & ComboDesc(Me.M_Year_record, -1) & "#)"
            End If
        Else
            Dim datefrom As String = Date_From.Value
            Dim dateto As String = Date_to.Value
            ' Fix_actual_Dates receives both string dates before they are placed between #
            ' delimiters.
            Call Fix_actual_Dates(datefrom, dateto)
            If Len(strWhere) = 0 Then
                strWhere = strWhere & " ([Funeral_Date]>= #" & datefrom & "# AND [Funeral_Date]<=  #" & dateto & "#)"
            Else
                strWhere = strWhere & " AND ([Funeral_Date]>= #" & datefrom & "# AND [Funeral_Date]<=  #" & dateto & "#)"
            End If
        End If
        ' Because the change handlers push "No Filtering" back to -1, only a real lookup entry
        ' reaches these blocks; each one adds AND when a condition already exists.
        If Report_Location.SelectedIndex > -1 Then
            If Len(strWhere) = 0 Then
                strWhere = strWhere & " [location_id] =" & ComboItemD(Report_Location, -1)
            Else
                strWhere = strWhere & " AND [location_id] =" & ComboItemD(Report_Location, -1)
            End If
        End If
        If Officiating.SelectedIndex > -1 Then
            If Len(strWhere) = 0 Then
                strWhere = strWhere & " [Officating_id] =" & ComboItemD(Officiating, -1)
            Else
                strWhere = strWhere & " AND [Officating_id] =" & ComboItemD(Officiating, -1)
            End If
        End If
        If Directors.SelectedIndex > -1 Then
            If Len(strWhere) = 0 Then
                strWhere = strWhere & " [Funeral_Directors_Id] =" & ComboItemD(Directors, -1)
            Else
                strWhere = strWhere & " AND [Funeral_Directors_Id] =" & ComboItemD(Directors, -1)
            End If
        End If
        If Interment.SelectedIndex > -1 Then
            If Len(strWhere) = 0 Then
                strWhere = strWhere & " [Interment_id] =" & ComboItemD(Interment, -1)
            Else
                strWhere = strWhere & " AND [Interment_id] =" & ComboItemD(Interment, -1)
            End If
        End If
        ' The keyword is added only if some condition was built, so PassH is empty when nothing
        ' filters the report.
        If Len(strWhere) > 0 Then strWhere = "WHERE " & strWhere
        PassH = strWhere
        ' Option flags follow the same -1 true, 0 false convention as the other pass variables.
        If Page_Break.Checked = True Then pass8 = -1 Else pass8 = 0
        If Order_Surname.Checked = True Then pass9 = -1 Else pass9 = 0
        If Pre_Select.Checked Then pass4 = -1 Else pass4 = 0
        If Prefer.Checked Then pass10 = -1 Else pass10 = 0
        ' 0 here, against -1 from Cancel, tells the caller to run the report with PassH.
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub Funeral_Location_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Report_Location.SelectedIndexChanged, Report_Location.SelectedIndexChanged
        ' Setting the index to -1 below raises this event again, and this early exit ends that
        ' second pass.
        If Report_Location.SelectedIndex = -1 Then Exit Sub
        If Report_Location.SelectedIndex = 0 Then
            Report_Location.SelectedIndex = -1
        End If
    End Sub
    Private Sub Funeral_Officiating_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Officiating.SelectedIndexChanged
        If Officiating.SelectedIndex = -1 Then Exit Sub
        If Officiating.SelectedIndex = 0 Then Officiating.SelectedIndex = -1
    End Sub
    Private Sub Directors_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Directors.SelectedIndexChanged
        If Directors.SelectedIndex = -1 Then Exit Sub
        If Directors.SelectedIndex = 0 Then Directors.SelectedIndex = -1
    End Sub
    Private Sub Funeral_Interment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Interment.SelectedIndexChanged
        If Interment.SelectedIndex = -1 Then Exit Sub
        If Interment.SelectedIndex = 0 Then Interment.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Each radio handler acts only when its own button becomes checked, so the pair toggles year
    ''' versus date-range inputs.
    ''' </summary>
    Private Sub F_Year_CheckedChanged(sender As Object, e As EventArgs) Handles F_Year.CheckedChanged
        If Me.F_Year.Checked Then
            M_Year_record.Enabled = True
            Date_From.Enabled = False
            Date_to.Enabled = False
            Label6.Enabled = False
        End If
    End Sub
    Private Sub F_Date_CheckedChanged(sender As Object, e As EventArgs) Handles M_Date.CheckedChanged
        If Me.M_Date.Checked Then
            M_Year_record.Enabled = False
            Date_From.Enabled = True
            Date_to.Enabled = True
            Label6.Enabled = True
        End If
    End Sub
    Private Sub Funeral_Pre_Flight_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown follows the first Load, so the combo lists are always built at least once.
        loaded = -1
    End Sub
End Class
