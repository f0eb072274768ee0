''' <summary>
''' Runs checks and setup dialogs before a finance report is built, returning -1 to cancel and 0 to
''' go on. A custom receipt (Custom_Report_type 6) first loads its .CFR file and tests security
''' dates, then shows its own dialog. Numbered reports either show a setup dialog, require full
''' financial access, or only set Basic_Report_Viewer. Each dialog reports cancellation through the
''' shared Pass1, which is reset just before the dialog is shown, so a true Pass1 afterwards means
''' stop.
''' </summary>
Module Finance_Pre_Flight_Check
    Public Function Pre_Flight_Finance_Test() As Integer
        ' Reset on every call, so only 602, 604 and 605 leave it at -1.
        Basic_Report_Viewer = 0
        If Custom_Report_type = 6 Then    'ITK103 custom receipt
            If Activate_Receipt_Pre_Flight() = True Then
                Return -1
            End If
            Pass1 = 0
            Pre_Flight_Custom_Receipt.Dispose()
            Pre_Flight_Custom_Receipt.ShowDialog()

            If Pass1 = True Then
                Return -1
            End If
            Return 0

        End If

        Select Case Selected_report_To_run

            Case 601
                Pass1 = 0
                ' 601 is the only case that sets Pass2 to -1 before the shared setup dialog, while
                ' 602 and 603 pass 0.
                Pass2 = -1
                Pre_Flight_Setup.ShowDialog()
                If Pass1 = True Then
                    Return -1
                End If
            Case 602
                Basic_Report_Viewer = -1
                Pass1 = 0
                Pass2 = 0
                Pre_Flight_Setup.ShowDialog()
                If Pass1 = True Then
                    Return -1
                End If

            Case 603 ' People analysis 
                ' The access check applies only when security_mode is -1. In that mode, slot 5 of
                ' security_level being 0 blocks 603, 606 and 607 with a message.
                If security_mode = -1 Then
                    If security_level(5) = 0 Then
                        MsgBox("Your security level needs to be set to Full Financial access to run this report", 64, Pc)
                        Return -1
                    End If
                End If
                Pass1 = 0
                Pass2 = 0
                Pre_Flight_Setup.ShowDialog()
                If Pass1 = True Then
                    Return -1

                End If

            Case 604
                Basic_Report_Viewer = -1

            Case 605
                Basic_Report_Viewer = -1

            Case 606
                If security_mode = -1 Then
                    If security_level(5) = 0 Then
                        MsgBox("Your security level needs to be set to Full Financial access to run this report", 64, Pc)
                        Return -1
                    End If
                End If

            Case 607
                If security_mode = -1 Then
                    If security_level(5) = 0 Then
                        MsgBox("Your security level needs to be set to Full Financial access to run this report", 64, Pc)
                        Return -1
                    End If
                End If

            Case 608
                Pass1 = 0
                Pre_Flight_Finance_Records_Notes.ShowDialog()
                If Pass1 = True Then
                    Return -1

                End If
        End Select
        ' Lets pending window messages be processed before the caller goes on to build the report.
        Application.DoEvents()
        Return 0
    End Function

    ''' <summary>
    ''' Returns -1 if the named .CFR file under Custom_Report_Path fails to load or the security and
    ''' date test fails. The caller compares the result with True, which -1 matches.
    ''' </summary>
    Function Activate_Receipt_Pre_Flight() As Integer
        If Load_Custom_Report(Custom_Report_Path & Custom_Report_to_run & ".CFR") = -1 Then
            Return -1
        End If

        If Test_Custom_Security_Dates() = -1 Then
            Return -1
        End If
        Return 0
    End Function

End Module
