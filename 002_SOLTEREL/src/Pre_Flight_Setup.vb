''' <summary>
''' A modal dialog that collects a finance project and a receipt date window, then hands them back
''' through shared variables. On load it fills a year list of 2005 to 2030 and the project combo
''' from a query, then fills both date combos with the selected project's dates. Process builds from
''' and to date strings from the calendar, financial or range option and stores them in
''' Receipt_From_Date and Receipt_To_Date. It also sets pass2, pass3 and PassB, and signals success
''' with pass1 = 0, while Cancel sets pass1 = -1. The pass2 value the caller sets before opening
''' decides whether the exclude option is shown.
''' </summary>
Public Class Pre_Flight_Setup

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        ' A project must be chosen first, because ComboItemD and SelectedItem below read the
        ' current selection.
        If Project.SelectedIndex = -1 Then
            MsgBox("Unable to load people until a finance project has been chosen", vbInformation, PC)
            Exit Sub
        End If
        CursorBusy()
        Dim d_From As String = ""
        Dim d_To As String = ""
        If R_Calender.Checked = True Then
            ' When Roster_Date_Ausy_USA is 1 the strings are day-first, otherwise month-first; for
            ' year 2024 the end is 31/12/2024 or 12/31/2024.
            If Roster_Date_Ausy_USA = 1 Then
                d_From = "01/01/" & A_Year.Text
                d_To = "31/12/" & A_Year.Text
            Else
                d_From = "01/01/" & A_Year.Text
                d_To = "12/31/" & A_Year.Text
            End If
        End If
        If r_Financial.Checked = True Then
            ' With address_format 0 the year runs July to June, otherwise April to March, and the
            ' chosen year is the end year. The subtraction binds before &, so 2024 day-first gives
            ' 01/07/2023 to 30/06/2024.
            If address_format = 0 Then
                If Roster_Date_Ausy_USA = 1 Then
                    d_From = "01/07/" & Val(A_Year.Text) - 1
                    d_To = "30/06/" & A_Year.Text
                Else
                    d_From = "07/01/" & Val(A_Year.Text) - 1
                    d_To = "06/30/" & A_Year.Text
                End If
            Else
                d_From = "01/04/" & Val(A_Year.Text) - 1
                d_To = "31/03/" & A_Year.Text
            End If
        End If
        If R_Range.Checked = True Then
            ' Range uses the combo texts unchanged, already formatted by Date_Short_Time in
            ' Load_dates; if either combo has no selection the strings stay empty.
            If a_From.SelectedItem IsNot Nothing AndAlso A_To.SelectedItem IsNot Nothing Then
                d_From = a_From.SelectedItem.ToString
                d_To = A_To.SelectedItem.ToString
            End If
        End If
        ' Empty strings here mean no option was checked or a range end was not selected.
        If Len(d_From) = 0 Or Len(d_To) = 0 Then
            MsgBox("Unable to load report until the appropriate dates are selected", vbInformation, PC)
            Exit Sub
        End If
        Receipt_From_Date = d_From
        Receipt_To_Date = d_To
        ' pass2 now holds the chosen project id from ComboItemD, replacing the value the caller
        ' set to configure the form.
        pass2 = ComboItemD(Project, Project.SelectedIndex)
        pass3 = a_Exclude.Checked
        PassB = Project.SelectedItem.ToString()
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        ' loaded becomes -1 only in Shown, so selection changes made while the form loads do not
        ' reload dates; Load calls Load_dates itself once.
        If loaded <> 0 Then
            Project_Listbox_Postion.Retrieve_Project_Position(4, Project)
            Load_dates()
        End If
    End Sub

    Private Sub R_Calender_CheckedChanged(sender As Object, e As EventArgs) Handles R_Calender.CheckedChanged
        Date_Panel.Enabled = False
        A_Year.Enabled = True
        fin_label.Text = ""
    End Sub

    Private Sub r_Financial_CheckedChanged(sender As Object, e As EventArgs) Handles r_Financial.CheckedChanged
        Date_Panel.Enabled = False
        A_Year.Enabled = True
        fin_label.Text = ""
        ' Builds the same period as Process so that fin_label previews exactly what will be used.
        If address_format = 0 Then
            If Roster_Date_Ausy_USA = 1 Then
                fin_label.Text = "01/07/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 30/06/" & A_Year.Text
            Else
                fin_label.Text = "07/01/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 06/30/" & A_Year.Text
            End If
        Else
            fin_label.Text = "01/04/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 31/03/" & A_Year.Text
        End If
    End Sub

    Private Sub R_Range_CheckedChanged(sender As Object, e As EventArgs) Handles R_Range.CheckedChanged
        Date_Panel.Enabled = True
        A_Year.Enabled = False
        fin_label.Text = ""
    End Sub

    Private Sub A_Year_SelectedIndexChanged(sender As Object, e As EventArgs) Handles A_Year.SelectedIndexChanged
        ' Keeps the preview in step with the year; calendar years need no preview.
        If R_Calender.Checked = True Then
            fin_label.Text = ""
            Exit Sub
        End If
        If address_format <> 0 Then
            fin_label.Text = "01/04/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 31/03/" & A_Year.Text
            Exit Sub
        End If
        If Roster_Date_Ausy_USA = 1 Then
            fin_label.Text = "01/07/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 30/06/" & A_Year.Text
        Else
            fin_label.Text = "07/01/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 06/30/" & A_Year.Text
        End If
    End Sub

    Private Sub Pre_Flight_Setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' Scaling calls wrap InitializeComponent, one before the controls exist and one after.
    ''' </summary>
    Public Sub New()
        ' SET THE FORM SCALING CORRECTLY
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Pre_Flight_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' With pass2 = -1 the exclude box is hidden, the buttons move up, the form shrinks and
            ' Tag becomes 127, which the help calls receive.
            If pass2 = -1 Then
                a_Exclude.Visible = False
                btn_Help.Top = 146
                btn_Cancel.Top = 146
                btn_Process.Top = 146
                Me.Height = 235
                Me.Tag = 127
            Else
                a_Exclude.Visible = True
                btn_Help.Top = 180
                btn_Cancel.Top = 180
                btn_Process.Top = 180
                Me.Height = 275
            End If

            ' loaded is -1 only once the form has been shown, so this path refreshes the dates and
            ' skips the list setup.
            If loaded = -1 Then
                Load_dates()
                Exit Sub
            End If
            LoadHelp(Me)


            ' Load this Year
            Dim a As Integer = -1
            For I = 2005 To 2030
                A_Year.Items.Add(I)
                If I = Now.Year Then
                    a = I
                End If
            Next

            If a > -1 Then
                ' Items start at 2005, so the current year maps to index year minus 2005; for
                ' example, 2025 gives index 20.
                A_Year.SelectedIndex = a - 2005
            End If

            OpenSV("Qry_finance_load_project")
            ' MaxRowSV is treated as the last row index, and each row adds a project name with its
            ' id.
            For I = 0 To MaxRowSV
                ComboBuild(Project, ViewSV("finance_project", I), ViewSV("finance_project_id", I))
            Next
            If Project.Items.Count > 0 Then
                ' Restores the remembered project position under key 4; the change event fires,
                ' but loaded is still 0 here.
                Project_Listbox_Postion.Retrieve_Project_Position(4, Project)
            End If
            Load_dates()

        Catch ex As Exception
            Dim PassFailure As String = ""
            err("Finance Receipt Setup Load", ex, PassFailure, 0)
        End Try
    End Sub

    Sub Load_dates()
        a_From.Items.Clear()
        A_To.Items.Clear()
        If Project.SelectedIndex <= -1 Then
            Exit Sub
        End If
        ' Both combos get the same dates for the selected project id, and selecting the first item
        ' in each gives a one-date default range.
        OpenSV("SELECT * FROM [Qry_finance_load_dates] WHERE [finance_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
        Dim a As String
        Dim d As Integer
        For I = 0 To MaxRowSV
            a = Date_Short_Time(Date_Short_Time(ViewSV("finance_date", I)))
            d = ViewSV("finance_date_id", I)
            ComboBuild(a_From, a, d)
            ComboBuild(A_To, a, d)
        Next
        If a_From.Items.Count > 0 Then
            a_From.SelectedIndex = 0
            A_To.SelectedIndex = 0
        End If

    End Sub
    ''' <summary>
    ''' Stays 0 until Shown sets it to -1.
    ''' </summary>
    Dim loaded As Integer
    Private Sub Pre_Flight_Setup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

    Private Sub a_From_SelectedIndexChanged(sender As Object, e As EventArgs) Handles a_From.SelectedIndexChanged

    End Sub
End Class
