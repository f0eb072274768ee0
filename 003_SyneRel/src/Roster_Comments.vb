''' <summary>
''' Writes one roster comment from New_Data. Items 1 and 3 are mapped to duty and date ids, item 2
''' is the new text, and item 4 is the comment to replace. The rows for that date and duty are
''' loaded through the shared SE helpers. If none exist (MaxRowSE = -1), a row is added with the new
''' text. Otherwise the first row whose comment equals item 4 is overwritten; for three rows
''' matching at index 1, comment_line is 1. If nothing matches, nothing changes. Errors are recorded
''' under 1147.
''' </summary>
Module Roster_Comments
    Public Sub Update_Comments(ByVal User_Name As String, ByVal File_Name As String)
        Dim Duty_Line As Integer
        Try
            Duty_Line = Get_Correct_Roster_Duty_id(Val(New_Data(1)))
            Dim New_Comment As String = New_Data(2)
            Dim Date_in_duty As Integer = Get_Correct_Roster_Date_id(Val(New_Data(3)))
            Dim comment_ben As String = New_Data(4)

            OpenSE("SELECT * FROM [tbl_roster_comment] Where [date_id]=" & Date_in_duty & " AND [Duty_Id]=" & Duty_Line & ";")
            Dim comment_line As Integer
            Dim Commment_line_test As Integer
            If MaxRowSE = -1 Then
                AddRowSE()
                RowDataSE("date_id", Date_in_duty)
                RowDataSE("duty_id", Duty_Line)
                RowDataSE("comment", New_Comment)
                UpdateRowSE()
            Else
                For J = 0 To MaxRowSE
                    If ViewSE("comment", J) = comment_ben Then
                        'there is an entry so read the data
                        comment_line = J
                        Commment_line_test = -1
                        Exit For
                    End If
                Next J
                If Commment_line_test = -1 Then
                    EditSE("comment", comment_line, New_Comment)
                End If
            End If
            SaveSE()
        Catch ex As Exception
            Error_Record(1147, ex)
        End Try
    End Sub
End Module
