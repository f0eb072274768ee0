''' <summary>
''' A dialog that collects the settings for a roll report: a project, a starting roll date and three
''' check box options. Loading lists the projects, restores the last chosen project and fills the
''' date list for it. Changing the project saves the choice and reloads the dates. Process copies
''' the choices into shared pass variables and sets pass1 to 0, while Cancel sets pass1 to -1, so
''' whatever reads them after the form closes can tell which button was used.
''' </summary>
Public Class Pre_Flight_Record_Last_Attendance
    Dim loaded As Integer
    '====================================================================================================
    '==   Calls method to run the report        ======================================================================================
    '====================================================================================================
    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        ' A project must be chosen, because both the date list and pass2 are keyed on the selected
        ' project's id.
        If Project.SelectedIndex = -1 Then
            MsgBox("Unable to run the report a project has been chosen", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        CursorBusy()

        Dim from_date As String = a_From.SelectedItem.ToString

        If Len(from_date) = 0 Then
            MsgBox("Unable to load report until the appropriate dates are selected", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        Report_lower_Date = from_date

        ' pass3 and pass2 hold the ids stored alongside the combo items, not the text shown, while
        ' PassB keeps the project's display text.
        pass3 = CInt(ComboItemD(a_From, a_From.SelectedIndex))
        pass2 = CInt(ComboItemD(Project, Project.SelectedIndex))
        PassB = Project.SelectedItem.ToString

        ' CInt on a Boolean gives -1 for True and 0 for False, so a ticked box is passed as -1 and
        ' an unticked one as 0.
        pass4 = CInt(Last_Attendance.Checked)
        pass5 = CInt(House_separate.Checked)
        pass6 = CInt(individual_Separator.Checked)

        pass1 = 0
        Me.Close()
    End Sub
    '====================================================================================================
    '== Set form control buttons  ======================================================================
    '====================================================================================================
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub
    '====================================================================================================
    '== Main Form Set up screen   =================================================================================
    '====================================================================================================
    Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()                                 'Please do not change this line
        Scale_Mode_Rescale_Set(Me)
    End Sub
    '===============================================================================
    '== Load projects and dates                               ==
    '===============================================================================
    Private Sub Pre_Flight_Record_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' loaded becomes -1 once the form has been shown, so any later Load event leaves the lists
        ' as they are.
        If loaded = -1 Then Exit Sub
        OpenSV("Qry_Roll_load_project")
        For i As Integer = 0 To MaxRowSV
            ComboBuild(Project, ViewSV("Roll_project", i), ViewSV("Roll_project_id", i))
        Next

        If Project.Items.Count > 0 Then
            ' Slot 6 is the same slot that Save_Project_Position writes to when the project
            ' changes, so the last choice is restored here.
            Retrieve_Project_Position(6, Project)
        End If

        load_dates()
    End Sub
    '===============================================================================
    '== Load Combo with  Dates                                        ==
    '===============================================================================
    Public Sub load_dates()
        Dim Sdate As String
        Dim S_id As Integer
        Dim passvar As String

        Try

            a_From.Items.Clear()

            ' Only dates recorded for the selected project are listed, and each date is paired
            ' with its roll_date_id for pass3.
            OpenSV("SELECT * FROM [Qry_roll_load_dates] WHERE [roll_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")

            For e As Integer = 0 To MaxRowSV
                Sdate = Date_Short_Time(CStr(ViewSV("roll_date", e)))
                S_id = CInt(ViewSV("roll_date_id", e))
                ComboBuild(a_From, Sdate, S_id)
            Next

            ' With no dates there is nothing to report on, so Process is disabled; otherwise the
            ' first date is selected so Process has a value to read.
            If a_From.Items.Count = 0 Then
                MsgBox("This report is unable to be run because no records have been entered", MsgBoxStyle.Information, Pc)
                btn_Process.Enabled = False
            Else
                btn_Process.Enabled = True
                a_From.SelectedIndex = 0
            End If
        Catch ex As Exception
            passvar = ""
            err("Pre Light Roll Records last entry Load Dates", ex, passvar, 0)
        End Try
    End Sub

    Private Sub Pre_Flight_Record_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        Try

            ' While loaded is still 0, index changes come from filling and restoring the list
            ' during Load, so they are ignored; Load calls load_dates itself at the end.
            If loaded = 0 Then Exit Sub
            Save_Project_Position(6, Project)
            load_dates()

        Catch ex As Exception
            Dim passvar As String = ""
            err("Pre Light Roll last entry Records Project", ex, passvar, 0)
        End Try
    End Sub
End Class
