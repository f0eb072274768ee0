' Collects report options: which teams to include, an optional date range and five check-box
' flags. On load it fills the team list from a query view. OK stores the checked team ids in
' locked_Listbox and the options in shared variables, then closes; Cancel only sets pass14 to -1
' and closes.
Imports Microsoft.VisualBasic

Public Class Pre_Flight_Request1
    ''' <summary>
    ''' Stays 0 until the form is first shown, when it becomes -1, so the load handler fills the
    ''' team list only before that point.
    ''' </summary>
    Private loaded As Integer
    Sub New()
        ' This call is required by the Windows Form Designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Pre_Flight_Team_Members_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If loaded <> -1
            Try
                DB_Family_View_Single.OpenSV("Qry_Visitation_Team_Load")
                ' MaxRowSV is the last row index, so the loop includes it; every team starts
                ' checked.
                For A = 0 To MaxRowSV
                    Visit_Team.Items.Add(new  ItemData(CStr(ViewSV("Team", A)), ViewSV("Team_id", A)), True)
                Next
            Catch Ex As Exception
                MsgBox("The team list could not be loaded: " & Ex.Message, MsgBoxStyle.Critical, Pc)
            End Try
        End If
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' -1 in pass14 marks the dialog as cancelled; no other settings are written.
        pass14 = -1
        Close
    End Sub

    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        Dim Index As Integer

        If Visit_Team.CheckedItems.Count = 0 Then
            MsgBox("Please Select at least one team to include in the report", MsgBoxStyle.Information , Pc)
            Exit Sub
        End If
        locked_Listbox.Items.Clear
        
        For A = 0 To Visit_Team.Items.Count - 1
            If Visit_Team.GetItemChecked(A) Then
                ' Only the id matters here; each entry gets the same "g" text.
                Index = ListItemD(Visit_Team, A)
                locked_Listbox.Items.Add(new  ItemData("g", Index))
            End If
        Next
        If Date_filtering.Checked Then
            Report_lower_Date = Date_Short_Time(Date_From.Value)
            Report_Upper_Date = Date_Short_Time(Date_To.Value)
            ' Moves the upper bound forward one day so that records dated on the To day fall
            ' inside the range.
            Report_Upper_Date = DateAdd("d", +1, Report_Upper_Date)

            Fix_actual_Dates( Report_lower_Date, Report_Upper_Date)
        Else
            Report_lower_Date = ""
            Report_Upper_Date = ""
        End If
        
        pass5 = CheckBox1.Checked
        pass6 = CheckBox2.Checked
        pass7 = CheckBox3.Checked
        pass11 = CheckBox4.Checked
        pass8 = Page_Break.Checked
        close
    End Sub
    Private Sub Pre_Flight_Team_Members_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Set after the first showing, so a later Load event skips the reload.
        loaded = -1
   End Sub

    Private Sub Date_filtering_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering.CheckedChanged
        If Date_filtering.Checked Then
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
