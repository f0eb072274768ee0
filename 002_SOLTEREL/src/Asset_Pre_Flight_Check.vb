''' <summary>
''' Shows the pre-flight dialog that matches the shared Selected_report_To_run code and tells the
''' caller whether the report run may go on. Shared flags are reset first, then one modal form is
''' shown, or two in a row for 1416. After each dialog closes, the value left in pass1 is checked:
''' -1 makes the function return -1 at once. Otherwise it sets the busy cursor and returns 0.
''' </summary>
Module Asset_Pre_Flight_Check

    Public Function Pre_Flight_asset_Test() As Integer
        ' These shared values are reset on every call. Without pass1 = 0, a -1 left by an earlier
        ' cancel would abort this run as well unless the dialog overwrote it.
        check_sort_position = -1
        Disable_Progress_Bar = -1
        Basic_Report_Viewer = -1
        Asset_Pre_Tag_Active = 0
        pass17 = 0
        pass1 = 0
        pass2 = 0
        Select Case Selected_report_To_run
            Case 1401
                Asset_PreFlight_Full_Report.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                CursorBusy()
            Case 1402
                ' The same column form is opened with pass1 set to 1, 2 or 3: 1402 gives 1, 1403
                ' or 1404 gives 2, and 1405 gives 3.
                pass1 = 1
                Asset_PreFlight_Column_Report.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                CursorBusy()
            Case 1403, 1404
                pass1 = 2
                Asset_PreFlight_Column_Report.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                CursorBusy()
            Case 1405
                pass1 = 3
                Asset_PreFlight_Column_Report.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                CursorBusy()
            Case 1406, 1407, 1408, 1409, 1410, 1411, 1412, 1413
                Asset_PreFlight_Standard_Report.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                CursorBusy()
            Case 1414
                Asset_PreFlight_Compliance_Report.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                CursorBusy()
            Case 1415
                Asset_PreFlight_Value_Report.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                CursorBusy()
            Case 1416
                Asset_PreFlight_Labels_Report.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                ' The second dialog is shown only if the first did not leave pass1 at -1.
                Asset_PreFlight_Label_Choice.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                CursorBusy()
            Case 1417
                Asset_PreFlight_StockTake.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                CursorBusy()
            Case 1418
                ' pass16 holds 2456 only while this form is open. It is cleared before the pass1
                ' check, so it is reset on abort too.
                pass16 = 2456
                Asset_PreFlight_Standard_Report.ShowDialog()
                pass16 = 0
                If pass1 = -1 Then
                    Return -1
                End If
                CursorBusy()
            ' Unknown codes show no dialog, process pending window messages and return 0.
            Case Else
                CursorBusy()
                Application.DoEvents()
        End Select
        Return 0
    End Function

End Module
