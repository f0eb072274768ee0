Module Sms_Email_Gathering

    'Add to email and SMS list
    Public Sub Add_To_Email_SMS_Transfer_List(ByVal pos As Integer, Optional ByVal manual_id As Integer = -1)
        ''if the option is not active then exit sub
        If Email_Export_Attachment = False Then
            Exit Sub
        Else
            If All_info_Report_Active = True Then
                ' With the all-info report active, only pos 599 and above pass. Unless a manual id
                ' is given, every listed person is then added.
                If pos < 599 Then
                    Exit Sub
                End If
            End If
        End If
        ' Any failed lookup or add below, such as a manual_id past the last row, is skipped
        ' silently and no row is added.
        On Error Resume Next
        If manual_id > -1 Then
            If manual_id >= Master_Table.Rows.Count Then Exit Sub
            'if a manual id then 
            Dim Pid, stcat As Integer
            Dim Surname, Given_Name As String
            ' Columns 2 and 3 are added before 0 and 1 to match the Pid, stcat, Surname,
            ' Given_Name order of Email_Sms_Master_Table.
            stcat = Master_Table.Rows(manual_id)(3)
            Pid = Master_Table.Rows(manual_id)(2)
            Surname = Master_Table.Rows(manual_id)(0)
            Given_Name = Master_Table.Rows(manual_id)(1)
            Email_Sms_Master_Table.Rows.Add(Pid, stcat, Surname, Given_Name)
        Else
            ' pos below 500 indexes one person; 500 and above adds the whole list.
            If pos < 500 Then
                ''if a single name then use the normal code
                Email_Sms_Master_Table.Rows.Add(Report_person_id(pos), Report_surname_id, Report_Surname, Report_Given_Name(pos))
            Else
                ''Otherwise use the long code
                Dim h As Integer
                For h = 0 To UBound(Report_person_id)
                    Email_Sms_Master_Table.Rows.Add(Report_person_id(h), Report_surname_id, Report_Surname, Report_Given_Name(h))
                Next
            End If
        End If
    End Sub

End Module
