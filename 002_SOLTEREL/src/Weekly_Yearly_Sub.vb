''' <summary>
''' Reads the yearly analysis choices from the Pre_Flight_Weekly_Yearly_Analysis form held in
''' Access_Form_Weekly_Yearly, which must be assigned before any member is called. Its functions
''' return the selected project and the From and To years. Get_Weekly_Yearly_Filters turns the
''' ticked rows of the money and attendance grids into parallel group arrays and a SQL filter.
''' </summary>
Module Weekly_Yearly_Sub

    Friend Access_Form_Weekly_Yearly As Pre_Flight_Weekly_Yearly_Analysis

    Public Function Weekly_Yearly_Project_Title() As String

        Return Access_Form_Weekly_Yearly.Project.SelectedItem.ToString

    End Function

    Public Function Weekly_Yearly_Project_ID() As Integer

        Return ComboItemD(Access_Form_Weekly_Yearly.Project, Access_Form_Weekly_Yearly.Project.SelectedIndex)

    End Function

    Public Function Weekly_Yearly_year_From() As Integer

        ' Val reads the leading number of the selected item's text, so a non-numeric selection
        ' yields 0.
        Return CInt(Val(Access_Form_Weekly_Yearly.Y_From.SelectedItem.ToString))

    End Function

    Public Function Weekly_Yearly_year_To() As Integer

        Return CInt(Val(Access_Form_Weekly_Yearly.Y_To.SelectedItem.ToString))

    End Function

    ''' <summary>
    ''' Each ticked row (column 1 true) fills the next position from 0: group id from column 3,
    ''' description from column 0, graph flag from column 2, and type 1 for money or 2 for
    ''' attendance. Money rows come first.
    ''' </summary>
    Public Sub Get_Weekly_Yearly_Filters(ByRef Analysis_item() As Integer, ByRef Analysis_description() As String, ByRef Analysis_type() As Integer, ByRef flt As String, ByRef wk_Graph_Active() As Integer)

        Dim position As Integer = 0
        For i = 0 To Access_Form_Weekly_Yearly.Money_in.Rows.Count - 1
            If Access_Form_Weekly_Yearly.Money_in.Rows(i).Cells(1).Value = True Then
                flt = flt & "[group_id]=" & Val(Access_Form_Weekly_Yearly.Money_in.Rows(i).Cells(3).Value) & " OR "
                Analysis_item(position) = Val(Access_Form_Weekly_Yearly.Money_in.Rows(i).Cells(3).Value)
                Analysis_description(position) = Access_Form_Weekly_Yearly.Money_in.Rows(i).Cells(0).Value
                wk_Graph_Active(position) = Val(Access_Form_Weekly_Yearly.Money_in.Rows(i).Cells(2).Value)
                Analysis_type(position) = 1
                position = position + 1
            End If
        Next i
        For i = 0 To Access_Form_Weekly_Yearly.Attendance_in.Rows.Count - 1
            If Access_Form_Weekly_Yearly.Attendance_in.Rows(i).Cells(1).Value = True Then
                flt = flt & "[group_id]=" & Val(Access_Form_Weekly_Yearly.Attendance_in.Rows(i).Cells(3).Value) & " OR "
                Analysis_item(position) = Val(Access_Form_Weekly_Yearly.Attendance_in.Rows(i).Cells(3).Value)
                Analysis_description(position) = Access_Form_Weekly_Yearly.Attendance_in.Rows(i).Cells(0).Value
                wk_Graph_Active(position) = Val(Access_Form_Weekly_Yearly.Attendance_in.Rows(i).Cells(2).Value)
                Analysis_type(position) = 2
                position = position + 1
            End If
        Next i
        ' The last three characters, "OR" and a space, are dropped. For example, groups 5 and 7
        ' give AND ([group_id]=5 OR [group_id]=7 ). With nothing ticked, flt is left as it was
        ' passed in.
        If Len(flt) > 0 Then
            flt = Left(flt, Len(flt) - 3)
            flt = "AND (" & flt & ")"
        End If

    End Sub

End Module
