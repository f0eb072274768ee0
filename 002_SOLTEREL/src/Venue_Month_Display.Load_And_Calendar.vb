' A form that shows a monthly calendar for a chosen venue project. On load it points the shared
' grid variable at its own grid, fills the project combo from query rows, and selects the index
' passed from main (falling back to the first entry) or a stored position. If there are no
' projects, the calendar controls are disabled. Build_Calendar needs a selected project, then
' resets, builds dates, reads variables, fetches report data into that grid and fills its cells,
' in that order. Closing clears the active and main-index flags.
Partial Public Class Venue_Month_Display
    Inherits System.Windows.Forms.Form

    Public WithEvents report_Grid1 As DataGridView

    Private Sub Venue_Month_Display_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Any error while disposing the filter form is swallowed, so closing always goes on to
            ' reset the flags.
            Venue_Month_Filters.Dispose()
        Catch ex As Exception

        End Try
        If Refresh_Venue_page = -1 Then
            pass10 = -1
        End If
        Venue_Month_Display_Active = 0
        Monthly_Venue_from_Main = -1
        Me.Dispose()

    End Sub

    Private Sub Venue_Month_Display_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        LoadHelpKey(e, Tag)

    End Sub

    Private Sub Venue_Month_Display_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try


            ' This is set first because Build_Calendar later reads Datagridview_Global, so the
            ' calendar is drawn on this form's grid.
            Datagridview_Global = report_Grid1

            LoadHelp(Me)

            Venue_Month_Display_Active = -1

            OpenSV("Qry_Venue_Load_Project")

            ' The loop runs from 0 to MaxRowSV inclusive, making one ComboBuild call per row.
            For x = 0 To MaxRowSV
                ComboBuild(Venue_Project, ViewSV("Venue_project_Name", x), ViewSV("Venue_project_id", x))
            Next

            If Venue_Project.Items.Count > 0 Then

                If Monthly_Venue_from_Main > -1 Then

                    Try
                        ' An out-of-range index throws here, so the catch falls back to the first
                        ' entry.
                        Venue_Project.SelectedIndex = Monthly_Venue_from_Main

                    Catch ex As Exception
                        Try
                            Venue_Project.SelectedIndex = 0
                        Catch ex3 As Exception
                        End Try
                    End Try

                Else
                    Retrieve_Project_Position(2, Venue_Project)
                End If

            Else

                'We have no projects created nothing to see here
                Tool_Filters.Enabled = False
                Tool_New.Enabled = False
                Tool_Availability.Enabled = False
                Chosen_Date_From.Enabled = False
                Month_backward.Enabled = False
                Month_forward.Enabled = False

            End If

            ' Only the file's existence is checked, not its contents.
            If IO.File.Exists(local_setting_path & "Monthly_Startup_Display.Dat") Then
                auto_Start.Checked = True
            End If

        Catch ex As Exception
            Dim Event_Var As String = ""
            Call err("Venue Monthly display load", ex, Event_Var, 0)

        End Try

    End Sub

    Public Sub Build_Calendar()
        Try
            'Do we have any projects?

            If Venue_Project.SelectedIndex = -1 Then
                MsgBox("Unable to build the calendar as no venues exist, please enter the setup area from the main menu to add new venues.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            CursorBusy()

            Call Reset_Values()
            Call Build_Dates()
            Call Get_Variables()

            ' This relies on the load handler having assigned Datagridview_Global.
            Data_G = Datagridview_Global

            Report_Calendar_Retrieve(Data_G, 0)

            Call Add_Data_To_Cells()

            CursorFree()

        Catch ex As Exception
            Dim Event_Var As String = ""
            Call err("Venue Monthly display Build", ex, Event_Var, 0)

        End Try

    End Sub

End Class
