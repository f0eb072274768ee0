''' <summary>
''' Runs the setup dialog for Selected_report_To_run before a report is built. It returns -1 if that
''' dialog left pass1 at -1, and 0 otherwise. pass1 and pass2 are cleared first, so each dialog
''' starts from 0. Some report ranges then call load_Filter_Setup, which shows the master table
''' progress form only when a filter flag is -1.
''' </summary>
Module Roster_Pre_Flight_Check

    Public Function Pre_Flight_Roster_Test() As Integer
        Basic_Report_Viewer = -1
        pass1 = 0 ' used in ending setup screens
        pass2 = 0 ' used to change some selected options
        ' Report codes outside these cases open no dialog and go straight to returning 0.
        Select Case Selected_report_To_run

            ' report option 808
            Case 808

                ' 808 - Involvement Analysis

                pass2 = 1
                Format_Progress_Run = 1

                ' Disposing first makes the default instance be created afresh, so no state from
                ' an earlier run carries over.
                Pre_Flight_Individual_Family_Analysis.Dispose()
                Pre_Flight_Individual_Family_Analysis.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If

                ' report option 1101
            Case 1101

                Pre_Flight_Roster_Church.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                Else
                    Disable_Progress_Bar = -1
                End If

                ' report option 1102
            Case 1102

                Pre_Flight_Roster_Personal.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If


                ' report option 1103 | 1105
            Case 1103 To 1105

                ' The range also covers 1104, so codes 1103, 1104 and 1105 all use this dialog.
                Pre_Flight_Roster_Involvment.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                Else
                    Disable_Progress_Bar = -1
                End If
                ' Filter setup runs only when the dialog was not cancelled, because a cancel
                ' returns before this line.
                load_Filter_Setup()

                ' report option 1106 | 1113
            Case 1106 To 1113

                Pre_Flight_Event_Duty.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                Else
                    Disable_Progress_Bar = -1
                End If
                load_Filter_Setup()

        End Select

        'This extracts the required data

        CursorBusy()
        ' DoEvents lets the busy cursor appear before the caller starts extracting data.
        Application.DoEvents()

        Return 0


    End Function
    Public Sub load_Filter_Setup()
        'Load some records on form to select some data to extract
        If Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1 Then

            ' Any one of the three filter flags at -1 is enough; Format_Progress_Run is set to 1
            ' before the progress form opens.
            Format_Progress_Run = 1
            Build_Master_Table_Progress.ShowDialog()

        End If
    End Sub

End Module
