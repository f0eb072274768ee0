''' <summary>
''' Checks whether the person at Row_Pos is among the members checked in the tagging filter. The
''' result depends on Include_option: when it is checked, a person who is among them yields False
''' and one who is not yields True. When it is unchecked, these results are reversed.
''' </summary>
Module F_Post_More_Filters

    Public Function Check_Filter_Tagging_Filters(Row_Pos As Integer) As Integer

        Dim Person_ID As Integer = ViewSV("person_id", Row_Pos)

        For Each ItemChecked As Object In Format_Filters_Tagging.Available_Members.CheckedItems

            Dim Index As Integer = Format_Filters_Tagging.Available_Members.Items.IndexOf(ItemChecked)

            If Person_ID = ListItemD2(Format_Filters_Tagging.Available_Members, 1, Index) Then
                If Format_Filters_Tagging.Include_option.Checked = True Then
                    Return False
                Else
                    Return True
                End If
            End If
        Next

        If Format_Filters_Tagging.Include_option.Checked = True Then
            Return True
        Else
            Return False
        End If

    End Function

End Module
