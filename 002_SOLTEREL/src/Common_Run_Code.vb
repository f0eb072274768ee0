''' <summary>
''' Picks the surname to show for row x of one of three views, selected by sw, and returns it
''' through the ByRef Surname argument. Two global settings decide whether the plain Surname column
''' is used or a non-empty Other_surname replaces it.
''' </summary>
Module Common_Run_Code
    ''' <summary>
    ''' Any sw other than 0, 1 or 2 matches no case, so Surname keeps whatever value the caller
    ''' passed in.
    ''' </summary>
    Public Sub Find_Run_Code_Surname(ByRef Surname As String, x As Integer, Optional sw As Integer = 0) ' Get the Surname of a Member.
        Dim other_surname As String
        Select Case sw
            Case 0
                ' When Class_Room_Individual_Surname is 0 the row's hidden and other-surname
                ' fields are never read.
                If Class_Room_Individual_Surname = 0 Then
                    Surname = ViewSV("Surname", x)
                Else
                    ' The real surname is kept only when the row's Surname_hidden converts to -1
                    ' and Class_Room_Individual_Surname_Hidden is 0; otherwise the other surname
                    ' is tried.
                    If CInt(ViewSV("Surname_hidden", x)) = -1 And Class_Room_Individual_Surname_Hidden = 0 Then
                        Surname = ViewSV("Surname", x)
                    Else
                        other_surname = ViewSV("Other_surname", x)
                        ' An empty Other_surname falls back to Surname.
                        If Len(other_surname) > 0 Then
                            Surname = other_surname
                        Else
                            Surname = ViewSV("Surname", x)
                        End If
                    End If
                End If
            ' Cases 1 and 2 apply the same rules to ViewSV2 and ViewSV5.
            Case 1
                If Class_Room_Individual_Surname = 0 Then
                    Surname = ViewSV2("Surname", x)
                Else
                    If CInt(ViewSV2("Surname_hidden", x)) = -1 And Class_Room_Individual_Surname_Hidden = 0 Then
                        Surname = ViewSV2("Surname", x)
                    Else
                        other_surname = ViewSV2("Other_surname", x)
                        If Len(other_surname) > 0 Then
                            Surname = other_surname
                        Else
                            Surname = ViewSV2("Surname", x)
                        End If
                    End If
                End If
            Case 2
                If Class_Room_Individual_Surname = 0 Then
                    Surname = ViewSV5("Surname", x)
                Else
                    If CInt(ViewSV5("Surname_hidden", x)) = -1 And Class_Room_Individual_Surname_Hidden = 0 Then
                        Surname = ViewSV5("Surname", x)
                    Else
                        other_surname = ViewSV5("Other_surname", x)
                        If Len(other_surname) > 0 Then
                            Surname = other_surname
                        Else
                            Surname = ViewSV5("Surname", x)
                        End If
                    End If
                End If
        End Select
    End Sub

End Module
