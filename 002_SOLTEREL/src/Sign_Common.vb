Module Sign_Common

    Public Sub Return_Time_Hr_MM(dt As String, ByRef out As String)
        If Len(dt) = 0 Then
            out = ""
            Exit Sub
        End If
        Dim Date_action_stamp As Date = CDate(dt)

        ' A year of 2000 or earlier, including time-only text parsed as year 1, shows blank.
        If Date_action_stamp.Year > 2000 Then

            out = Date_action_stamp.ToString("h:mm tt")
        Else
            out = ""
        End If
    End Sub


End Module
