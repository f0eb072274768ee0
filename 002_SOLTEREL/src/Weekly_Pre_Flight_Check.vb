''' <summary>
''' Shows the pre-flight dialog for the selected weekly report and returns -1 if that dialog sets
''' pass1 to -1, otherwise 0. The dialogs report back only through shared globals: pass1 is cleared
''' before each dialog and read after it.
''' </summary>
Module Weekly_Pre_Flight_Check
    Public Function Pre_Flight_Weekly_Test() As Integer

        Basic_Report_Viewer = -1
        Disable_Progress_Bar = -1

        ' pass2 stays 0 except for reports 706 (1) and 707 (2), which both use the monthly
        ' analysis dialog.
        pass2 = 0
        Select Case Selected_report_To_run
            Case 700 To 702
                pass1 = 0
                Disable_Progress_Bar = -1
                Pre_Flight_Weekly_Monthly_Analysis.ShowDialog()
                If pass1 = -1 Then
                    Return (-1)
                End If

            Case 703 To 705
                pass1 = 0
                Pre_Flight_Weekly_Yearly_Analysis.ShowDialog()
                If pass1 = -1 Then
                    Return (-1)
                End If

            Case 706
                pass1 = 0
                pass2 = 1
                Pre_Flight_Weekly_Monthly_Analysis.ShowDialog()
                If pass1 = -1 Then
                    Return (-1)
                End If

            Case 707
                pass1 = 0
                pass2 = 2
                Pre_Flight_Weekly_Monthly_Analysis.ShowDialog()
                If pass1 = -1 Then
                    Return (-1)
                End If

            Case 708
                pass1 = 0
                Pre_Flight_Weekly_Records_Notes.ShowDialog()
                If pass1 = -1 Then
                    Return (-1)
                End If

        End Select

        ' Report numbers outside 700 to 708 show no dialog and reach here directly, also returning
        ' 0.
        Call CursorBusy()
        System.Windows.Forms.Application.DoEvents()
        Return (0)

    End Function

End Module
