' Gathers the options for an all-information report into variables held outside the form. OK
' copies each checkbox as -1 or 0, each checked date range as a lower and upper bound passed
' through Fix_actual_Dates, and each radio choice as a table-order number, then closes. Cancel
' instead sets pass2 to -1 and writes none of the option variables. The CheckedChanged handlers
' keep each range's pickers and label enabled only while that range's filter box is checked.
Imports System.ComponentModel
Public Class Pre_flight_All_Information

    ''' <summary>
    ''' Only pass2 changes on cancel, so every report option variable keeps whatever value it had
    ''' before the form opened.
    ''' </summary>
    Private Sub Btn_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        pass2 = -1
        Me.Close()
    End Sub

    Private Sub Btn_ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_ok.Click
        ' -1 matches the numeric value of True in Visual Basic, so these flags can be tested as
        ' Booleans; a checked Portraits box gives -1, an unchecked one 0.
        If Portraits.Checked = True Then Family_Portraits_Included = -1 Else Family_Portraits_Included = 0
        If opt_family_Memo.Checked = True Then family_file_memo_include = -1 Else family_file_memo_include = 0
        If Res.Checked = True Then pass13 = -1 Else pass13 = 0
        If Post.Checked = True Then pass14 = -1 Else pass14 = 0
        If Me.Date_filtering_in.Checked = True Then
            In_date_Report_lower_Date = Me.Date_From1.Value
            In_date_Report_Upper_Date = Me.Date_To1.Value

            ' Both picker values are read first and then handed to Fix_actual_Dates together, so
            ' any adjustment it makes applies only to a checked range, never to the empty-string
            ' case below.
            Fix_actual_Dates(In_date_Report_lower_Date, In_date_Report_Upper_Date)
        Else
            ' Empty strings mark this range as unfiltered; the Fm, event and visit ranges follow
            ' the same pattern.
            In_date_Report_lower_Date = ""
            In_date_Report_Upper_Date = ""
        End If

        If Me.Date_filtering_Fm.Checked = True Then
            Fm_Date_Report_lower_Date = Me.Date_From2.Value
            Fm_Date_Report_Upper_Date = Me.Date_To2.Value

            Fix_actual_Dates(Fm_Date_Report_lower_Date, Fm_Date_Report_Upper_Date)
        Else
            Fm_Date_Report_lower_Date = ""
            Fm_Date_Report_Upper_Date = ""
        End If

        If Me.Date_filtering_event.Checked = True Then
            Event_Report_lower_Date = Me.Date_From3.Value
            Event_Report_Upper_Date = Me.Date_To3.Value

            Fix_actual_Dates(Event_Report_lower_Date, Event_Report_Upper_Date)
        Else
            Event_Report_lower_Date = ""
            Event_Report_Upper_Date = ""
        End If
        ' If none of op1, Op2 or Op3 is checked, Event_Report_Table_order keeps its previous
        ' value; if more than one were checked, the last one tested here would win.
        If Me.op1.Checked = True Then Event_Report_Table_order = 0
        If Me.Op2.Checked = True Then Event_Report_Table_order = 1
        If Me.Op3.Checked = True Then Event_Report_Table_order = 2
        If Me.Date_filtering_visit.Checked = True Then
            Visit_Report_lower_Date = Me.Date_From4.Value
            Visit_Report_Upper_Date = Me.Date_To4.Value

            Fix_actual_Dates(Visit_Report_lower_Date, Visit_Report_Upper_Date)
        Else
            Visit_Report_lower_Date = ""
            Visit_Report_Upper_Date = ""
        End If

        ' Same rule for the visit table order: 0, 1 or 2 by option, otherwise unchanged.
        If Me.visit_op1.Checked = True Then Visit_Report_Table_order = 0
        If Me.visit_op2.Checked = True Then Visit_Report_Table_order = 1
        If Me.visit_op3.Checked = True Then Visit_Report_Table_order = 2
        If Pre.Checked = True Then pre_visit_notes = -1 Else pre_visit_notes = 0
        If post_notes.Checked = True Then post_visit_notes = -1 Else post_visit_notes = 0
        If notebook_general.Checked = True Then notebook_general_notes = -1 Else notebook_general_notes = 0
        If notebook_visitation.Checked = True Then notebook_visitation_notes = -1 Else notebook_visitation_notes = 0
        If Notebook_Personal.Checked = True Then notebook_personal_notes = -1 Else notebook_personal_notes = 0
        Me.Close()
    End Sub
    Public Sub New()


        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Pre_flight_All_Information_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Set to -1 on every load; nothing in this form resets it, on OK, on Cancel or on close.
        Pre_Flight_All_information_active = -1
    End Sub

    ''' <summary>
    ''' Each of the four filter handlers pairs one checkbox with its From and To pickers and label,
    ''' so pickers are disabled exactly when OK will ignore them and store empty bounds.
    ''' </summary>
    Private Sub Date_filtering_in_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_filtering_in.CheckedChanged
        If Me.Date_filtering_in.Checked = True Then
            Me.Date_From1.Enabled = True
            Me.Date_To1.Enabled = True
            Me.Label2.Enabled = True
        Else
            Me.Date_From1.Enabled = False
            Me.Date_To1.Enabled = False
            Me.Label2.Enabled = False
        End If
    End Sub

    Private Sub Date_filtering_Fm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_filtering_Fm.CheckedChanged
        If Me.Date_filtering_Fm.Checked = True Then
            Me.Date_From2.Enabled = True
            Me.Date_To2.Enabled = True
            Me.Label3.Enabled = True
        Else
            Me.Date_From2.Enabled = False
            Me.Date_To2.Enabled = False
            Me.Label3.Enabled = False
        End If
    End Sub

    Private Sub Date_filtering_event_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_filtering_event.CheckedChanged
        If Me.Date_filtering_event.Checked = True Then
            Me.Date_From3.Enabled = True
            Me.Date_To3.Enabled = True
            Me.Label6.Enabled = True
        Else
            Me.Date_From3.Enabled = False
            Me.Date_To3.Enabled = False
            Me.Label6.Enabled = False
        End If
    End Sub

    Private Sub Date_filtering_visit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_filtering_visit.CheckedChanged
        If Me.Date_filtering_visit.Checked = True Then
            Me.Date_From4.Enabled = True
            Me.Date_To4.Enabled = True
            Me.Label4.Enabled = True
        Else
            Me.Date_From4.Enabled = False
            Me.Date_To4.Enabled = False
            Me.Label4.Enabled = False
        End If
    End Sub

    Private Sub Res_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Res.CheckedChanged

    End Sub

    Private Sub notebook_visitation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles notebook_visitation.CheckedChanged

    End Sub

End Class
