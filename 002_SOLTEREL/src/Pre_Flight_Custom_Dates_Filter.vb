''' <summary>
''' Dialog that collects optional date ranges and table orderings for four report kinds and stores
''' them in shared variables declared outside this class, then closes. When shown, it enables each
''' of four panels according to the status of Objects(103) and Objects(104) and Custom's section
''' flags. Each checkbox enables or disables its pair of date pickers and label. On OK, a checked
''' box stores both picker values as strings and passes them to Fix_actual_Dates, while an unchecked
''' box stores empty strings. Loading sets Pre_Flight_Custom_Date to -1, and cancelling sets pass2
''' to -1 before closing.
''' </summary>
Public Class Pre_Flight_Custom_Dates_Filter
    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        ' When the range is on, CStr formats both picker values using the current culture before
        ' Fix_actual_Dates receives them; when it is off, both bounds become empty strings, so an
        ' empty string marks a disabled range.
        If Date_filtering_in.Checked = True Then
            In_date_Report_lower_Date = CStr(Date_From1.Value)
            In_date_Report_Upper_Date = CStr(Date_To1.Value)
            Fix_actual_Dates(In_date_Report_lower_Date, In_date_Report_Upper_Date)
        Else
            In_date_Report_lower_Date = ""
            In_date_Report_Upper_Date = ""
        End If
        ' Same store-or-clear pattern for the second range, and again below for the event and
        ' visit ranges.
        If Date_filtering_Fm.Checked = True Then
            Fm_Date_Report_lower_Date = CStr(Date_From2.Value)
            Fm_Date_Report_Upper_Date = CStr(Date_To2.Value)
            Fix_actual_Dates(Fm_Date_Report_lower_Date, Fm_Date_Report_Upper_Date)
        Else
            Fm_Date_Report_lower_Date = ""
            Fm_Date_Report_Upper_Date = ""
        End If
        If Date_filtering_event.Checked = True Then
            Event_Report_lower_Date = CStr(Date_From3.Value)
            Event_Report_Upper_Date = CStr(Date_To3.Value)
            Fix_actual_Dates(Event_Report_lower_Date, Event_Report_Upper_Date)
        Else
            Event_Report_lower_Date = ""
            Event_Report_Upper_Date = ""
        End If
        ' Each checked option overwrites Event_Report_Table_order as 0, 1 or 2. If several were
        ' checked, the last test wins; if none is checked, the earlier value is kept.
        If op1.Checked = True Then
            Event_Report_Table_order = 0
        End If
        If Op2.Checked = True Then
            Event_Report_Table_order = 1
        End If
        If Op3.Checked = True Then
            Event_Report_Table_order = 2
        End If
        If Date_filtering_visit.Checked = True Then
            Visit_Report_lower_Date = CStr(Date_From4.Value)
            Visit_Report_Upper_Date = CStr(Date_To4.Value)
            Fix_actual_Dates(Visit_Report_lower_Date, Visit_Report_Upper_Date)
        Else
            Visit_Report_lower_Date = ""
            Visit_Report_Upper_Date = ""
        End If
        ' Visit ordering uses the same 0/1/2 mapping and also keeps its previous value when no
        ' option is checked.
        If visit_op1.Checked = True Then
            Visit_Report_Table_order = 0
        End If
        If visit_op2.Checked = True Then
            Visit_Report_Table_order = 1
        End If
        If visit_op3.Checked = True Then
            Visit_Report_Table_order = 2
        End If
        ' The form closes only after all eight bounds and any selected orders have been written.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The pickers and label stay usable only while the range is switched on; the three handlers
    ''' below repeat this for their own controls.
    ''' </summary>
    Private Sub Date_filtering_in_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering_in.CheckedChanged
        If Date_filtering_in.Checked = True Then
            Date_From1.Enabled = True
            Date_To1.Enabled = True
            Label2.Enabled = True
        Else
            Date_From1.Enabled = False
            Date_To1.Enabled = False
            Label2.Enabled = False
        End If
    End Sub

    Private Sub Date_filtering_Fm_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering_Fm.CheckedChanged
        If Date_filtering_Fm.Checked = True Then
            Date_From2.Enabled = True
            Date_To2.Enabled = True
            Label3.Enabled = True
        Else
            Date_From2.Enabled = False
            Date_To2.Enabled = False
            Label3.Enabled = False
        End If
    End Sub

    Private Sub Date_filtering_event_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering_event.CheckedChanged
        If Date_filtering_event.Checked = True Then
            Date_From3.Enabled = True
            Date_To3.Enabled = True
            Label6.Enabled = True
        Else
            Date_From3.Enabled = False
            Date_To3.Enabled = False
            Label6.Enabled = False
        End If
    End Sub

    Private Sub Date_filtering_visit_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering_visit.CheckedChanged
        If Date_filtering_visit.Checked = True Then
            Date_From4.Enabled = True
            Date_To4.Enabled = True
            Label4.Enabled = True
        Else
            Date_From4.Enabled = False
            Date_To4.Enabled = False
            Label4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it, so
    ''' only the second call sees the designer-created controls.
    ''' </summary>
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Pre_Flight_Manual_Report_Date_Filter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Pre_Flight_Custom_Date = -1
    End Sub

    Private Sub Date_From1_ValueChanged(sender As Object, e As EventArgs) Handles Date_From1.ValueChanged
    End Sub

    Private Sub Pre_Flight_Custom_Dates_Filter_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' VB's And binds tighter than Or, so a panel is enabled when Objects(104) has status -1
        ' and that section's Subs_Active entry is -1, or when Objects(103) has status -1 and
        ' Subs_Section_Active equals the section number (6, 12, 13 or 14). For example,
        ' Objects(103) at -1 with Subs_Section_Active 12 enables only Family_Event_Panel, unless
        ' Objects(104) also qualifies.
        If (Objects(104).status = -1 And Custom.Subs_Active(6) = -1 Or Objects(103).status = -1 And Custom.Subs_Section_Active = 6) Then
            In_Date_Panel.Enabled = True
        Else
            In_Date_Panel.Enabled = False
        End If
        If (Objects(104).status = -1 And Custom.Subs_Active(12) = -1 Or Objects(103).status = -1 And Custom.Subs_Section_Active = 12) Then
            Family_Event_Panel.Enabled = True
        Else
            Family_Event_Panel.Enabled = False
        End If
        If (Objects(104).status = -1 And Custom.Subs_Active(13) = -1 Or Objects(103).status = -1 And Custom.Subs_Section_Active = 13) Then
            Family_Date_Panel.Enabled = True
        Else
            Family_Date_Panel.Enabled = False
        End If
        If (Objects(104).status = -1 And Custom.Subs_Active(14) = -1 Or Objects(103).status = -1 And Custom.Subs_Section_Active = 14) Then
            Visitation_Panel.Enabled = True
        Else
            Visitation_Panel.Enabled = False
        End If
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' Cancel sets pass2 to -1 and leaves every shared date and order variable as it was.
        pass2 = -1
        Me.Close()
    End Sub
End Class
