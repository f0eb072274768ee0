Module Library_Pre_Flight_Check
    ''' <summary>
    ''' Returns 0 when the report should run and -1 when it should be abandoned. Most filter dialogs
    ''' report their exit button by setting pass1 to -1.
    ''' </summary>
    Public Function Pre_Flight_Library_Test() As Integer

        'runs before any "LIBRARY" report
        'sets up files declared below
        'and also does filters, if applicable

        '0 - pass
        '-1 - fail

        Dim run_filters As Integer

        ' setting the pass parameter
        check_sort_position = -1

        ' turns off the basic report viewer (when using
        ' the command button report runner.
        Basic_Report_Viewer = -1

        ' Cleared before any dialog opens so that a value left from an earlier report is not read
        ' as a cancel.
        pass1 = 0
        pass2 = 0
        '*****************************************************************************************
        ' By group

        Select Case Selected_report_To_run

            ' Cases that exit here with 0 never build the people list at the end. 1008, 1009 and
            ' 1010 fall through, and the list is then built only when Format_Filter_Active is -1.
            Case 1001  ' Catalogue

                'set up filter pre-flight screen
                PreFlight_Library_Catalogue.ShowDialog()

                ' check pressed exit button
                If pass1 = -1 Then
                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If

                Call CursorBusy()

                Pre_Flight_Library_Test = 0
                Exit Function

                '***************************************************

            Case 1002, 1003, 1004, 1005, 1006, 1007 ' Asset has location,category,condition,description

                'set up filter pre-flight screen
                PreFlight_Library_Filters.ShowDialog()

                ' check pressed exit button
                If pass1 = -1 Then
                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If

                Call CursorBusy()

                Pre_Flight_Library_Test = 0
                Exit Function

                '***************************************************

            Case 1008 'has loan record

                'set up filter pre-flight screen
                PreFlight_Library_Loan_Filters.ShowDialog()

                ' check pressed exit button
                If pass1 = -1 Then
                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If


                '***************************************************

            Case 1009  ' Is reserved record

                'set up filter pre-flight screen
                PreFlight_Library_Reserves_Filters.ShowDialog()

                ' check pressed exit button
                If pass1 = -1 Then
                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If

                '***************************************************

            Case 1010  ' Loan Returns history record

                'set up filter pre-flight screen
                PreFlight_Library_History_Filters.ShowDialog()

                ' check pressed exit button
                If pass1 = -1 Then
                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If

                '***************************************************

            Case 1011  ' All by library,catalogue no,copy #, etc

                'set up filter pre-flight screen
                PreFlight_Library_Copies.ShowDialog()

                ' check pressed exit button
                If pass1 = -1 Then
                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If

                Call CursorBusy()

                Pre_Flight_Library_Test = 0
                Exit Function

                '***************************************************

            Case 1012  ' Asset stats

                'set up filter pre-flight screen
                PreFlight_Library_Stats.ShowDialog()

                ' check pressed exit button
                If pass1 = -1 Then
                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If

                'run asset stats screen
                Call CursorBusy()

                Library_Asset_Stats_Run.ShowDialog()
                ' The busy cursor is set again after the stats screen closes.
                Call CursorBusy()

                Pre_Flight_Library_Test = 0
                Exit Function

            '***************************************************

            Case 1013  ' Catalogue with barcode

                'set up filter pre-flight screen
                PreFlight_Library_BarCode_Catalogue.ShowDialog()

                ' check pressed exit button
                If pass1 = -1 Then
                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If

                Call CursorBusy()

                Pre_Flight_Library_Test = 0
                Exit Function


            '***************************************************

            Case 1014, 1015, 1016  ' has barcdoe/sticker/other number

                'set up filter pre-flight screen
                PreFlight_Library_BarCode_Filters.ShowDialog()

                ' check pressed exit button
                If pass1 = -1 Then
                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If

                Call CursorBusy()

                Pre_Flight_Library_Test = 0
                Exit Function

            '***************************************************

            Case 1017, 1018   ' labels,price labels

                'set up filter pre-flight screen
                PreFlight_Library_BarCode_Filters.ShowDialog()

                ' check pressed exit button
                If pass1 = -1 Then
                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If

                Call CursorBusy()

                ' run the labels
                pass4 = 2
                ' The labels dialog reports cancel through pass2 = -1 rather than pass1, so pass2
                ' is cleared first.
                pass2 = 0
                Pre_flight_Labels.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If

                Call CursorBusy()

                Pre_Flight_Library_Test = 0
                Exit Function

            '***************************************************

            Case 1019  'add person record

                ' run add record
                PreFight_Library_Person.ShowDialog()

                If pass1 = -1 Then
                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If

                ' Falling through with run_filters at -1 forces the people list to be built below.
                run_filters = -1

                '***************************************************

            Case 1020  ' Person stats

                'set up filter pre-flight screen
                PreFlight_Personal_Stats.ShowDialog()

                ' check pressed exit button
                If pass1 = -1 Then
                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If

                ' set filter on surname

                Turn_Indiviudal_Surname_on()

                ' Run the person stats screen
                '..........................................................................

                Format_Progress_Run = 1
                ' Person stats builds its own people list here and then exits, so the shared build
                ' below does not run a second time.
                Build_Master_Table_Progress.ShowDialog()

                ' check for cancel
                If cancel_operation = -1 Then
                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If

                ' An empty list aborts the report with a message instead of producing an empty
                ' one.
                If Master_Table.Rows.Count = 0 Then

                    MsgBox("No people found for placing on the report",
                           MsgBoxStyle.Information,
                           Pc)

                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If

                Call CursorBusy()

                Library_Personal_Stats_Run.ShowDialog()

                run_filters = -1

                ' set the status to run the filters
                Pre_Flight_Library_Test = 0
                Exit Function


            '***************************************************

            Case 1021, 1022, 1024, 1025, 1026

                'allows the command ruttons to run the
                ' basic report screen

                Basic_Report_Viewer = 0
                ' These reports fall through and always build the people list.
                run_filters = -1

            Case 1023   ' library cards

                'confirmation basic report contro;
                Basic_Report_Viewer = 0
                run_filters = -1
                pass4 = 2
                ' Same labels dialog and pass2 cancel signal as 1017 and 1018.
                pass2 = 0
                Pre_flight_Labels.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Library_Test = -1
                    Exit Function
                End If

                Call CursorBusy()


        End Select

        ' The people list is built when format filters are on or when the case above asked for it.
        If Format_Filter_Active = -1 Or run_filters = -1 Then

            ' set filter on surname
            Turn_Indiviudal_Surname_on()

            ' Run the report filters
            '..........................................................................

            Format_Progress_Run = 1
            Build_Master_Table_Progress.ShowDialog()

            ' check for cancel
            If cancel_operation = -1 Then
                Pre_Flight_Library_Test = -1
                Exit Function
            End If

            If Master_Table.Rows.Count = 0 Then
                MsgBox("No people found for placing on the report",
                       MsgBoxStyle.Information,
                       Pc)
                Pre_Flight_Library_Test = -1
                Exit Function
            End If


        End If

        Call CursorBusy()
        ' Lets pending window messages, such as repaints from the dialogs just closed, be handled
        ' before the report starts.
        System.Windows.Forms.Application.DoEvents()
        Pre_Flight_Library_Test = 0


    End Function

    Public Sub Turn_Indiviudal_Surname_on()
        ' Surname sort is switched on only when no format sort is already set, so a sort chosen by
        ' the user is not replaced.
        If Format_sort_on = 0 Then  'set surname format sort
            ' The form's Load handling runs here, without showing it, so that load-time setup has
            ' already happened when the check boxes are set below.
            Format_Sort.Format_Sort_Load(Nothing, Dummy)
            Format_Sort_Active = -1
            Format_Sort.Individual_Format.Checked = True
            Format_Sort.In_Use_In_surname.Checked = True
        End If

    End Sub

End Module
