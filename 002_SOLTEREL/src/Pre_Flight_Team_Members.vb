''' <summary>
''' Dialog that lets the user tick which teams go into a report. On load it fills a checked list
''' from the team query. On OK it copies the ids of the ticked teams into locked_Listbox and records
''' the page-break choice in pass4 for the caller, while Cancel sets pass14 to -1.
''' </summary>
Public Class Pre_Flight_Team_Members
    Private loaded As Integer

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Pre_Flight_Team_Members_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load


        ' Page_break is offered only when the caller has set pass3 to -1, and its visibility later
        ' decides whether OK writes pass4.
        If pass3 = -1 Then
            Page_break.Visible = True
        Else
            Page_break.Visible = False
        End If


        ' loaded becomes -1 only in Shown, so the list is filled before first display and is not
        ' added to again if Load runs later.
        If loaded <> -1 Then
            Try
                OpenSV("Qry_Visitation_Team_Load")
                ' Rows run from 0 to MaxRowSV inclusive, and each team is added already checked
                ' and paired with its Team_id.
                For rowD = 0 To MaxRowSV
                    Visit_Team.Items.Add(New ItemData(ViewSV("Team", rowD), ViewSV("Team_id", rowD)), True)
                Next
            Catch ex As Exception
                MsgBox("The team list could not be loaded: " & ex.Message, vbExclamation, Pc)
            End Try
        End If
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As System.EventArgs) Handles Btn_Cancel.Click
        pass14 = -1
        Me.Close()
    End Sub

    Private Sub Btn_ok_Click(sender As Object, e As System.EventArgs) Handles Btn_ok.Click
        Dim VT_ID As Integer
        Dim teamD As Integer
        If Visit_Team.CheckedItems.Count = 0 Then
            MsgBox("Please Select at least one team to include in the report", vbInformation, Pc)
            Exit Sub
        End If

        ' Cleared first so the list holds only this confirmation's ids, each paired with the text
        ' "g".
        locked_Listbox.Items.Clear()
        For teamD = 0 To Visit_Team.Items.Count - 1
            If Visit_Team.GetItemChecked(teamD) = True Then
                VT_ID = ListItemD(Visit_Team, teamD)
                locked_Listbox.Items.Add(New ItemData("g", VT_ID))
            End If
        Next
        ' When the box is hidden, pass4 keeps whatever value it already had.
        If Page_break.Visible = True Then
            If Page_break.Checked = True Then
                pass4 = -1
            Else
                pass4 = 0
            End If
        End If

        Me.Close()
    End Sub


    Private Sub Pre_Flight_Team_Members_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        loaded = -1
    End Sub
End Class
