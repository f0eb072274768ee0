' Fills and runs a six-row, seven-column month grid of booking cells for the month picked in
' Chosen_Date_From, and handles the form's toolbar, venue and navigation events. Grid position is
' shared by index: Date_Number(i), label D(i+1) and clickable cell Data(i+1) all belong to the
' same slot, and Today_Active holds a 1-based cell number. The loaded flag stays 0 until the first
' Shown event passes, so the date and venue change handlers do not rebuild the calendar before
' then. Calendar_Not_Active is set to -1 when setup data is missing, which stops the hover popup.
' Modal dialogs get their inputs through shared values such as pass1 and pass2, and report back
' through pass5 and pass10, which decide whether Build_Calendar runs again.
Imports System.Drawing.Printing

Imports System.Globalization

Partial Public Class Venue_Month_Display
    Inherits Form

    ''' <summary>
    ''' Puts day numbers into grid slots so that slot index = pos + day - 1, and cell Dn shows
    ''' Date_Number(n-1). Label text is only written for filled slots. The Data cells for those
    ''' slots are cleared and given a hand cursor, and today's cell label turns red.
    ''' </summary>
    Sub Build_Dates()
        'Build then dates on the calendar

        Today_Active = -1

        Dim Days As Integer
        Dim Current_Day As Integer

        ' Late-bound Object holding the current date and time. The brackets are needed because
        ' CDate is a Visual Basic conversion keyword and cannot otherwise be used as a name.
        Dim [CDate] As Object = Now

        ' Today is only marked when the chosen month and year are the current ones. In any other
        ' month Today_Active stays -1, so no cell gets "(Today)" or red text.
        If [CDate].year = Chosen_Date_From.Value.Year Then
            If [CDate].month = Chosen_Date_From.Value.Month Then
                Today_Active = [CDate].day
            End If
        End If

        'find out what day the first day of the month is
        Dim Istart As Date = New Date(Chosen_Date_From.Value.Year, Chosen_Date_From.Value.Month, 1)

        ' DayOfWeek counts Sunday as 0, so column 0 of each row is Sunday. pos (0 to 6) is both
        ' the number of blank leading slots and the index of day 1.
        pos = Istart.DayOfWeek

        'find out how many days are in the month
        Days = Date.DaysInMonth(Chosen_Date_From.Value.Year, Chosen_Date_From.Value.Month)

        'draw the calendar numbers
        Current_Day = 1

        'Add end positions
        End_Pos = pos + Days - 1

        ' Example: a 30-day month starting on Wednesday gives pos = 3 and End_Pos = 32.
        ' Date_Number(3) is "1" and Date_Number(32) is "30".
        For i = pos To End_Pos
            If Today_Active = Current_Day Then
                Date_Number(i) = CStr(Current_Day) & " (Today)"
            Else
                Date_Number(i) = CStr(Current_Day)
            End If

            Current_Day += 1
        Next i

        'Add One to todays date to bring it in line with the start of the month
        If Today_Active > -1 Then
            ' Turns today's day number into its 1-based cell number. With pos = 3 and today the
            ' 5th, the text "5 (Today)" sits in Date_Number(7), shown by D8, and Today_Active
            ' becomes 8.
            Today_Active = Today_Active + pos
        End If

        ' Slots 0 to 7 are checked one by one because the first row can have up to six blank slots
        ' (indices 0 to 5 when pos = 6). A blank slot keeps its label text and cursor as they
        ' were.
        If Date_Number(0) = "" Then
        Else
            Data1.Cursor = Cursors.Hand
            D1.Text = Date_Number(0)
            Data1.Text = ""
            If Today_Active = 1 Then
                D1.ForeColor = Color.Red
            End If
        End If
        If Date_Number(1) = "" Then
        Else
            Data2.Cursor = Cursors.Hand
            D2.Text = Date_Number(1)
            Data2.Text = ""
            If Today_Active = 2 Then
                D2.ForeColor = Color.Red
            End If
        End If
        If Date_Number(2) = "" Then
        Else
            Data3.Cursor = Cursors.Hand
            D3.Text = Date_Number(2)
            Data3.Text = ""
            If Today_Active = 3 Then
                D3.ForeColor = Color.Red
            End If
        End If
        If Date_Number(3) = "" Then
        Else
            Data4.Cursor = Cursors.Hand
            D4.Text = Date_Number(3)
            Data4.Text = ""
            If Today_Active = 4 Then
                D4.ForeColor = Color.Red
            End If
        End If
        If Date_Number(4) = "" Then
        Else
            Data5.Cursor = Cursors.Hand
            D5.Text = Date_Number(4)
            Data5.Text = ""
            If Today_Active = 5 Then
                D5.ForeColor = Color.Red
            End If
        End If
        If Date_Number(5) = "" Then
        Else
            Data6.Cursor = Cursors.Hand
            D6.Text = Date_Number(5)
            Data6.Text = ""
            If Today_Active = 6 Then
                D6.ForeColor = Color.Red
            End If
        End If
        If Date_Number(6) = "" Then
        Else
            Data7.Cursor = Cursors.Hand
            D7.Text = Date_Number(6)
            Data7.Text = ""
            If Today_Active = 7 Then
                D7.ForeColor = Color.Red
            End If
        End If
        If Date_Number(7) = "" Then
        Else
            Data8.Cursor = Cursors.Hand
            D8.Text = Date_Number(7)
            Data8.Text = ""
            If Today_Active = 8 Then
                D8.ForeColor = Color.Red
            End If
        End If
        ' Slots 8 to 26 are written without a check. pos is at most 6 and every month has at least
        ' 28 days, so End_Pos is at least 27 and these slots always hold a day.
        D9.Text = Date_Number(8)
        Data9.Cursor = Cursors.Hand
        Data9.Text = ""
        If Today_Active = 9 Then
            D9.ForeColor = Color.Red
        End If
        D10.Text = Date_Number(9)
        Data10.Cursor = Cursors.Hand
        Data10.Text = ""
        If Today_Active = 10 Then
            D10.ForeColor = Color.Red
        End If
        D11.Text = Date_Number(10)
        Data11.Text = ""
        Data11.Cursor = Cursors.Hand
        If Today_Active = 11 Then
            D11.ForeColor = Color.Red
        End If
        D12.Text = Date_Number(11)
        Data12.Cursor = Cursors.Hand
        Data12.Text = ""
        If Today_Active = 12 Then
            D12.ForeColor = Color.Red
        End If
        D13.Text = Date_Number(12)
        Data13.Cursor = Cursors.Hand
        Data13.Text = ""
        If Today_Active = 13 Then
            D13.ForeColor = Color.Red
        End If
        D14.Text = Date_Number(13)
        Data14.Cursor = Cursors.Hand
        Data14.Text = ""
        If Today_Active = 14 Then
            D14.ForeColor = Color.Red
        End If
        D15.Text = Date_Number(14)
        Data15.Cursor = Cursors.Hand
        Data15.Text = ""
        If Today_Active = 15 Then
            D15.ForeColor = Color.Red
        End If
        D16.Text = Date_Number(15)
        Data16.Cursor = Cursors.Hand
        Data16.Text = ""
        If Today_Active = 16 Then
            D16.ForeColor = Color.Red
        End If
        D17.Text = Date_Number(16)
        Data17.Cursor = Cursors.Hand
        Data17.Text = ""
        If Today_Active = 17 Then
            D17.ForeColor = Color.Red
        End If
        D18.Text = Date_Number(17)
        Data18.Cursor = Cursors.Hand
        Data18.Text = ""
        If Today_Active = 18 Then
            D18.ForeColor = Color.Red
        End If
        D19.Text = Date_Number(18)
        Data19.Cursor = Cursors.Hand
        Data19.Text = ""
        If Today_Active = 19 Then
            D19.ForeColor = Color.Red
        End If
        D20.Text = Date_Number(19)
        Data20.Cursor = Cursors.Hand
        Data20.Text = ""
        If Today_Active = 20 Then
            D20.ForeColor = Color.Red
        End If
        D21.Text = Date_Number(20)
        Data21.Cursor = Cursors.Hand
        Data21.Text = ""
        If Today_Active = 21 Then
            D21.ForeColor = Color.Red
        End If
        D22.Text = Date_Number(21)
        Data22.Cursor = Cursors.Hand
        Data22.Text = ""
        If Today_Active = 22 Then
            D22.ForeColor = Color.Red
        End If
        D23.Text = Date_Number(22)
        Data23.Text = ""
        Data23.Cursor = Cursors.Hand
        If Today_Active = 23 Then
            D23.ForeColor = Color.Red
        End If
        D24.Text = Date_Number(23)
        Data24.Text = ""
        Data24.Cursor = Cursors.Hand
        If Today_Active = 24 Then
            D24.ForeColor = Color.Red
        End If
        D25.Text = Date_Number(24)
        Data25.Text = ""
        Data25.Cursor = Cursors.Hand
        If Today_Active = 25 Then
            D25.ForeColor = Color.Red
        End If
        D26.Text = Date_Number(25)
        Data26.Text = ""
        Data26.Cursor = Cursors.Hand
        If Today_Active = 26 Then
            D26.ForeColor = Color.Red
        End If
        D27.Text = Date_Number(26)
        Data27.Text = ""
        Data27.Cursor = Cursors.Hand
        If Today_Active = 27 Then
            D27.ForeColor = Color.Red
        End If
        ' From slot 27 on, each slot is shown only if every slot before it is non-empty. The chain
        ' stops at the first "" entry. Example: a 28-day month starting on Sunday has End_Pos =
        ' 27, so slot 27 holds "28" and the loop writes nothing past it.
        If Date_Number(27) = "" Then
        Else
            D28.Text = Date_Number(27)
            Data28.Text = ""
            Data28.Cursor = Cursors.Hand
            If Today_Active = 28 Then
                D28.ForeColor = Color.Red
            End If
            If Date_Number(28) = "" Then
            Else
                D29.Text = Date_Number(28)
                Data29.Text = ""
                Data29.Cursor = Cursors.Hand
                If Today_Active = 29 Then
                    D29.ForeColor = Color.Red
                End If
                If Date_Number(29) = "" Then
                Else
                    D30.Text = Date_Number(29)
                    Data30.Text = ""
                    Data30.Cursor = Cursors.Hand
                    If Today_Active = 30 Then
                        D30.ForeColor = Color.Red
                    End If
                    If Date_Number(30) = "" Then
                    Else
                        D31.Text = Date_Number(30)
                        Data31.Text = ""
                        Data31.Cursor = Cursors.Hand
                        If Today_Active = 31 Then
                            D31.ForeColor = Color.Red
                        End If
                        If Date_Number(31) = "" Then
                        Else
                            Data32.Text = ""
                            Data32.Cursor = Cursors.Hand
                            D32.Text = Date_Number(31)
                            If Today_Active = 32 Then
                                D32.ForeColor = Color.Red
                            End If
                            If Date_Number(32) = "" Then
                            Else
                                Data33.Text = ""
                                Data33.Cursor = Cursors.Hand
                                D33.Text = Date_Number(32)
                                If Today_Active = 33 Then
                                    D33.ForeColor = Color.Red
                                End If
                                If Date_Number(33) = "" Then
                                Else
                                    Data34.Cursor = Cursors.Hand
                                    Data34.Text = ""
                                    D34.Text = Date_Number(33)
                                    If Today_Active = 34 Then
                                        D34.ForeColor = Color.Red
                                    End If
                                    If Date_Number(34) = "" Then
                                    Else
                                        Data35.Text = ""
                                        Data35.Cursor = Cursors.Hand
                                        D35.Text = Date_Number(34)
                                        If Today_Active = 35 Then
                                            D35.ForeColor = Color.Red
                                        End If
                                        If Date_Number(35) = "" Then
                                        Else
                                            Data36.Text = ""
                                            Data36.Cursor = Cursors.Hand
                                            D36.Text = Date_Number(35)
                                            If Today_Active = 36 Then
                                                D36.ForeColor = Color.Red
                                            End If
                                            If Date_Number(36) = "" Then
                                            Else
                                                Data37.Text = ""
                                                Data37.Cursor = Cursors.Hand
                                                D37.Text = Date_Number(36)
                                                If Today_Active = 37 Then
                                                    D37.ForeColor = Color.Red
                                                End If
                                                If Date_Number(37) = "" Then
                                                Else
                                                    Data38.Text = ""
                                                    Data38.Cursor = Cursors.Hand
                                                    D38.Text = Date_Number(37)
                                                    If Today_Active = 38 Then
                                                        D38.ForeColor = Color.Red
                                                    End If
                                                    If Date_Number(38) = "" Then
                                                    Else
                                                        Data39.Text = ""
                                                        Data39.Cursor = Cursors.Hand
                                                        D39.Text = Date_Number(38)
                                                        If Today_Active = 39 Then
                                                            D39.ForeColor = Color.Red
                                                        End If
                                                        If Date_Number(39) = "" Then
                                                        Else
                                                            Data40.Text = ""
                                                            D40.Text = Date_Number(39)
                                                            Data40.Cursor = Cursors.Hand
                                                            If Today_Active = 40 Then
                                                                D40.ForeColor = Color.Red
                                                            End If
                                                            If Date_Number(40) = "" Then
                                                            Else
                                                                Data41.Text = ""
                                                                D41.Text = Date_Number(40)
                                                                Data41.Cursor = Cursors.Hand
                                                                If Today_Active = 41 Then
                                                                    D41.ForeColor = Color.Red
                                                                End If
                                                                If Date_Number(41) = "" Then
                                                                Else
                                                                    Data42.Text = ""
                                                                    D42.Text = Date_Number(41)
                                                                    Data42.Cursor = Cursors.Hand
                                                                    If Today_Active = 43 Then
                                                                        D42.ForeColor = Color.Red
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Tool_New_Click(sender As Object, e As EventArgs) Handles Tool_New.Click
        Open_New_Booking()
    End Sub
    ''' <summary>
    ''' Opens the booking dialog for a new record and redraws the grid if the dialog reports a
    ''' change.
    ''' </summary>
    Sub Open_New_Booking()
        'Call the new booking screen

        If security_mode = -1 Then
            ' The booking is refused only when security_mode and security_level(75) are both -1.
            ' Otherwise the dialog opens.
            If security_level(75) = -1 Then
                MsgBox("Unable to create a new booking as your security access level only allows you to view records.", vbInformation, pc)
                Exit Sub
            End If
        End If

        pass1 = 0 'New booking passed as 0
        ' pass2 carries the value ComboItemD returns for the selected Venue_Project into the
        ' booking dialog.
        pass2 = ComboItemD(Venue_Project, -1)
        Make_Booking.ShowDialog(Me)
        ' Runs after the modal dialog closes. A pass10 of -1 triggers a full rebuild; any other
        ' value leaves the grid as it is.
        If pass10 = -1 Then
            Build_Calendar()
        End If

    End Sub

    Private Sub Tool_Availability_Click(sender As Object, e As EventArgs) Handles Tool_Availability.Click
        'Check Availability

        pass1 = 2 'Check availability option passed
        ' The grid is not rebuilt after this dialog, whatever is done in it.
        Check_Availability.ShowDialog(Me)

    End Sub

    Private Sub Tool_Filters_Click(sender As Object, e As EventArgs) Handles Tool_Filters.Click
        'Filter bookings

        Venue_Booking_Project_Id = ComboItemD(Venue_Project, -1)
        ' Venue_Booking_Project_Id is set before this modal filter dialog opens. The pass values
        ' are read only after it closes.
        Venue_Month_Filters.ShowDialog()

        Dim Filter_Option As Integer
        ' When pass5 is not -1, the toolbar icon is set from Venue_Booking_Monthly_Filters_Active
        ' (0 shows the no-filter image) before the rebuild checks.
        If pass5 <> -1 Then
            If Venue_Booking_Monthly_Filters_Active = 0 Then
                Tool_Filters.Image = My.Resources.Resources.Filter_None
            Else
                Tool_Filters.Image = My.Resources.Resources.Filter_Active
            End If
            If Filter_Option = 0 Or pass2 = -1 Then
                Call Build_Calendar()
            Else
                If pass1 = -1 Then
                    Call Build_Calendar()
                End If
            End If
        End If

    End Sub


    Private Sub Tool_Help_Click(sender As Object, e As EventArgs) Handles Tool_Help.Click
        ' The form's Tag is handed on as the key for the help button loader.
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Startup checks run on the first Shown event. Missing venues, rooms or administrators each
    ''' disable the navigation and toolbar controls, set Calendar_Not_Active, explain what to set
    ''' up, and leave without building the calendar.
    ''' </summary>
    Private Sub Venue_Month_Display_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try

            ' loaded becomes -1 before any check. The checks therefore run once, and the date and
            ' venue handlers are active afterwards even if startup exits early.
            If loaded = 0 Then
                loaded = -1

                Test_Region_Correct_Date_Format()

                Try


                    ' An empty venue list means ComboItemD has nothing to read, so this check
                    ' comes first.
                    If Venue_Project.Items.Count = 0 Then
                        auto_Start.Enabled = False
                        Label13.Enabled = False
                        Month_backward.Enabled = False
                        Month_forward.Enabled = False
                        Label1.Enabled = False
                        Label6.Enabled = False
                        Venue_Project.Enabled = False
                        Chosen_Date_From.Enabled = False
                        Tool_Filters.Enabled = False
                        Tool_New.Enabled = False
                        Tool_Availability.Enabled = False

                        ' Setting this flag makes Hover_Control return at once, so no popup
                        ' appears over the empty grid.
                        Calendar_Not_Active = -1

                        MsgBox("Please note no Venues have been added to the Venue Booking program." & Carriage_R_D & "A Venue would be for example the church complex, after adding a Venue to the setup area you can then add Rooms within the Venue that can be booked out." & Carriage_R_D & "To setup up Venue Booking choose the Setup option at the Main Menu then choose Venue Booking.", MsgBoxStyle.Information, pc)
                        Exit Sub
                    End If

                    Dim Project_Set As Integer = ComboItemD(Venue_Project, -1)

                    ' Project_Set is an Integer, so the concatenated text is a plain number in the
                    ' WHERE clause.
                    OpenSV("SELECT * FROM [qry_Venue_Load_Room] WHERE [Venue_Project_Id]=" & Project_Set & ";")
                    ' A MaxRowSV of -1 after OpenSV is taken as no rows, matching the "no Rooms"
                    ' message.
                    If MaxRowSV = -1 Then
                        Label1.Enabled = False
                        Label6.Enabled = False
                        auto_Start.Enabled = False
                        Label13.Enabled = False
                        Month_backward.Enabled = False
                        Month_forward.Enabled = False
                        Venue_Project.Enabled = False
                        Chosen_Date_From.Enabled = False
                        Tool_Filters.Enabled = False
                        Tool_New.Enabled = False
                        Tool_Availability.Enabled = False

                        Calendar_Not_Active = -1

                        MsgBox("Please note no Rooms have been added to the current Venue." & Carriage_R_D & "To setup up the Venue Booking Rooms choose the Setup option at the Main Menu then choose Venue Booking.", MsgBoxStyle.Information, pc)
                        Exit Sub
                    End If

                    ' Same check as for rooms, now against the administrator query for the same
                    ' venue.
                    OpenSV("SELECT * FROM [Qry_Venue_Load_Administrator] WHERE [Venue_Project_Id]=" & Project_Set & ";")
                    If MaxRowSV = -1 Then
                        Label1.Enabled = False
                        Label6.Enabled = False
                        auto_Start.Enabled = False
                        Label13.Enabled = False
                        Month_backward.Enabled = False
                        Month_forward.Enabled = False
                        Venue_Project.Enabled = False
                        Chosen_Date_From.Enabled = False
                        Tool_Filters.Enabled = False
                        Tool_New.Enabled = False
                        Tool_Availability.Enabled = False

                        Calendar_Not_Active = -1

                        MsgBox("Please note no Administrators have been added to the current Venue." & Carriage_R_D & "An administrator is the person who actualy makes the bookings within the program, this would most likly be the church office staff names that need to be entered." & Carriage_R_D & "To setup up the Venue Booking Administrators choose the Setup option at the Main Menu then choose Venue Booking.", MsgBoxStyle.Information, pc)
                        Exit Sub
                    End If

                Catch ex As Exception

                End Try

                ' Lets pending window messages such as painting run before the date is set and the
                ' grid is built.
                System.Windows.Forms.Application.DoEvents()

                ' loaded is already -1 here, so setting the date can raise ValueChanged and build
                ' the calendar through that handler as well as by the next call.
                Chosen_Date_From.Value = Now()

                Call Build_Calendar()
            End If

        Catch ex As Exception
            Dim Extra_Info As String = ""
            ' Errors from the outer block go to err with no extra info. Errors in the inner checks
            ' are swallowed, and startup carries on to build the calendar.
            err("Venue Monthly display shown", ex, Extra_Info, 0)
        End Try

    End Sub

    Private Sub Chosen_Date_From_ValueChanged(sender As Object, e As EventArgs) Handles Chosen_Date_From.ValueChanged
        ' Ignored until the Shown handler has set loaded, so the designer's or startup's first
        ' date assignment does not trigger an early build.
        If loaded = -1 Then
            Build_Calendar()
        End If

    End Sub

    Private Sub Venue_Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Venue_Project.SelectedIndexChanged

        ' Skipped before startup so that filling the venue list does not save a position or reset
        ' filters.
        If loaded = 0 Then
            Exit Sub
        End If

        If Venue_Project.SelectedIndex > -1 Then
            Venue_Booking_Project_Id = ComboItemD(Venue_Project, -1)

            If Monthly_Venue_from_Main = -1 Then
                ' The selected venue is saved under slot 2 only when Monthly_Venue_from_Main is
                ' -1.
                Save_Project_Position(2, Venue_Project)
            End If


            Try
                ' Disposing the filter form drops any filter state it held. If Dispose throws, the
                ' two reset lines below are skipped, because they share the same Try.
                Venue_Month_Filters.Dispose()

                'Reset the filters
                Venue_Booking_Monthly_Filters_Active = 0
                Tool_Filters.Image = My.Resources.Resources.Filter_None

            Catch ex As Exception

            End Try

        End If

        If loaded = -1 Then
            Build_Calendar()
        End If

    End Sub

    ''' <summary>
    ''' Each cell passes its 1-based cell number and its date label. Cell n pairs with Dn, which
    ''' shows Date_Number(n-1).
    ''' </summary>
    Private Sub Data1_DoubleClick(sender As Object, e As EventArgs) Handles Data1.DoubleClick
        Display_Bookings(1, D1)
    End Sub

    Private Sub Data2_DoubleClick(sender As Object, e As EventArgs) Handles Data2.DoubleClick
        Display_Bookings(2, D2)

    End Sub

    Private Sub Data3_DoubleClick(sender As Object, e As EventArgs) Handles Data3.DoubleClick
        Display_Bookings(3, D3)
    End Sub

    Private Sub Data4_DoubleClick(sender As Object, e As EventArgs) Handles Data4.DoubleClick
        Display_Bookings(4, D4)
    End Sub

    Private Sub Data5_DoubleClick(sender As Object, e As EventArgs) Handles Data5.DoubleClick
        Display_Bookings(5, D5)
    End Sub

    Private Sub Data6_DoubleClick(sender As Object, e As EventArgs) Handles Data6.DoubleClick
        Display_Bookings(6, D6)
    End Sub

    Private Sub Data7_DoubleClick(sender As Object, e As EventArgs) Handles Data7.DoubleClick
        Display_Bookings(7, D7)
    End Sub

    Private Sub Data8_DoubleClick(sender As Object, e As EventArgs) Handles Data8.DoubleClick
        Display_Bookings(8, D8)
    End Sub

    Private Sub Data9_DoubleClick(sender As Object, e As EventArgs) Handles Data9.DoubleClick
        Display_Bookings(9, D9)
    End Sub

    Private Sub Data10_DoubleClick(sender As Object, e As EventArgs) Handles Data10.DoubleClick
        Display_Bookings(10, D10)
    End Sub

    Private Sub Data11_DoubleClick(sender As Object, e As EventArgs) Handles Data11.DoubleClick
        Display_Bookings(11, D11)
    End Sub

    Private Sub Data12_DoubleClick(sender As Object, e As EventArgs) Handles Data12.DoubleClick
        Display_Bookings(12, D12)
    End Sub

    Private Sub Data13_DoubleClick(sender As Object, e As EventArgs) Handles Data13.DoubleClick
        Display_Bookings(13, D13)
    End Sub

    Private Sub Data14_DoubleClick(sender As Object, e As EventArgs) Handles Data14.DoubleClick
        Display_Bookings(14, D14)
    End Sub

    Private Sub Data15_DoubleClick(sender As Object, e As EventArgs) Handles Data15.DoubleClick
        Display_Bookings(15, D15)
    End Sub

    Private Sub Data16_DoubleClick(sender As Object, e As EventArgs) Handles Data16.DoubleClick
        Display_Bookings(16, D16)
    End Sub

    Private Sub Data17_DoubleClick(sender As Object, e As EventArgs) Handles Data17.DoubleClick
        Display_Bookings(17, D17)
    End Sub

    Private Sub Data18_DoubleClick(sender As Object, e As EventArgs) Handles Data18.DoubleClick
        Display_Bookings(18, D18)
    End Sub

    Private Sub Data19_DoubleClick(sender As Object, e As EventArgs) Handles Data19.DoubleClick
        Display_Bookings(19, D19)
    End Sub

    Private Sub Data20_DoubleClick(sender As Object, e As EventArgs) Handles Data20.DoubleClick
        Display_Bookings(20, D20)
    End Sub

    Private Sub Data21_DoubleClick(sender As Object, e As EventArgs) Handles Data21.DoubleClick
        Display_Bookings(21, D21)
    End Sub

    Private Sub Data22_DoubleClick(sender As Object, e As EventArgs) Handles Data22.DoubleClick
        Display_Bookings(22, D22)
    End Sub

    Private Sub Data23_DoubleClick(sender As Object, e As EventArgs) Handles Data23.DoubleClick
        Display_Bookings(23, D23)
    End Sub

    Private Sub Data24_DoubleClick(sender As Object, e As EventArgs) Handles Data24.DoubleClick
        Display_Bookings(24, D24)
    End Sub

    Private Sub Data25_DoubleClick(sender As Object, e As EventArgs) Handles Data25.DoubleClick
        Display_Bookings(25, D25)
    End Sub

    Private Sub Data26_DoubleClick(sender As Object, e As EventArgs) Handles Data26.DoubleClick
        Display_Bookings(26, D26)
    End Sub

    Private Sub Data27_DoubleClick(sender As Object, e As EventArgs) Handles Data27.DoubleClick
        Display_Bookings(27, D27)
    End Sub

    Private Sub Data28_DoubleClick(sender As Object, e As EventArgs) Handles Data28.DoubleClick
        Display_Bookings(28, D28)
    End Sub

    Private Sub Data29_DoubleClick(sender As Object, e As EventArgs) Handles Data29.DoubleClick
        Display_Bookings(29, D29)
    End Sub

    Private Sub Data30_DoubleClick(sender As Object, e As EventArgs) Handles Data30.DoubleClick
        Display_Bookings(30, D30)
    End Sub

    Private Sub Data31_DoubleClick(sender As Object, e As EventArgs) Handles Data31.DoubleClick
        Display_Bookings(31, D31)
    End Sub

    Private Sub Data32_DoubleClick(sender As Object, e As EventArgs) Handles Data32.DoubleClick
        Display_Bookings(32, D32)
    End Sub

    Private Sub Data33_DoubleClick(sender As Object, e As EventArgs) Handles Data33.DoubleClick
        Display_Bookings(33, D33)
    End Sub

    Private Sub Data34_DoubleClick(sender As Object, e As EventArgs) Handles Data34.DoubleClick
        Display_Bookings(34, D34)
    End Sub

    Private Sub Data35_DoubleClick(sender As Object, e As EventArgs) Handles Data35.DoubleClick
        Display_Bookings(35, D35)
    End Sub

    Private Sub Data36_DoubleClick(sender As Object, e As EventArgs) Handles Data36.DoubleClick
        Display_Bookings(36, D36)
    End Sub

    Private Sub Data37_DoubleClick(sender As Object, e As EventArgs) Handles Data37.DoubleClick
        Display_Bookings(37, D37)
    End Sub

    Private Sub Data38_DoubleClick(sender As Object, e As EventArgs) Handles Data38.DoubleClick
        Display_Bookings(38, D38)
    End Sub

    Private Sub Data39_DoubleClick(sender As Object, e As EventArgs) Handles Data39.DoubleClick
        Display_Bookings(39, D39)
    End Sub

    Private Sub Data40_DoubleClick(sender As Object, e As EventArgs) Handles Data40.DoubleClick
        Display_Bookings(40, D40)
    End Sub

    Private Sub Data41_DoubleClick(sender As Object, e As EventArgs) Handles Data41.DoubleClick
        Display_Bookings(41, D41)
    End Sub

    Private Sub Data42_DoubleClick(sender As Object, e As EventArgs) Handles Data42.DoubleClick
        Display_Bookings(42, D42)
    End Sub


    ''' <summary>
    ''' Moves the picker to day 1 of the previous month. Setting the Value raises ValueChanged,
    ''' which rebuilds the grid once loaded is -1.
    ''' </summary>
    Private Sub Month_backward_Click(sender As Object, e As EventArgs) Handles Month_backward.Click
        'Month back

        Dim Cm As Integer
        Dim Cy As Integer

        Cm = Chosen_Date_From.Value.Month
        Cy = Chosen_Date_From.Value.Year

        'If we are at January jump back 1 year and change to December
        If Cm = 1 Then
            Cm = 12
            Cy = Cy - 1

            'Else go back to the previous month
        Else
            Cm = Cm - 1
        End If

        ' Using day 1 means the new date is always valid; keeping the 31st could not work when
        ' stepping into a 30-day month.
        Chosen_Date_From.Value = New DateTime(Cy, Cm, 1)

    End Sub

    ''' <summary>
    ''' Mirror of Month_backward. Month 12 of year Y becomes month 1 of year Y+1, and any other
    ''' month goes up by one, always on day 1.
    ''' </summary>
    Private Sub Month_forward_Click(sender As Object, e As EventArgs) Handles Month_forward.Click
        'Month forward

        Dim Cm As Integer
        Dim Cy As Integer

        Cm = Chosen_Date_From.Value.Month
        Cy = Chosen_Date_From.Value.Year

        'If we are at December Month jump forward 1 year and jump back to January
        If Cm = 12 Then
            Cm = 1
            Cy = Cy + 1

            'Else Add to the month number
        Else
            Cm = Cm + 1
        End If

        Chosen_Date_From.Value = New DateTime(Cy, Cm, 1)
    End Sub

    Private Sub Data1_MouseEnter(sender As Object, e As EventArgs) Handles _
        Data1.MouseEnter, Data2.MouseEnter, Data3.MouseEnter, Data4.MouseEnter, Data5.MouseEnter,
        Data6.MouseEnter, Data7.MouseEnter, Data8.MouseEnter, Data9.MouseEnter, Data10.MouseEnter,
        Data11.MouseEnter, Data12.MouseEnter, Data13.MouseEnter, Data14.MouseEnter, Data15.MouseEnter,
        Data16.MouseEnter, Data17.MouseEnter, Data18.MouseEnter, Data19.MouseEnter, Data20.MouseEnter,
        Data21.MouseEnter, Data22.MouseEnter, Data23.MouseEnter, Data24.MouseEnter, Data25.MouseEnter,
        Data26.MouseEnter, Data27.MouseEnter, Data28.MouseEnter, Data29.MouseEnter, Data30.MouseEnter,
        Data31.MouseEnter, Data32.MouseEnter, Data33.MouseEnter, Data34.MouseEnter, Data35.MouseEnter,
        Data36.MouseEnter, Data37.MouseEnter, Data38.MouseEnter, Data39.MouseEnter, Data40.MouseEnter,
        Data41.MouseEnter, Data42.MouseEnter

        ' Every cell listed here is a Label, so the cast does not fail for these senders.
        Dim cntrl As Label = CType(sender, Label)

        Call Hover_Control(cntrl)
        Exit Sub

    End Sub
    Private Sub Data1_MouseLeave(sender As Object, e As EventArgs) Handles _
        Data1.MouseLeave, Data2.MouseLeave, Data3.MouseLeave, Data4.MouseLeave, Data5.MouseLeave,
        Data6.MouseLeave, Data7.MouseLeave, Data8.MouseLeave, Data9.MouseLeave, Data10.MouseLeave,
        Data11.MouseLeave, Data12.MouseLeave, Data13.MouseLeave, Data14.MouseLeave, Data15.MouseLeave,
        Data16.MouseLeave, Data17.MouseLeave, Data18.MouseLeave, Data19.MouseLeave, Data20.MouseLeave,
        Data21.MouseLeave, Data22.MouseLeave, Data23.MouseLeave, Data24.MouseLeave, Data25.MouseLeave,
        Data26.MouseLeave, Data27.MouseLeave, Data28.MouseLeave, Data29.MouseLeave, Data30.MouseLeave,
        Data31.MouseLeave, Data32.MouseLeave, Data33.MouseLeave, Data34.MouseLeave, Data35.MouseLeave,
        Data36.MouseLeave, Data37.MouseLeave, Data38.MouseLeave, Data39.MouseLeave, Data40.MouseLeave,
        Data41.MouseLeave, Data42.MouseLeave

        ' Any cell losing the mouse hides the one shared popup label.
        Hover_Label.Visible = False
    End Sub
    ''' <summary>
    ''' Fills and places the shared Hover_Label next to a grid cell. Booked cells get their popup
    ''' text, empty cells get a new-booking prompt, and a cell whose text starts with a space gets
    ''' no popup.
    ''' </summary>
    Public Sub Hover_Control(ByVal cntrl As Label)

        ' If the cursor is over a blank space then there is no record to modify
        Dim r As Integer
        Dim msg As String


        Try
            ' No popup while startup has marked the calendar inactive.
            If Calendar_Not_Active = -1 Then
                Exit Sub
            End If

            ' Takes the characters after the four-letter "Data" prefix as the 1-based cell number
            ' and makes it 0-based. For example, Data17 gives 17, so r = 16, the same slot as
            ' Date_Number(16).
            r = Val(Right1(cntrl.Name, Len(cntrl.Name) - 4)) - 1

            If Not Len(cntrl.Text) <= 0 Then

                ' Text starting with a space hides the popup and leaves the method without
                ' updating it.
                If Left1(cntrl.Text, 1) = " " Then
                    Hover_Label.Visible = False
                    Exit Sub
                End If

                ' Booking_Popup_Record uses the same 0-based slot index as Date_Number.
                msg = Booking_Popup_Record(r)
                Hover_Label.Visible = True

            Else
                ' Empty cell text leads to the create prompt, in line with double-clicking a cell
                ' to call Display_Bookings.
                msg = "Double Click to" & Carriage_R & "Create a New Booking"
                Hover_Label.Visible = True

            End If

            ' Now we are building the popup message
            Hover_Label.Text = msg
            Hover_Label.Visible = True

            ' Now position the popup
            If cntrl.Left + cntrl.Width + Hover_Label.Width > Me.Width - 10 Then
                ' Flips the popup to the cell's left when it would run within 10 pixels of the
                ' form's right edge. Example: form width 1000, cell left 850, width 120, popup 200
                ' gives 1170 > 990, so Left = 650. The right-side position uses Data1.Width, which
                ' assumes all cells share that width.
                Hover_Label.Left = cntrl.Left - Hover_Label.Width
            Else
                Hover_Label.Left = cntrl.Left + Data1.Width
            End If
            If cntrl.Top + Hover_Label.Height > Me.Height - 20 Then
                ' Near the bottom edge (within 20 pixels), the popup's bottom lines up with the
                ' cell's bottom instead of its top lining up with the cell's top.
                Hover_Label.Top = cntrl.Top + cntrl.Height - Hover_Label.Height
            Else
                Hover_Label.Top = cntrl.Top
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Tool_Close_Click(sender As Object, e As EventArgs) Handles Tool_Close.Click
        ' Closing goes through the normal form close path, with no save or confirm step here.
        Me.Close()
    End Sub

    Private Sub Data2_Click(sender As Object, e As EventArgs) Handles Data2.Click

    End Sub

    Private Sub Data3_Click(sender As Object, e As EventArgs) Handles Data3.Click

    End Sub

    Private Sub Data17_Click(sender As Object, e As EventArgs) Handles Data17.Click

    End Sub

    Private Sub Data1_Click(sender As Object, e As EventArgs) Handles Data1.Click

    End Sub

    Private Sub Data4_Click(sender As Object, e As EventArgs) Handles Data4.Click

    End Sub

End Class
