''' <summary>
''' Collects the options for a per-person library report and hands them back through shared
''' variables when the form closes. Cancel sets pass1 to -1. Process sets pass1 to 0 and sets pass4
''' to pass7 to -1 or 0 from the four checkboxes. It also builds PassB and PassC as date filter
''' fragments ending up AND-ed onto a query, or empty strings when no range is enabled. The checkbox
''' handlers keep the date panels' enabled state in step with their toggles.
''' </summary>
Public Class PreFight_Library_Person
    Dim loaded As Integer

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Library_Individual_Report_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    Private Sub PreFight_Library_Person_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Tag)
    End Sub
    ''' <summary>
    ''' The automatic scale mode is set before the designer builds the controls, and the rescale is
    ''' applied only after they exist.
    ''' </summary>
    Public Sub New()

        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Library_Individual_Report_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' loaded starts at 0, so help is loaded on the first Load. The Shown handler then sets
        ' loaded to -1.
        If loaded <> -1 Then
            Help_Setup.LoadHelp(Me)

        End If

    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        ' A pass1 of -1 tells whoever reads it afterwards that the form was cancelled and no
        ' report should run.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Dim date_from As String
        Dim date_To As String
        ' A checked box converts to -1 and its negation is 1, while an unchecked box gives 0. So
        ' the message appears only when all four boxes are unchecked.
        If -(CheckBox1.Checked) = 0 And -(CheckBox2.Checked) = 0 And -(CheckBox3.Checked) = 0 And -(CheckBox4.Checked) = 0 Then
            MsgBox("Please select an item to do a report on before continuing", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        pass1 = 0

        If -(CheckBox1.Checked) Then
            pass4 = -1
        Else
            pass4 = 0
        End If

        If -(CheckBox2.Checked) Then
            pass5 = -1
        Else
            pass5 = 0
        End If

        If -(CheckBox3.Checked) Then
            pass6 = -1
        Else
            pass6 = 0
        End If

        If -(CheckBox4.Checked) Then
            pass7 = -1
        Else
            pass7 = 0
        End If

        If enabled_Borrow.Checked Then
            date_from = CStr(loan_from.Value)
            date_To = CStr(loan_to.Value)
            Fix_actual_Dates(date_from, date_To)

            ' Both date strings, as they stand after Fix_actual_Dates, go between # delimiters to
            ' form inclusive date literals on Loan_Date.
            PassB = " AND ([Loan_Date] >=#" & date_from & "# AND [Loan_Date] <= #" & date_To & "#) "
        Else
            PassB = ""
        End If

        If Enabled_Reserve.Checked Then
            date_from = CStr(Reserve_From.Value)
            date_To = CStr(Reserve_To.Value)
            Fix_actual_Dates(date_from, date_To)

            ' Same inclusive range pattern as the loan filter, applied to on_hold_date.
            PassC = " AND ([on_hold_date] >=#" & date_from & "# AND [on_hold_date] <= #" & date_To & "#) "

        Else
            PassC = ""

        End If


        Me.Close()
    End Sub

    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        Help_Setup.LoadHelpButton(Tag)
    End Sub

    Private Sub PreFight_Library_Person_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

    Private Sub enabled_Borrow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enabled_Borrow.CheckedChanged
        If enabled_Borrow.Checked Then
            Borrowed_panel.Enabled = True
        Else
            Borrowed_panel.Enabled = False
        End If
    End Sub

    Private Sub Enabled_Reserve_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Enabled_Reserve.CheckedChanged
        If Enabled_Reserve.Checked Then
            Reserve_Panel.Enabled = True
        Else
            Reserve_Panel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The reserve date range is offered only while CheckBox3 is ticked. When it is ticked, the
    ''' panel follows the reserve toggle's current state.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked Then
            Enabled_Reserve.Enabled = True
            If Enabled_Reserve.Checked Then
                Reserve_Panel.Enabled = True
            Else
                Reserve_Panel.Enabled = False

            End If
        Else
            Enabled_Reserve.Enabled = False
            Reserve_Panel.Enabled = False

        End If
    End Sub
End Class
