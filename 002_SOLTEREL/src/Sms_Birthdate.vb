''' <summary>
''' A dialog that collects a birthday SMS date range, an optional age range and a "skip already
''' sent" option, and hands them to the caller through shared variables (PassA to PassD, pass1,
''' pass2, SMS_Birthdate_Do_Not_load, Sms_Birthday_Year_Ignore) that are read after the form closes.
''' Both calendar handlers work out the same year and write it into the birthday filter caption and
''' Sms_Birthday_Year_Ignore. Load runs that logic once, so the caption is right before any date is
''' picked.
''' </summary>
Public Class Sms_Birthdate
    Private Sub Sms_Birthdate_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub Sms_Birthdate_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The form's Tag goes to the same help helper that the Help button uses.
        Help_Setup.LoadHelpKey(e, Tag)
    End Sub

    Sub New()

        ' The scaling mode is set before the designer builds the controls, and the rescale runs
        ' only after they exist.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Sms_Birthdate_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Help_Setup.LoadHelp(Me)
        ' The handler is called directly with Dummy as its event argument because it never reads
        ' e. This fills the caption and Sms_Birthday_Year_Ignore from the initial calendar values.
        From_date_DateChanged(sender, Dummy)
    End Sub


    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click

        ' pass2 is reset so an age filter from an earlier use does not carry over. It becomes -1
        ' only after both age boxes pass their checks.
        pass2 = 0

        ' The years are compared as "yyyy" text, so 20 Dec 2024 to 5 Jan 2025 is refused.
        If Format(From_date.SelectionRange.Start, "yyyy") <> Format(to_date.SelectionRange.Start, "yyyy") Then
            MsgBox("The dates you have chosen need to be in the same year as the analysis done on the birth dates is an anniversary one", MsgBoxStyle.Information, PC)
            Exit Sub
        End If

        ' CDate of the short date string drops the time of day, so choosing today counts as
        ' midnight today and skips the question.
        If From_date.SelectionRange.Start < CDate(Date.Now.ToShortDateString) Then
            If MsgBox("You have chosen a 'From Date' which is before todays date of " & Todays_Date() & " which means those people who have a birthday before todays date will not receive their birthday SMS until next year on their birthday. Do you wish to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, PC) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' The dates are stored before the age checks, so an early exit below still leaves PassA
        ' and PassB updated.
        PassA = From_date.SelectionRange.Start
        PassB = to_date.SelectionRange.Start

        If Age_filter.Checked = True Then
            ' Only empty or space-only text is refused here.
            If Len(Trim(Date_Age_From.Text)) = 0 Then
                MsgBox("Please enter a 'From Age' to search from", MsgBoxStyle.Information, PC)
                Exit Sub
            End If

            If Len(Trim(Date_Age_To.Text)) = 0 Then
                MsgBox("Please enter a 'To Age' to search to", MsgBoxStyle.Information, PC)
                Exit Sub
            End If

            ' pass2 = -1 flags that the age filter applies. The ages are passed on as text in
            ' PassC and PassD.
            pass2 = -1
            PassC = Date_Age_From.Text
            PassD = Date_Age_To.Text
        End If

        If Birthday_filter.Checked = True Then
            ' -1 and 0 follow the same flag convention as pass1 and pass2.
            SMS_Birthdate_Do_Not_load = -1
        Else
            SMS_Birthdate_Do_Not_load = 0
        End If

        ' 0 marks a confirmed load and Cancel sets -1. Closing the dialog leaves the form
        ' undisposed.
        pass1 = 0
        Me.Close()

    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click

        ' Only pass1 changes here, so the caller must test it before using the Pass values.
        pass1 = -1

        Me.Close()

    End Sub

    Private Sub Date_Age_To_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Date_Age_To.KeyPress
        ' Both age boxes share the same keystroke filter.
        Numbers_Only(e, 0)
    End Sub

    Private Sub Date_Age_To_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date_Age_To.TextChanged
    End Sub

    Private Sub Date_Age_From_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Date_Age_From.KeyPress
        Numbers_Only(e, 0)
    End Sub

    Private Sub Date_Age_From_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date_Age_From.TextChanged
    End Sub

    Private Sub Age_filter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Age_filter.CheckedChanged

        ' The age boxes keep their text when disabled. btn_Close reads them only while the filter
        ' is checked.
        If Age_filter.Checked = True Then
            Label1.Enabled = True
            Label3.Enabled = True
            Date_Age_From.Enabled = True
            Date_Age_To.Enabled = True
        Else
            Label1.Enabled = False
            Label3.Enabled = False
            Date_Age_From.Enabled = False
            Date_Age_To.Enabled = False
        End If
    End Sub

    Private Sub From_date_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles From_date.DateChanged

        Dim start_year As Integer
        Dim Finish_year As Integer

        Dim From_Enter_Date As String
        Dim Until_Enter_Date As String

        Dim From_Enter_tst_date As Date
        Dim Until_Enter_tst_date As Date

        ' Each date is turned into a string and back to a Date before taking its year. If From is
        ' 1 Mar 2025 and To is 30 Nov 2024, the smaller year, 2024, is used.
        From_Enter_Date = From_date.SelectionRange.Start
        Until_Enter_Date = to_date.SelectionRange.Start

        From_Enter_tst_date = From_Enter_Date
        start_year = From_Enter_tst_date.Year

        Until_Enter_tst_date = Until_Enter_Date
        Finish_year = Until_Enter_tst_date.Year

        If start_year > Finish_year Then
            start_year = Finish_year
        End If

        Birthday_filter.Text = "Do not load people who have already received a birthday SMS in the year " & start_year
        ' The caption and Sms_Birthday_Year_Ignore always get the same year.
        Sms_Birthday_Year_Ignore = start_year

    End Sub

    ''' <summary>
    ''' This repeats From_date_DateChanged so that changing either calendar updates the year. A
    ''' change to one handler must be made in both.
    ''' </summary>
    Private Sub to_date_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles to_date.DateChanged
        Dim start_year As Integer
        Dim Finish_year As Integer

        Dim From_Enter_Date As String
        Dim Until_Enter_Date As String

        Dim From_Enter_tst_date As Date
        Dim Until_Enter_tst_date As Date

        From_Enter_Date = From_date.SelectionRange.Start
        Until_Enter_Date = to_date.SelectionRange.Start

        From_Enter_tst_date = From_Enter_Date
        start_year = From_Enter_tst_date.Year

        Until_Enter_tst_date = Until_Enter_Date
        Finish_year = Until_Enter_tst_date.Year

        If start_year > Finish_year Then
            start_year = Finish_year
        End If

        Birthday_filter.Text = "Do not load people who have already received a birthday SMS in the year " & start_year
        Sms_Birthday_Year_Ignore = start_year
    End Sub


    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click
        ' The Help button passes the same Tag that the keyboard path uses.
        Help_Setup.LoadHelpButton(Tag)
    End Sub
End Class
