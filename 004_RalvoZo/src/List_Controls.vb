''' <summary>
''' Fills ComboBox and ListBox controls with items that carry hidden values beside their displayed
''' text, and reads those values back. The build routines add either plain objects or wrappers:
''' Common_All.ItemData for one value, ItemData9 for one string value and ItemData2 for nine string
''' values. The value readers cast back to the matching wrapper, so an item must be read with the
''' reader for the type it was added as. Most readers take either a position or -1 for the current
''' selection, and with no selection they return Nothing.
''' </summary>
Module List_Controls

    ''' <summary>
    ''' The default vl of -1 means no value, so dt is added as is and a later ComboItemD read fails
    ''' its cast; a real value of -1 cannot be stored this way.
    ''' </summary>
    Public Sub ComboBuild(ByVal Combo_box As ComboBox, ByVal dt As Object, Optional ByVal vl As Object = -1)
        If vl = -1 Then
            Combo_box.Items.Add(dt)
        Else
            Combo_box.Items.Add(New Common_All.ItemData(CStr(dt), vl))
        End If
    End Sub

    Public Function ComboItemD(ByVal Combo_box As ComboBox, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If Combo_box.SelectedIndex > -1 Then
                ComboItemD = (DirectCast(Combo_box.Items(Combo_box.SelectedIndex), Common_All.ItemData)).Value1
            Else
                ComboItemD = Nothing
            End If

        Else
            ' An explicit pos is not range-checked, so an index outside the list throws.
            ComboItemD = (DirectCast(Combo_box.Items(pos), Common_All.ItemData)).Value1
        End If
    End Function

    Public Sub ListBuild(ByVal list_box As ListBox, ByVal dt As Object, Optional ByVal vl As Object = -1)
        ' IsNumeric guards the comparison, so a non-numeric vl such as a text key is wrapped
        ' instead of being compared with -1.
        If IsNumeric(vl) AndAlso vl = -1 Then
            list_box.Items.Add(dt)
        Else
            list_box.Items.Add(New Common_All.ItemData(CStr(dt), vl))
        End If
    End Sub

    Public Function ListDesc(ByVal list_box As ListBox, Optional ByVal pos As Integer = -1) As String
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                ' Returns the item's ToString, which for ItemData9 and ItemData2 is the
                ' description text, not a value.
                ListDesc = list_box.Items(list_box.SelectedIndex).ToString
            Else
                ListDesc = Nothing
            End If

        Else
            ListDesc = list_box.Items(pos).ToString
        End If
    End Function

    Public Function ListItemD(ByVal list_box As ListBox, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                ' Nothing comes back when no item is selected, so callers must check for it before
                ' converting the result.
                ListItemD = (DirectCast(list_box.Items(list_box.SelectedIndex), Common_All.ItemData)).Value1
            Else
                ListItemD = Nothing
            End If

        Else
            ListItemD = (DirectCast(list_box.Items(pos), Common_All.ItemData)).Value1
        End If
    End Function
    Public Sub ComboBuild9(ByVal list_box As ComboBox, ByVal dt As String, ByVal vl1 As String)
        list_box.Items.Add(New ItemData9(dt, vl1))
    End Sub
    Public Sub ListBuild9(ByVal list_box As ListBox, ByVal dt As String, ByVal vl1 As String)
        list_box.Items.Add(New ItemData9(dt, vl1))
    End Sub
    ''' <summary>
    ''' Pairs display text with one string value. List controls show an item's ToString, so
    ''' Description is what the user sees and Value1 stays hidden.
    ''' </summary>
    Public Class ItemData9
        Public Value1 As String
        Public Description As String


        Public Sub New(ByVal NewItem As String,
            ByVal First_String As String)
            Value1 = First_String
            Description = NewItem
        End Sub

        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class
    ''' <summary>
    ''' There is no -1 case here: pos is required and must be a valid index.
    ''' </summary>
    Public Function ComboItemD9(ByVal list_box As ComboBox, ByVal pos As Integer) As Object
        ComboItemD9 = (DirectCast(list_box.Items(pos), ItemData9)).Value1
    End Function
    Public Function ListItemD9(ByVal list_box As ListBox, ByVal pos As Integer) As Object
        ListItemD9 = (DirectCast(list_box.Items(pos), ItemData9)).Value1
    End Function
    ''' <summary>
    ''' Nine values travel with each item and are read back one at a time through ListItemD8.
    ''' </summary>
    Public Sub ListBuild8(ByVal list_box As ListBox, ByVal dt As Object, ByVal vl1 As String, ByVal vl2 As String, ByVal vl3 As String, ByVal vl4 As String, ByVal vl5 As String, ByVal vl6 As String, ByVal vl7 As String, ByVal vl8 As String, ByVal vl9 As String)
        list_box.Items.Add(New ItemData2(CStr(dt), vl1, vl2, vl3, vl4, vl5, vl6, vl7, vl8, vl9))
    End Sub

    ''' <summary>
    ''' Holds nine string values beside the display text; the constructor takes the text first, then
    ''' the values in order 1 to 9.
    ''' </summary>
    Public Class ItemData2
        Public Value1 As String
        Public Value2 As String
        Public Value3 As String
        Public Value4 As String
        Public Value5 As String
        Public Value6 As String
        Public Value7 As String
        Public Value8 As String
        Public Value9 As String
        Public Description As String


        Public Sub New(ByVal NewItem As String,
            ByVal First_value As String,
            ByVal Second_value As String,
            ByVal third_value As String,
            ByVal forth_value As String,
            ByVal fifth_value As String,
            ByVal sixth_value As String,
            ByVal seventh_value As String,
            ByVal eight_value As String,
            ByVal ninth_value As String)
            Value1 = First_value
            Value2 = Second_value
            Value3 = third_value
            Value4 = forth_value
            Value5 = fifth_value
            Value6 = sixth_value
            Value7 = seventh_value
            Value8 = eight_value
            Value9 = ninth_value
            Description = NewItem

        End Sub
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class
    Public Function ListItemD8(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then

            If list_box.SelectedIndex > -1 Then

                ' Out_position picks the field, so 3 returns Value3 of the selected item. A number
                ' outside 1 to 9 matches no case, and the function returns Nothing.
                Select Case Out_position
                    Case 1
                        ListItemD8 = (DirectCast(list_box.Items(list_box.SelectedIndex), ItemData2)).Value1
                    Case 2
                        ListItemD8 = (DirectCast(list_box.Items(list_box.SelectedIndex), ItemData2)).Value2
                    Case 3
                        ListItemD8 = (DirectCast(list_box.Items(list_box.SelectedIndex), ItemData2)).Value3
                    Case 4
                        ListItemD8 = (DirectCast(list_box.Items(list_box.SelectedIndex), ItemData2)).Value4
                    Case 5
                        ListItemD8 = (DirectCast(list_box.Items(list_box.SelectedIndex), ItemData2)).Value5
                    Case 6
                        ListItemD8 = (DirectCast(list_box.Items(list_box.SelectedIndex), ItemData2)).Value6
                    Case 7
                        ListItemD8 = (DirectCast(list_box.Items(list_box.SelectedIndex), ItemData2)).Value7
                    Case 8
                        ListItemD8 = (DirectCast(list_box.Items(list_box.SelectedIndex), ItemData2)).Value8
                    Case 9
                        ListItemD8 = (DirectCast(list_box.Items(list_box.SelectedIndex), ItemData2)).Value9
                End Select

            Else

                ListItemD8 = Nothing

            End If

        Else
            ' The same field choice applies to an explicit pos, which is not range-checked.
            Select Case Out_position
                Case 1
                    ListItemD8 = (DirectCast(list_box.Items(pos), ItemData2)).Value1
                Case 2
                    ListItemD8 = (DirectCast(list_box.Items(pos), ItemData2)).Value2
                Case 3
                    ListItemD8 = (DirectCast(list_box.Items(pos), ItemData2)).Value3
                Case 4
                    ListItemD8 = (DirectCast(list_box.Items(pos), ItemData2)).Value4
                Case 5
                    ListItemD8 = (DirectCast(list_box.Items(pos), ItemData2)).Value5
                Case 6
                    ListItemD8 = (DirectCast(list_box.Items(pos), ItemData2)).Value6
                Case 7
                    ListItemD8 = (DirectCast(list_box.Items(pos), ItemData2)).Value7
                Case 8
                    ListItemD8 = (DirectCast(list_box.Items(pos), ItemData2)).Value8
                Case 9
                    ListItemD8 = (DirectCast(list_box.Items(pos), ItemData2)).Value9
            End Select
        End If
    End Function

End Module
