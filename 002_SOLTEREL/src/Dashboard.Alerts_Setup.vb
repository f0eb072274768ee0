' Runs the alert panels of the Dashboard form. Load_Alerts refills the alert grids through the
' Collect_* routines and greys out the empty ones with Turn_off_Alerts. It then loads the people
' behind the chosen alert and gives selection and focus to the first non-empty grid in a fixed
' order. Alerts_Load_Care_Plus reads the chosen Care Plus alert row and lists the people whose
' event falls within that alert's cycle. The Child Safe double-click handlers place their context
' in shared pass variables before opening Dashboard_People as a modal dialog.
Imports GrapeCity.ActiveReports.Document.Section
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports TXTextControl.ServerTextControl
Imports TXTextControl

Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form


    Private Sub CarePlus_Procedure_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CarePlus_Procedure.DoubleClick

        ' Cell 1 of the summary row holds the total, cell 0 its label and cell 2 the Care Plus
        ' item ID that the people dialog lists against.
        If CarePlus_Procedure.Rows.Count > 0 AndAlso CarePlus_Procedure.CurrentRow.Index > -1 Then
            ' A zero total stops here, so the dialog is never opened on an empty listing.
            If Val(CarePlus_Procedure.Rows(CarePlus_Procedure.CurrentRow.Index).Cells(1).Value) = 0 Then
                MsgBox("There are no records to show.", vbInformation, Pc)
                Exit Sub
            End If

            ' The shared pass variables are the only channel to Dashboard_People, so all four must
            ' be set before ShowDialog; -4 marks a procedure listing, as against -5 for events and
            ' -6 for comments below.
            pass1 = -4 ' initial CS Procedure listing 
            PassA = "Child Safe Procedure" & " - " & CarePlus_Procedure.Rows(CarePlus_Procedure.CurrentRow.Index).Cells(0).Value
            PassB = "Total = " & CarePlus_Procedure.Rows(CarePlus_Procedure.CurrentRow.Index).Cells(1).Value
            pass2 = CarePlus_Procedure.Rows(CarePlus_Procedure.CurrentRow.Index).Cells(2).Value ' careplus item ID
            pass3 = Current_Compliance ' company ID

            ' ShowDialog blocks until the dialog closes, so the pass values stay as set here while
            ' it reads them.
            Dashboard_People.ShowDialog()

        End If

    End Sub
    Private Sub CarePlus_Procedure_GotFocus(sender As Object, e As EventArgs) Handles CarePlus_Procedure.GotFocus

        ' Registry_focus is called once for each of the five other Child Safe grids, never for the
        ' grid that just gained focus; the Event and Comment handlers below follow the same
        ' pattern.
        Registry_focus(CarePlus_Risk)
        Registry_focus(CarePlus_Status)
        Registry_focus(CarePlus_Review)
        Registry_focus(CarePlus_Event)
        Registry_focus(CarePlus_Comment)

    End Sub
    Private Sub CarePlus_Event_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles CarePlus_Event.CellContentClick

    End Sub
    Private Sub CarePlus_Event_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CarePlus_Event.DoubleClick


        If CarePlus_Event.Rows.Count > 0 AndAlso CarePlus_Event.CurrentRow.Index > -1 Then

            If Val(CarePlus_Event.Rows(CarePlus_Event.CurrentRow.Index).Cells(1).Value) = 0 Then
                MsgBox("There are no records to show.", vbInformation, Pc)
                Exit Sub
            End If


            ' Same flow as the procedure handler; only the listing code and the title prefix
            ' differ.
            pass1 = -5 ' initial CS Events listing 
            PassA = "Child Safe Event" & " - " & CarePlus_Event.Rows(CarePlus_Event.CurrentRow.Index).Cells(0).Value
            PassB = "Total = " & CarePlus_Event.Rows(CarePlus_Event.CurrentRow.Index).Cells(1).Value
            pass2 = CarePlus_Event.Rows(CarePlus_Event.CurrentRow.Index).Cells(2).Value ' careplus item ID Event
            pass3 = Current_Compliance ' company ID

            Dashboard_People.ShowDialog()

        End If
    End Sub
    Private Sub CarePlus_Event_GotFocus(sender As Object, e As EventArgs) Handles CarePlus_Event.GotFocus
        Registry_focus(CarePlus_Risk)
        Registry_focus(CarePlus_Status)
        Registry_focus(CarePlus_Review)
        Registry_focus(CarePlus_Procedure)
        Registry_focus(CarePlus_Comment)
    End Sub
    Private Sub CarePlus_Comment_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles CarePlus_Comment.CellContentClick

    End Sub

    Private Sub CarePlus_Comment_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles CarePlus_Comment.CellEndEdit

    End Sub
    Private Sub CarePlus_Comment_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CarePlus_Comment.DoubleClick

        If CarePlus_Comment.Rows.Count > 0 AndAlso CarePlus_Comment.CurrentRow.Index > -1 Then
            If Val(CarePlus_Comment.Rows(CarePlus_Comment.CurrentRow.Index).Cells(1).Value) = 0 Then
                MsgBox("There are no records to show.", vbInformation, Pc)
                Exit Sub
            End If

            ' Same flow again, with code -6 and the Comment title prefix.
            pass1 = -6 ' initial CS comment listing 
            PassA = "Child Safe Comment" & " - " & CarePlus_Comment.Rows(CarePlus_Comment.CurrentRow.Index).Cells(0).Value
            PassB = "Total = " & CarePlus_Comment.Rows(CarePlus_Comment.CurrentRow.Index).Cells(1).Value
            pass2 = CarePlus_Comment.Rows(CarePlus_Comment.CurrentRow.Index).Cells(2).Value ' careplus item ID
            pass3 = Current_Compliance ' company ID

            Dashboard_People.ShowDialog()

        End If
    End Sub
    Private Sub CarePlus_Comment_GotFocus(sender As Object, e As EventArgs) Handles CarePlus_Comment.GotFocus
        Registry_focus(CarePlus_Risk)
        Registry_focus(CarePlus_Status)
        Registry_focus(CarePlus_Review)
        Registry_focus(CarePlus_Procedure)
        Registry_focus(CarePlus_Event)
    End Sub

    ''' <summary>
    ''' Person_id_store is not a person ID here: it starts at 0 and is set to -1 once a grid has
    ''' claimed the selection, so later grids skip taking focus.
    ''' </summary>
    Public Sub Load_Alerts()

        Dim CP_Compliance_id, Person_id_store As Integer
        Dim Friendly_name As String

        Try

            ' Reset Alerts
            Collect_Careplus_Alerts(CP_Compliance_id, CarePlus_Alert_Displays)
            Collect_Date_Alerts(CP_Compliance_id, Date_Alert_Displays)

            Collect_DashBoard_Venue_Alerts(Conflict_Grid, Btn_Conflict)
            Collect_DashBoard_Venue_Reminder(Reminder_Grid)
            Collect_Asset_Alerts(CP_Compliance_id, Asset_Alert_Display)

            ' This runs after every grid has been refilled, so its empty checks see the new row
            ' counts.
            Turn_off_Alerts()

            ' Load Alerts
            If Dashboard_Alert_Active = -1 Then
                ' When an alert is already active, the stored alert type picks the loader: 1 loads
                ' Care Plus names and 2 loads Date names.
                If Dashboard_Alert_type = 1 Then Alerts_Load_Care_Plus() ' Careplus
                If Dashboard_Alert_type = 2 Then Alerts_Load_Date_People() ' Date
            Else
                ' With no active alert, Care Plus takes precedence: the Date loader runs only when
                ' the Care Plus grid is empty and the flag is still 0.
                If CarePlus_Alert_Displays.Rows.Count > 0 Then
                    Alerts_Load_Care_Plus() ' Careplus
                    Person_id_store = -1
                End If
                If Person_id_store = 0 Then
                    If Date_Alert_Displays.Rows.Count > 0 Then Alerts_Load_Date_People() ' Date
                End If
            End If

            ' Everything starts disabled, and each branch below enables only the buttons that
            ' belong to the grid it selects.
            Alert_panel.Enabled = False
            Btn_Conflict.Enabled = False
            btn_Open_Booking.Enabled = False
            Btn_Asset.Enabled = False

            ' Example: with 3 Care Plus rows and 2 Date rows, Care Plus row 0 is selected and
            ' focused and the flag becomes -1, so the Date branch only clears Date row 0's
            ' selection.
            If CarePlus_Alert_Displays.Rows.Count > 0 Then
                CarePlus_Alert_Displays.Rows(0).Selected = True
                Alert_panel.Enabled = True
                Person_id_store = -1
                CarePlus_Alert_Displays.Focus()
            Else
                If CarePlus_Alert_Displays.Rows.Count > 0 Then
                    CarePlus_Alert_Displays.Rows(0).Selected = False
                End If
            End If

            If Date_Alert_Displays.Rows.Count > 0 And Person_id_store = 0 Then
                Date_Alert_Displays.Rows(0).Selected = True
                Alert_panel.Enabled = True
                Person_id_store = -1
                Date_Alert_Displays.Focus()
            Else
                If Date_Alert_Displays.Rows.Count > 0 Then
                    Date_Alert_Displays.Rows(0).Selected = False
                End If
            End If

            btn_Open_Booking.Enabled = False
            ' The conflict grid claims selection only if no alert grid did; it enables both the
            ' conflict and open-booking buttons and records focus 1 in Venue_Alert_Focus.
            If Conflict_Grid.Rows.Count > 0 And Person_id_store = 0 Then
                Conflict_Grid.Rows(0).Selected = True
                Btn_Conflict.Enabled = True
                btn_Open_Booking.Enabled = True
                Person_id_store = -1
                Conflict_Grid.Focus()
                Venue_Alert_Focus = 1

            Else
                If Conflict_Grid.Rows.Count > 0 Then
                    Conflict_Grid.Rows(0).Selected = False
                End If
                Btn_Conflict.Enabled = False
            End If

            ' This branch never sets the flag to -1, so after a reminder is selected the asset
            ' check below can still take the selection and focus.
            If Reminder_Grid.Rows.Count > 0 And Person_id_store = 0 Then
                btn_Open_Booking.Enabled = True
                Reminder_Grid.Rows(0).Selected = True
                Reminder_Grid.Focus()
                Venue_Alert_Focus = 2

            Else
                If Reminder_Grid.Rows.Count > 0 Then
                    Reminder_Grid.Rows(0).Selected = False
                End If
            End If

            If Asset_Alert_Display.Rows.Count > 0 And Person_id_store = 0 Then
                Asset_Alert_Display.Rows(0).Selected = True
                Alert_panel.Enabled = True
                Btn_Asset.Enabled = True
                Person_id_store = -1
                Asset_Alert_Display.Focus()
            Else
                If Asset_Alert_Display.Rows.Count > 0 Then
                    Asset_Alert_Display.Rows(0).Selected = False
                End If
            End If

        Catch ex As Exception
            ' Any failure while loading is passed to err with an empty friendly name, and the rest
            ' of the load is abandoned.
            Friendly_name = ""
            err("Load Dashboard Alerts", ex, Friendly_name, 0)
        End Try

    End Sub

    Public Sub Turn_off_Alerts()

        Dim A, B As Integer

        ' On Error Resume Next lets each step run even if an earlier one fails, for example when a
        ' grid has rows but no current row.
        On Error Resume Next

        ' Clearing the current row's highlight here means only the explicit selections made later
        ' in Load_Alerts remain visible.
        If CarePlus_Alert_Displays.Rows.Count > 0 Then
            If Me.CarePlus_Alert_Displays.CurrentRow.Index > -1 Then
                CarePlus_Alert_Displays.Rows(CarePlus_Alert_Displays.CurrentRow.Index).Selected = False
            End If
        End If

        If Date_Alert_Displays.Rows.Count > 0 Then
            If Me.Date_Alert_Displays.CurrentRow.Index > -1 Then
                Date_Alert_Displays.Rows(Date_Alert_Displays.CurrentRow.Index).Selected = False
            End If
        End If

        ' A and B record whether the Care Plus and Date grids are empty; an empty grid is disabled
        ' and greyed.
        If CarePlus_Alert_Displays.Rows.Count = 0 Then
            CarePlus_Alert_Displays.Enabled = False
            A = -1
            CarePlus_Alert_Displays.EnableHeadersVisualStyles = False
            CarePlus_Alert_Displays.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            CarePlus_Alert_Displays.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            CarePlus_Alert_Displays.BackgroundColor = Color.LightGray
        End If

        ' The asset grid is only recoloured when empty, never disabled.
        If Asset_Alert_Display.Rows.Count > 0 Then
            If Me.Asset_Alert_Display.CurrentRow.Index > -1 Then
                Asset_Alert_Display.Rows(Asset_Alert_Display.CurrentRow.Index).Selected = False
            End If
        Else

            Asset_Alert_Display.EnableHeadersVisualStyles = False
            Asset_Alert_Display.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            Asset_Alert_Display.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            Asset_Alert_Display.BackgroundColor = Color.LightGray

        End If

        If Date_Alert_Displays.Rows.Count = 0 Then
            Date_Alert_Displays.Enabled = False
            B = -1
            Date_Alert_Displays.EnableHeadersVisualStyles = False
            Date_Alert_Displays.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            Date_Alert_Displays.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            Date_Alert_Displays.BackgroundColor = Color.LightGray
        End If

        ' The shared names grid is greyed only when both the Care Plus and the Date grid are
        ' empty.
        If A = -1 And B = -1 Then
            Alert_Names.EnableHeadersVisualStyles = False
            Alert_Names.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            Alert_Names.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            Alert_Names.BackgroundColor = Color.LightGray
        End If

    End Sub
    ''' <summary>
    ''' Sets fonts and colours for the alert grids; Turn_off_Alerts later overrides some of these
    ''' colours for empty grids.
    ''' </summary>
    Public Sub Setup_Alerts()
        ' Reminder_Grid and Asset_Alert_Display are not passed to the font change.
        Change_To_Arial_10_Font(CarePlus_Alert_Displays)
        Change_To_Arial_10_Font(Date_Alert_Displays)
        Change_To_Arial_10_Font(Alert_Names)
        Change_To_Arial_10_Font(Conflict_Grid)

        CarePlus_Alert_Displays.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
        CarePlus_Alert_Displays.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
        ' Turning off header visual styles is what lets the custom header BackColor show in a
        ' WinForms DataGridView; each grid below does the same.
        CarePlus_Alert_Displays.EnableHeadersVisualStyles = False
        CarePlus_Alert_Displays.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine

        Date_Alert_Displays.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
        Date_Alert_Displays.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
        Date_Alert_Displays.EnableHeadersVisualStyles = False
        Date_Alert_Displays.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine

        Alert_Names.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
        Alert_Names.EnableHeadersVisualStyles = False
        Alert_Names.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine

        'Set Up Alerts Conflicts
        Conflict_Grid.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
        Conflict_Grid.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
        Conflict_Grid.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
        Conflict_Grid.Columns(3).DefaultCellStyle.BackColor = Color.LightCyan
        Conflict_Grid.Columns(4).DefaultCellStyle.BackColor = Color.LightCyan
        Conflict_Grid.Columns(5).DefaultCellStyle.BackColor = Color.LightCyan
        ' Columns 6 and 7 of the conflict grid keep the default cell colour.
        Conflict_Grid.Columns(8).DefaultCellStyle.BackColor = Color.LightCyan

        Conflict_Grid.EnableHeadersVisualStyles = False
        Conflict_Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine

        'Set Up Alerts Reminders
        Reminder_Grid.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
        Reminder_Grid.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
        Reminder_Grid.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
        Reminder_Grid.Columns(3).DefaultCellStyle.BackColor = Color.LightCyan
        Reminder_Grid.Columns(4).DefaultCellStyle.BackColor = Color.LightCyan
        Reminder_Grid.Columns(5).DefaultCellStyle.BackColor = Color.LightCyan

        Reminder_Grid.EnableHeadersVisualStyles = False
        Reminder_Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine

    End Sub

    Public Sub Alerts_Load_Care_Plus()

        Dim CP_Compliance_id, Event_ID, Cycle_Number, CP_Active As Integer
        Dim Date_To_DB_end, txt As String
        Dim SName As String
        Dim rw As Integer

        Try

            ' Alert_Names is cleared only inside this check, so when the Care Plus grid is empty
            ' the previous names stay and set the panel state below.
            If CarePlus_Alert_Displays.Rows.Count > 0 AndAlso CarePlus_Alert_Displays.CurrentRow.Index > -1 Then

                Alert_Names.Rows.Clear()

                Try
                    ' An active dashboard alert reads from the stored list index, not the current
                    ' row; cells 2 to 5 hold the compliance ID, event ID, cycle length in days and
                    ' active flag.
                    If Dashboard_Alert_Active = -1 Then
                        CP_Compliance_id = CarePlus_Alert_Displays.Rows(Dashboard_Alert_listItem).Cells(2).Value
                        Event_ID = CarePlus_Alert_Displays.Rows(Dashboard_Alert_listItem).Cells(3).Value
                        Cycle_Number = CarePlus_Alert_Displays.Rows(Dashboard_Alert_listItem).Cells(4).Value
                        CP_Active = CarePlus_Alert_Displays.Rows(Dashboard_Alert_listItem).Cells(5).Value
                    Else
                        CP_Compliance_id = CarePlus_Alert_Displays.Rows(CarePlus_Alert_Displays.CurrentRow.Index).Cells(2).Value
                        Event_ID = CarePlus_Alert_Displays.Rows(CarePlus_Alert_Displays.CurrentRow.Index).Cells(3).Value
                        Cycle_Number = CarePlus_Alert_Displays.Rows(CarePlus_Alert_Displays.CurrentRow.Index).Cells(4).Value
                        CP_Active = CarePlus_Alert_Displays.Rows(CarePlus_Alert_Displays.CurrentRow.Index).Cells(5).Value
                    End If

                Catch ex As Exception
                    ' If the stored index is out of range or a cell fails to convert, the same
                    ' four values are read from the current row instead.
                    CP_Compliance_id = CarePlus_Alert_Displays.Rows(CarePlus_Alert_Displays.CurrentRow.Index).Cells(2).Value
                    Event_ID = CarePlus_Alert_Displays.Rows(CarePlus_Alert_Displays.CurrentRow.Index).Cells(3).Value
                    Cycle_Number = CarePlus_Alert_Displays.Rows(CarePlus_Alert_Displays.CurrentRow.Index).Cells(4).Value
                    CP_Active = CarePlus_Alert_Displays.Rows(CarePlus_Alert_Displays.CurrentRow.Index).Cells(5).Value
                End Try

                ' -1 is VB True; an inactive alert lists no names and instead shows
                ' CarePlus_Cover.
                If CP_Active = -1 Then
                    ' Load Care Plus Event Names

                    txt = " AND ( [Archive] = 0 AND [Decease] = 0 AND [prospect] =0 AND ([Condition]=0 or [Condition]=1))"
                    CarePlus_Cover.Visible = False
                    ' The cut-off is now plus the cycle: with Cycle_Number 30 the query lists
                    ' events dated up to 30 days ahead, overdue ones included. The string result
                    ' is then reformatted for the database.
                    Date_To_DB_end = DateAdd("d", Cycle_Number, Now())
                    Date_To_DB_end = DB_Date_Format(Date_To_DB_end)
                    ' The # delimiters are the Access date-literal syntax that the OleDb query
                    ' expects around the formatted cut-off date.
                    OpenSV("SELECT * FROM Qry_Alert_Careplus WHERE [compliance_id]=" & CP_Compliance_id &
                           " AND [event_id] =" & Event_ID & " AND [event_date] <=#" & Date_To_DB_end & "#" & txt & ";")

                    ' The loop bound is inclusive, so MaxRowSV is taken as the last row index.
                    For rw = 0 To MaxRowSV
                        SName = ViewSV("surname", rw)
                        ' Each row holds, in order, the display name "surname name", the short
                        ' event date, the surname ID, the person ID and the bare surname.
                        Alert_Names.Rows.Add(SName & " " & ViewSV("Name", rw), Date_Short_Time(ViewSV("event_date", rw)), ViewSV("Surname_id", rw), ViewSV("Person_id", rw), SName)
                    Next rw

                Else
                    'non compliant
                    CarePlus_Cover.Visible = True
                End If ' active = -1

            End If  'no rows

            ' The panel is enabled only while at least one name is listed.
            If Alert_Names.Rows.Count > 0 Then
                Alert_panel.Enabled = True
            Else
                Alert_panel.Enabled = False
            End If

        Catch ex As Exception
            Dim strError As String
            strError = ""
            ' Errors here are reported under the Child Safe label and leave the grids as they were
            ' at the point of failure.
            err("Load Dashboard Child Safe Alerts", ex, strError, 0)
        End Try

    End Sub

End Class
