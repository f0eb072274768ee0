''' <summary>
''' Shows a dialog that gathers pending alerts into five grids (CarePlus, date, venue, SMS/email
''' status, asset), stacks only the grids that have rows and sizes itself to fit them. Load fills
''' and lays out the grids, then Shown gives one non-empty grid an initial selected row. After that,
''' each grid's GotFocus clears the other grids' selection and records the active grid in
''' Current_Location. The buttons close the form and leave the user's choice in shared fields:
''' Alert_Activate_program is 1 for the dashboard, 2 for the SMS queue and 3 for the email queue,
''' and stays 0 on a plain close. Dashboard_Alert_type and Dashboard_Alert_listItem name the grid
''' and row. The loaded flag limits Shown's work to one pass and keeps GotFocus from reselecting
''' rows before that pass ends.
''' </summary>
Public Class Alert_Display

    ''' <summary>
    ''' 0 until Shown's first pass has chosen an initial selection, then -1. A later Shown skips its
    ''' block, and the GotFocus handlers reselect their current row only once loaded is -1.
    ''' </summary>
    Private loaded As Integer
    ''' <summary>
    ''' Records the grid last focused or chosen: 1 CarePlus, 2 Date, 3 Venue, 4 SMS/Email, 5 Asset.
    ''' Btn_Open_Dash_Click reads it, and for 4 or the starting 0 it matches no branch, so the form
    ''' stays open.
    ''' </summary>
    Private Current_Location As Integer

    Sub New()
        ' The scaling setup is split around InitializeComponent: the first call sees the form
        ' before its designer controls are created, and the second runs once they exist.
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        'Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub Alert_Display_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Because the form is disposed as it closes, it cannot be shown again, and each display
        ' needs a new instance.
        Dispose()
    End Sub

    Private Sub Alert_Display_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, CStr(Me.Tag))
    End Sub

    Private Sub Alert_Display_Load(sender As Object, e As EventArgs) Handles Me.Load

        CursorBusy()

        ' Reset here so that closing without pressing a choice button leaves 0. Only Btn_Open_Dash
        ' (1), Btn_Sms_Queue (2) and Btn_Email_Queue (3) change it afterwards.
        Alert_Activate_program = 0

        Dim number_of_alerts As Integer = 0
        Dim GTM_Int As Integer
        Dim Last_Grid_With_Charts As Integer

        ' Top positions handed out in order to the grids that have rows, so the visible grids
        ' stack with no gaps. GTM_Int is both the next index and the count of grids shown, and it
        ' is at most 5 because there is one entry per grid.
        Dim array(4) As Integer


        Call Change_To_Arial_10_Font(Date_Alert_Displays)

        ' Each collector is given the running alert count and its grid. The count is tested at the
        ' end of Load.
        ' The Child Safe collector also gives each alert's days and display flag, as the Dashboard's grid holds them (Mono
        ' refuses values beyond a grid's columns).
        CarePlus_Alert_Displays.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Display_Alert", .Visible = False})
        Call Collect_Careplus_Alerts(number_of_alerts, CarePlus_Alert_Displays)

        ' Venue bookings and venue reminders both fill Venue_Alert_Display, so its rows can come
        ' from either collector.
        Call Collect_Venue_Booking_Alerts(number_of_alerts, Venue_Alert_Display)

        Call Collect_Venue_Booking_Reminder(number_of_alerts, Venue_Alert_Display)

        Call Collect_Date_Alerts(number_of_alerts, Date_Alert_Displays)

        Call Collect_Email_SMS_Status(number_of_alerts, SMS_Email_Alert_Displays)

        Call Collect_Asset_Alerts(number_of_alerts, Asset_Alert_Display)

        ' Example: if only the Date and Asset grids have rows, Date gets Top 71, Asset gets 187
        ' and GTM_Int ends at 2.
        array(0) = 71
        array(1) = 187
        array(2) = 303
        array(3) = 419
        array(4) = 534

        ' Only the CarePlus, Date, Venue and Asset grids make Btn_Open_Dash visible. Rows in the
        ' SMS/Email grid alone show the two queue buttons instead and leave it hidden.
        Btn_Open_Dash.Visible = False

        ' count the number of grids that have alerts
        GTM_Int = 0
        ' The placement order is CarePlus, Date, Venue, SMS/Email, Asset, and it decides which
        ' grid sits highest. Shown picks its initial grid in a different order.
        If CarePlus_Alert_Displays.Rows.Count > 0 Then
            Btn_Open_Dash.Visible = True
            CarePlus_Alert_Displays.Visible = True
            CarePlus_Alert_Displays.Top = array(GTM_Int)
            GTM_Int = GTM_Int + 1
            ' Each grid with rows overwrites Last_Grid_With_Charts, so it ends as the last such
            ' grid. It is read only when exactly one grid has rows, and then it names that grid.
            Last_Grid_With_Charts = 1
        Else
            CarePlus_Alert_Displays.Visible = False
        End If

        If Date_Alert_Displays.Rows.Count > 0 Then
            Btn_Open_Dash.Visible = True
            Date_Alert_Displays.Visible = True
            Date_Alert_Displays.Top = array(GTM_Int)
            GTM_Int = GTM_Int + 1
            Last_Grid_With_Charts = 2

        Else
            Date_Alert_Displays.Visible = False
        End If

        If Venue_Alert_Display.Rows.Count > 0 Then
            Btn_Open_Dash.Visible = True
            Venue_Alert_Display.Visible = True
            Venue_Alert_Display.Top = array(GTM_Int)
            GTM_Int = GTM_Int + 1
            Last_Grid_With_Charts = 3
        Else
            Venue_Alert_Display.Visible = False
        End If

        If SMS_Email_Alert_Displays.Rows.Count > 0 Then
            Btn_Email_Queue.Visible = True
            Btn_Sms_Queue.Visible = True
            SMS_Email_Alert_Displays.Visible = True
            SMS_Email_Alert_Displays.Top = array(GTM_Int)
            GTM_Int = GTM_Int + 1
            Last_Grid_With_Charts = 4
        Else
            SMS_Email_Alert_Displays.Visible = False
            Btn_Email_Queue.Visible = False
            Btn_Sms_Queue.Visible = False
        End If

        If Asset_Alert_Display.Rows.Count > 0 Then
            Btn_Open_Dash.Visible = True
            Asset_Alert_Display.Visible = True
            Asset_Alert_Display.Top = array(GTM_Int)
            GTM_Int = GTM_Int + 1
            Last_Grid_With_Charts = 5
        Else
            Asset_Alert_Display.Visible = False
        End If

        ' only 1 grid has a alert contents
        If GTM_Int = 1 Then
            ' The lone grid always sits at array(0), which is 71, and is stretched to a height of
            ' 239.
            Select Case Last_Grid_With_Charts
                Case 1
                    CarePlus_Alert_Displays.Height = 239
                Case 2
                    Date_Alert_Displays.Height = 239
                Case 3
                    Venue_Alert_Display.Height = 239
                Case 4
                    SMS_Email_Alert_Displays.Height = 239
                Case 5
                    Asset_Alert_Display.Height = 239
            End Select
        End If

        ' The form's height follows the number of visible grids, and one or two grids share 358.
        ' With no grids, no case matches and the designer height remains. Example: three non-empty
        ' grids give 457.
        Select Case GTM_Int
            Case 1
                Me.Height = 358
            Case 2
                Me.Height = 358
            Case 3
                Me.Height = 457
            Case 4
                Me.Height = 572
            Case 5
                Me.Height = 691
        End Select

        ' Centering comes after the height is set, so the form is centered at its final size.
        CenterToParent()

        CursorFree()
        ' With no alerts, pass2 = 0 closes the form (and so disposes it) as soon as its dialog runs:
        ' Mono's ShowDialog fails on a form disposed in its own Load. pass2 = -1 leads to the message
        ' in Shown instead.
        If number_of_alerts = 0 And pass2 = 0 Then BeginInvoke(New MethodInvoker(AddressOf Close))

        ' Runs last in Load. It clears any row selection the grids made while they were filled, so
        ' no row looks chosen until Shown selects one, and it greys the empty grids.
        Turn_Grid_Off()

    End Sub

    Private Sub Alert_Display_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
    End Sub

    Private Sub Alert_Display_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The block runs only while loaded is 0, and it sets loaded to -1 at its end.
        If loaded = 0 Then

            Dim accounted_grid As Integer


            If Venue_Alert_Display.Rows.Count = 0 And
               CarePlus_Alert_Displays.Rows.Count = 0 And
               Date_Alert_Displays.Rows.Count = 0 And
               SMS_Email_Alert_Displays.Rows.Count = 0 And
               Asset_Alert_Display.Rows.Count = 0 Then
                ' Only pass2 = -1 produces the message. With any other value, an empty form shows
                ' nothing here.
                If pass2 = -1 Then
                    MsgBox("No Alerts Exists.", MsgBoxStyle.Information, Pc)
                End If
            End If

            ' accounted_grid becomes -1 as soon as one grid gets its initial selection. So only
            ' the first non-empty grid in the order CarePlus, Venue, Date, SMS/Email, Asset is
            ' selected.
            accounted_grid = 0

            If CarePlus_Alert_Displays.Rows.Count > 0 Then
                CarePlus_Alert_Displays.Rows(0).Selected = True
                Current_Location = 1
                Btn_Open_Dash.Enabled = True
                accounted_grid = -1
            End If

            ' This block is gated by accounted_grid, so when CarePlus also has rows only CarePlus
            ' gets a selected row and Current_Location stays at 1.
            If accounted_grid = 0 AndAlso Venue_Alert_Display.Rows.Count > 0 Then
                Venue_Alert_Display.Rows(0).Selected = True
                Current_Location = 3
                Btn_Open_Dash.Enabled = True
                accounted_grid = -1
            End If

            If accounted_grid = 0 Then
                If Date_Alert_Displays.Rows.Count > 0 Then
                    Date_Alert_Displays.Rows(0).Selected = True
                    Current_Location = 2
                    Btn_Open_Dash.Enabled = True
                    accounted_grid = -1
                End If
            End If

            If accounted_grid = 0 Then
                If SMS_Email_Alert_Displays.Rows.Count > 0 Then
                    SMS_Email_Alert_Displays.Rows(0).Selected = True
                    ' Cells(2) decides the queue buttons: 1 enables the SMS queue, 2 enables the
                    ' email queue, and any other value leaves both disabled.
                    If SMS_Email_Alert_Displays.Rows(SMS_Email_Alert_Displays.CurrentRow.Index).Cells(2).Value = 1 Then
                        Btn_Sms_Queue.Enabled = True
                    Else
                        Btn_Sms_Queue.Enabled = False
                    End If
                    If SMS_Email_Alert_Displays.Rows(SMS_Email_Alert_Displays.CurrentRow.Index).Cells(2).Value = 2 Then
                        Btn_Email_Queue.Enabled = True
                    Else
                        Btn_Email_Queue.Enabled = False
                    End If
                    accounted_grid = -1
                End If
            End If

            If accounted_grid = 0 Then
                If Asset_Alert_Display.Rows.Count > 0 Then
                    Current_Location = 5
                    Asset_Alert_Display.Rows(0).Selected = True
                    Btn_Open_Dash.Enabled = True
                    accounted_grid = -1
                End If
            End If

            btn_button.Focus()
            ' Setting loaded last means any grid GotFocus raised while this block runs still sees
            ' 0 and leaves the selections alone.
            loaded = -1

        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Call LoadHelpButton(CStr(Me.Tag))
    End Sub

    Private Sub btn_button_Click(sender As Object, e As EventArgs) Handles btn_button.Click

        ' Closes with Alert_Activate_program still 0, as set in Load.
        Me.Close()

    End Sub
    ''' <summary>
    ''' Deselects the current row in all five grids, then greys the headers and background of the
    ''' CarePlus, Venue, Date and SMS/Email grids when they have no rows.
    ''' </summary>
    Sub Turn_Grid_Off()

        ' If a step fails, for example a grid with rows but no CurrentRow, execution moves to the
        ' next statement, so one grid's error does not stop the rest.
        On Error Resume Next


        If CarePlus_Alert_Displays.Rows.Count > 0 Then
            If CarePlus_Alert_Displays.CurrentRow.Index > -1 Then
                CarePlus_Alert_Displays.Rows(CarePlus_Alert_Displays.CurrentRow.Index).Selected = False
            End If
        End If

        If Venue_Alert_Display.Rows.Count > 0 Then
            If Venue_Alert_Display.CurrentRow.Index > -1 Then
                Venue_Alert_Display.Rows(Venue_Alert_Display.CurrentRow.Index).Selected = False
            End If
        End If

        If Date_Alert_Displays.Rows.Count > 0 Then
            If Date_Alert_Displays.CurrentRow.Index > -1 Then
                Date_Alert_Displays.Rows(Date_Alert_Displays.CurrentRow.Index).Selected = False
            End If
        End If

        If SMS_Email_Alert_Displays.Rows.Count > 0 Then
            If SMS_Email_Alert_Displays.CurrentRow.Index > -1 Then
                SMS_Email_Alert_Displays.Rows(SMS_Email_Alert_Displays.CurrentRow.Index).Selected = False
            End If
        End If

        If Asset_Alert_Display.Rows.Count > 0 Then
            If Asset_Alert_Display.CurrentRow.Index > -1 Then
                Asset_Alert_Display.Rows(Asset_Alert_Display.CurrentRow.Index).Selected = False
            End If
        End If

        If CarePlus_Alert_Displays.Rows.Count = 0 Then
            ' EnableHeadersVisualStyles must be False, or the header BackColor and ForeColor set
            ' next are replaced by the system header style.
            CarePlus_Alert_Displays.EnableHeadersVisualStyles = False
            CarePlus_Alert_Displays.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            CarePlus_Alert_Displays.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            CarePlus_Alert_Displays.BackgroundColor = Color.LightGray

        End If

        If Venue_Alert_Display.Rows.Count = 0 Then
            Venue_Alert_Display.EnableHeadersVisualStyles = False
            Venue_Alert_Display.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            Venue_Alert_Display.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            Venue_Alert_Display.BackgroundColor = Color.LightGray

        End If

        If Date_Alert_Displays.Rows.Count = 0 Then
            Date_Alert_Displays.EnableHeadersVisualStyles = False
            Date_Alert_Displays.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            Date_Alert_Displays.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            Date_Alert_Displays.BackgroundColor = Color.LightGray

        End If

        If SMS_Email_Alert_Displays.Rows.Count = 0 Then
            SMS_Email_Alert_Displays.EnableHeadersVisualStyles = False
            SMS_Email_Alert_Displays.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            SMS_Email_Alert_Displays.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            SMS_Email_Alert_Displays.BackgroundColor = Color.LightGray

        End If

    End Sub

    ''' <summary>
    ''' Btn_Open_Dash follows whether the grid has a current row after the click. The CarePlus and
    ''' Venue CellClick handlers below do the same for their grids.
    ''' </summary>
    Private Sub Date_Alert_Displays_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Date_Alert_Displays.CellClick
        If Date_Alert_Displays.Rows.Count > 0 Then
            If Date_Alert_Displays.CurrentRow.Index > -1 Then
                Btn_Open_Dash.Enabled = True
            Else
                Btn_Open_Dash.Enabled = False
            End If
        Else
            Btn_Open_Dash.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Deselects the current row of the given grid. Each GotFocus handler calls it on the other
    ''' four grids so that only the focused grid shows a selected row.
    ''' </summary>
    Sub Alert_Focus(ctrl As DataGridView)
        If ctrl.Rows.Count > 0 Then
            If ctrl.CurrentRow.Index > -1 Then
                ctrl.Rows(ctrl.CurrentRow.Index).Selected = False
            End If
        End If
    End Sub
    Private Sub CarePlus_Alert_Displays_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles CarePlus_Alert_Displays.CellClick
        If CarePlus_Alert_Displays.Rows.Count > 0 Then
            If CarePlus_Alert_Displays.CurrentRow.Index > -1 Then
                Btn_Open_Dash.Enabled = True
            Else
                Btn_Open_Dash.Enabled = False
            End If
        Else
            Btn_Open_Dash.Enabled = False
        End If
    End Sub
    Private Sub CarePlus_Alert_Displays_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles CarePlus_Alert_Displays.CellContentClick
    End Sub
    Private Sub CarePlus_Alert_Displays_DoubleClick(sender As Object, e As EventArgs) Handles CarePlus_Alert_Displays.DoubleClick
        ' A double-click acts as Btn_Open_Dash. PerformClick raises no Click while that button is
        ' disabled or hidden.
        Btn_Open_Dash.PerformClick()
    End Sub
    Private Sub CarePlus_Alert_Displays_GotFocus(sender As Object, e As EventArgs) Handles CarePlus_Alert_Displays.GotFocus
        Call Alert_Focus(Date_Alert_Displays)
        Call Alert_Focus(SMS_Email_Alert_Displays)
        Call Alert_Focus(Venue_Alert_Display)
        Call Alert_Focus(Asset_Alert_Display)
        ' Records CarePlus as the active grid and disables the SMS queue. Btn_Open_Dash is enabled
        ' only if this grid has rows.
        Current_Location = 1
        Btn_Sms_Queue.Enabled = False
        If CarePlus_Alert_Displays.Rows.Count > 0 Then
            Btn_Open_Dash.Enabled = True
        Else
            Btn_Open_Dash.Enabled = False
        End If

        ' Before Shown's first pass finishes, focus changes leave the selection to Load and Shown.
        ' After that, the current row is reselected, and the Try discards the error when the grid
        ' has no CurrentRow.
        If loaded = -1 Then
            Try
                CarePlus_Alert_Displays.Rows(CarePlus_Alert_Displays.CurrentRow.Index).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub Date_Alert_Displays_GotFocus(sender As Object, e As EventArgs) Handles Date_Alert_Displays.GotFocus
            Call Alert_Focus(CarePlus_Alert_Displays)
            Call Alert_Focus(SMS_Email_Alert_Displays)
            Call Alert_Focus(Venue_Alert_Display)
            Call Alert_Focus(Asset_Alert_Display)
            ' Same steps as the CarePlus handler, recording the Date grid as 2.
            Current_Location = 2
            Btn_Sms_Queue.Enabled = False
            If Date_Alert_Displays.Rows.Count > 0 Then
                Btn_Open_Dash.Enabled = True
            Else
                Btn_Open_Dash.Enabled = False
            End If

            If loaded = -1 Then
                Try
                    Date_Alert_Displays.Rows(Date_Alert_Displays.CurrentRow.Index).Selected = True
                Catch ex As Exception
                End Try
            End If

    End Sub

    Private Sub SMS_Email_Alert_Displays_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles SMS_Email_Alert_Displays.CellClick
        If SMS_Email_Alert_Displays.Rows.Count > 0 Then
            ' Cells(2) of the current row chooses the queue: 1 enables only the SMS queue and 2
            ' enables only the email queue, so at most one is enabled for a row.
            If SMS_Email_Alert_Displays.Rows(SMS_Email_Alert_Displays.CurrentRow.Index).Cells(2).Value = 1 Then
                Btn_Sms_Queue.Enabled = True
            Else
                Btn_Sms_Queue.Enabled = False
            End If
            If SMS_Email_Alert_Displays.Rows(SMS_Email_Alert_Displays.CurrentRow.Index).Cells(2).Value = 2 Then
                Btn_Email_Queue.Enabled = True
            Else
                    Btn_Email_Queue.Enabled = False
            End If
        Else
            Btn_Sms_Queue.Enabled = False
            Btn_Email_Queue.Enabled = False
        End If
    End Sub
    Private Sub SMS_Email_Alert_Displays_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles SMS_Email_Alert_Displays.CellContentClick

    End Sub

    Private Sub SMS_Email_Alert_Displays_DoubleClick(sender As Object, e As EventArgs) Handles SMS_Email_Alert_Displays.DoubleClick
        If SMS_Email_Alert_Displays.Rows.Count > 0 Then
            If SMS_Email_Alert_Displays.CurrentRow.Index > -1 Then
                ' A value of 1 opens the SMS queue, and any other value takes the email route.
                ' That route does nothing when Btn_Email_Queue is disabled, which is the case when
                ' the value was neither 1 nor 2 on the last click.
                If SMS_Email_Alert_Displays.Rows(SMS_Email_Alert_Displays.CurrentRow.Index).Cells(2).Value = 1 Then
                    Btn_Sms_Queue.PerformClick()
                Else
                    Btn_Email_Queue.PerformClick()
                End If
            End If
        End If
    End Sub

    Private Sub SMS_Email_Alert_Displays_GotFocus(sender As Object, e As EventArgs) Handles SMS_Email_Alert_Displays.GotFocus

        Call Alert_Focus(CarePlus_Alert_Displays)
        Call Alert_Focus(Date_Alert_Displays)
        Call Alert_Focus(Venue_Alert_Display)
        Call Alert_Focus(Asset_Alert_Display)
        Current_Location = 4
        ' SMS/Email rows cannot open the dashboard, and Btn_Open_Dash_Click also has no branch for
        ' location 4.
        Btn_Open_Dash.Enabled = False
        If loaded = -1 Then
            Try
                SMS_Email_Alert_Displays.Rows(SMS_Email_Alert_Displays.CurrentRow.Index).Selected = True
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub SMS_Email_Alert_Displays_LostFocus(sender As Object, e As EventArgs) Handles SMS_Email_Alert_Displays.LostFocus
    End Sub

    Private Sub Date_Alert_Displays_LostFocus(sender As Object, e As EventArgs) Handles Date_Alert_Displays.LostFocus
    End Sub

    Private Sub CarePlus_Alert_Displays_GridColorChanged(sender As Object, e As EventArgs) Handles CarePlus_Alert_Displays.GridColorChanged
    End Sub

    Private Sub CarePlus_Alert_Displays_LostFocus(sender As Object, e As EventArgs) Handles CarePlus_Alert_Displays.LostFocus
    End Sub

    Private Sub Date_Alert_Displays_DoubleClick(sender As Object, e As EventArgs) Handles Date_Alert_Displays.DoubleClick
        Btn_Open_Dash.PerformClick()
    End Sub

    Private Sub Date_Alert_Displays_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Date_Alert_Displays.CellContentClick

    End Sub

    Private Sub Btn_Sms_Queue_Click(sender As Object, e As EventArgs) Handles Btn_Sms_Queue.Click
        ' Leaves 2 for the SMS queue, and closing then disposes the form through FormClosing.
        Alert_Activate_program = 2
        Me.Close()
    End Sub

    Private Sub Btn_Email_Queue_Click(sender As Object, e As EventArgs) Handles Btn_Email_Queue.Click
        ' Leaves 3 for the email queue, and the form is then closed and disposed.
        Alert_Activate_program = 3
        Me.Close()
    End Sub

    Private Sub Venue_Alert_Display_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Venue_Alert_Display.CellClick
        If Venue_Alert_Display.Rows.Count > 0 Then
            If Venue_Alert_Display.CurrentRow.Index > -1 Then
                Btn_Open_Dash.Enabled = True
            Else
                Btn_Open_Dash.Enabled = False
            End If
        Else
            Btn_Open_Dash.Enabled = False
        End If
    End Sub

    Private Sub Venue_Alert_Display_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Venue_Alert_Display.CellContentClick
    End Sub

    Private Sub Venue_Alert_Display_DoubleClick(sender As Object, e As EventArgs) Handles Venue_Alert_Display.DoubleClick
        Btn_Open_Dash.PerformClick()
    End Sub

    Private Sub Venue_Alert_Display_GotFocus(sender As Object, e As EventArgs) Handles Venue_Alert_Display.GotFocus
        Call Alert_Focus(Date_Alert_Displays)
        Call Alert_Focus(SMS_Email_Alert_Displays)
        Call Alert_Focus(CarePlus_Alert_Displays)
        Call Alert_Focus(Asset_Alert_Display)
        ' Same steps as the CarePlus handler, recording the Venue grid as 3.
        Current_Location = 3
        Btn_Sms_Queue.Enabled = False
        If Venue_Alert_Display.Rows.Count > 0 Then
            Btn_Open_Dash.Enabled = True
        Else
            Btn_Open_Dash.Enabled = False
        End If

        If loaded = -1 Then
            Try
                Venue_Alert_Display.Rows(Venue_Alert_Display.CurrentRow.Index).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub Btn_Open_Dash_Click(sender As Object, e As EventArgs) Handles Btn_Open_Dash.Click
        ' Only the branch that matches Current_Location runs, and AndAlso skips the row-count test
        ' of the other grids after the form closes. CarePlus and Date pass the current row index,
        ' while Venue and Asset always pass 0. Example: with the Date grid active and
        ' CurrentRow.Index 3, listItem becomes 3, the type 2 and the program 1.
        If Current_Location = 1 AndAlso CarePlus_Alert_Displays.Rows.Count > 0 Then
            Dashboard_Alert_listItem = CarePlus_Alert_Displays.CurrentRow.Index
            Dashboard_Alert_type = 1
            Alert_Activate_program = 1
            Me.Close()
        End If

        If Current_Location = 2 AndAlso Date_Alert_Displays.Rows.Count > 0 Then
            Dashboard_Alert_listItem = Date_Alert_Displays.CurrentRow.Index
            Dashboard_Alert_type = 2
            Alert_Activate_program = 1
            Me.Close()
        End If

        If Current_Location = 3 AndAlso Venue_Alert_Display.Rows.Count > 0 Then
            Dashboard_Alert_listItem = 0
            Dashboard_Alert_type = 3
            Alert_Activate_program = 1
            Me.Close()
        End If

        If Current_Location = 5 AndAlso Asset_Alert_Display.Rows.Count > 0 Then
            Dashboard_Alert_listItem = 0
            Dashboard_Alert_type = 5
            Alert_Activate_program = 1
            Me.Close()
        End If


    End Sub

    Private Sub Asset_Alert_Display_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Asset_Alert_Display.CellContentClick
        ' This grid updates Btn_Open_Dash on CellContentClick rather than CellClick, so only
        ' clicks on a cell's content change it. Focusing the grid also sets the button through
        ' GotFocus.
        If Asset_Alert_Display.Rows.Count > 0 Then
            If Asset_Alert_Display.CurrentRow.Index > -1 Then
                Btn_Open_Dash.Enabled = True
            Else
                Btn_Open_Dash.Enabled = False
            End If
        Else
            Btn_Open_Dash.Enabled = False
        End If
    End Sub

    Private Sub Asset_Alert_Display_DoubleClick(sender As Object, e As EventArgs) Handles Asset_Alert_Display.DoubleClick
        Btn_Open_Dash.PerformClick()
    End Sub

    Private Sub Asset_Alert_Display_GotFocus(sender As Object, e As EventArgs) Handles Asset_Alert_Display.GotFocus
        Call Alert_Focus(CarePlus_Alert_Displays)
        Call Alert_Focus(Date_Alert_Displays)
        Call Alert_Focus(Venue_Alert_Display)
        Call Alert_Focus(SMS_Email_Alert_Displays)
        ' Records Asset as 5 and leaves both queue buttons as they are. The CarePlus, Date and
        ' Venue handlers instead disable the SMS queue.
        Current_Location = 5
        If Asset_Alert_Display.Rows.Count > 0 Then
            Btn_Open_Dash.Enabled = True
        Else
            Btn_Open_Dash.Enabled = False
        End If

        If loaded = -1 Then
            Try
                Asset_Alert_Display.Rows(Asset_Alert_Display.CurrentRow.Index).Selected = True
            Catch ex As Exception
            End Try
        End If

    End Sub

End Class
