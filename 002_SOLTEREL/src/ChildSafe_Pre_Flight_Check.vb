' Opens the pre-flight filter dialog for the report number in Selected_report_To_run and tells the
' caller whether to go on and run it. The function returns -1 unless it reaches its end, which
' happens only when a dialog leaves pass1 other than -1 or the number matches no case. Report 902
' always returns -1 once its dialog closes.
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic

Module ChildSafe_Pre_Flight_Check

    Public Function Pre_Flight_CarePlus_Test() As Integer
        Dim Order_Of_Reports As Integer

        ' Default to -1 so that every early Exit Function reports a stop.
        Pre_Flight_CarePlus_Test = -1

        Basic_Report_Viewer = 0

        Basic_Report_Viewer = 0


        Order_Of_Reports = Selected_report_To_run
        ' pass1 is cleared before the dialog opens, so only a value set during this dialog counts.
        pass1 = 0
        pass2 = 0

        Select Case Selected_report_To_run
            Case 900

                CarePlus_Filters_To_Get = 1
                Basic_Report_Viewer = -1
                PreFlight_Build_ChildSafe_Report.ShowDialog()
                If pass1 = -1 Then
                    Exit Function
                End If


            Case 901
                CarePlus_Filters_To_Get = 4
                PreFlight_Columns_Report.ShowDialog()
                If pass1 = -1 Then
                    Exit Function
                End If
            Case 902
                CarePlus_Filters_To_Get = 2
                Actual_Report_To_Save = Selected_report_To_run
                PreFlight_Standard_Report.ShowDialog()

                Actual_Report_To_Save = 0
                Selected_report_To_run = Order_Of_Reports
                Exit Function
            Case 903
                CarePlus_Filters_To_Get = 5
                PreFlight_Export_Report.ShowDialog()
                If pass1 = -1 Then
                    Exit Function
                End If

            Case 904
                CarePlus_Filters_To_Get = 3
                PreFlight_Statistics_Filters.ShowDialog()
                If pass1 = -1 Then
                    Exit Function
                End If
                ' For 904 and 905 the viewer flag is set only after the dialog passes; 900 sets it
                ' beforehand, while 901 and 903 leave it at 0.
                Basic_Report_Viewer = -1
            Case 905
                CarePlus_Filters_To_Get = 6
                Preflight_Expired_Events.ShowDialog()
                If pass1 = -1 Then
                    Exit Function
                End If
                Basic_Report_Viewer = -1
        End Select
        System.Windows.Forms.Application.DoEvents()
        Pre_Flight_CarePlus_Test = 0
    End Function

End Module
