' Gives Windows Forms list boxes a small record layer. The ListBuild family wraps a display text
' and one or more hidden values into an item object and adds it to a list. The ListItemD family
' reads one of those values back, from the selected item or from a given index, by casting to the
' same item type, so a builder and its reader must agree on that type. Enter-key helpers add a new
' item with id 0 or replace the selected item in place while keeping its id, and Move_Up,
' Move_Down and Remove_Item reorder or delete items. The Save_Data routines reconcile a list with
' a table: matching rows are updated, rows with no item are deleted, and id-0 items are inserted,
' optionally writing one "☺"-separated line per change to a cloud file, while the ListBox_Build
' routines fill lists back from tables.
Imports TXTextControl
Imports System.IO
Module CommonClass

    ''' <summary>
    ''' Out_position 1 returns Value1 and any other number returns Value2. A pos of -1 means the
    ''' selected item and gives Nothing when nothing is selected, while an explicit pos is passed
    ''' straight to Items, so an index out of range throws. Example: pos -1, SelectedIndex 2 and
    ''' Out_position 3 return Value2 of item 2.
    ''' </summary>
    Public Function ListItemD2(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                If Out_position = 1 Then
                    ListItemD2 = CType(list_box.Items(list_box.SelectedIndex), ItemData5).Value1
                Else
                    ListItemD2 = CType(list_box.Items(list_box.SelectedIndex), ItemData5).Value2
                End If
            Else
                ListItemD2 = Nothing
            End If
        Else
            If Out_position = 1 Then
                ListItemD2 = CType(list_box.Items(pos), ItemData5).Value1
            Else
                ListItemD2 = CType(list_box.Items(pos), ItemData5).Value2
            End If
        End If
    End Function
    ''' <summary>
    ''' Reads the three-value items that ListBuild2 creates when all three values are given. An
    ''' Out_position outside 1 to 3 matches no Case, so the function returns Nothing. The pos rules
    ''' are the same as in ListItemD2.
    ''' </summary>
    Public Function ListItemD3(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                Select Case Out_position
                    Case 1
                        ListItemD3 = CType(list_box.Items(list_box.SelectedIndex), ItemData2).Value1
                    Case 2
                        ListItemD3 = CType(list_box.Items(list_box.SelectedIndex), ItemData2).Value2
                    Case 3
                        ListItemD3 = CType(list_box.Items(list_box.SelectedIndex), ItemData2).Value3
                End Select
            Else
                ListItemD3 = Nothing
            End If
        Else
            Select Case Out_position
                Case 1
                    ListItemD3 = CType(list_box.Items(pos), ItemData2).Value1
                Case 2
                    ListItemD3 = CType(list_box.Items(pos), ItemData2).Value2
                Case 3
                    ListItemD3 = CType(list_box.Items(pos), ItemData2).Value3
            End Select
        End If
    End Function
    ''' <summary>
    ''' Appends a seven-argument item with no reader of its own in this module, so the caller must
    ''' cast the item itself to get the values back.
    ''' </summary>
    Public Sub ListBuild16(ByVal list_box As ListBox, ByVal dt As Object, ByVal vl1 As Object, ByVal vl2 As Object, ByVal vl3 As Object, ByVal vl4 As Object, ByVal vl5 As Object, ByVal vl6 As Object)
        list_box.Items.Add(New ItemData16(dt, vl1, vl2, vl3, vl4, vl5, vl6))
    End Sub
    ''' <summary>
    ''' Reads the items that ListBuild15 creates, which hold three integers. Out_position 1 to 3
    ''' selects Value1 to Value3, and any other number returns Nothing.
    ''' </summary>
    Public Function ListitemD15(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                Select Case Out_position
                    Case 1
                        ListitemD15 = CType(list_box.Items(list_box.SelectedIndex), ItemData6).Value1
                    Case 2
                        ListitemD15 = CType(list_box.Items(list_box.SelectedIndex), ItemData6).Value2
                    Case 3
                        ListitemD15 = CType(list_box.Items(list_box.SelectedIndex), ItemData6).Value3
                End Select
            Else
                ListitemD15 = Nothing
            End If
        Else
            Select Case Out_position
                Case 1
                    ListitemD15 = CType(list_box.Items(pos), ItemData6).Value1
                Case 2
                    ListitemD15 = CType(list_box.Items(pos), ItemData6).Value2
                Case 3
                    ListitemD15 = CType(list_box.Items(pos), ItemData6).Value3
            End Select
        End If
    End Function
    ''' <summary>
    ''' Returns Value1 of an ItemData, the id that the AddEdit helpers set to 0 for new entries and
    ''' that the Save_Data routines match against table ids.
    ''' </summary>
    Public Function ListItemD(ByVal list_box As ListBox, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                ListItemD = CType(list_box.Items(list_box.SelectedIndex), ItemData).Value1
            Else
                ListItemD = Nothing
            End If
        Else
            ListItemD = CType(list_box.Items(pos), ItemData).Value1
        End If
    End Function
    ''' <summary>
    ''' Uses ToString rather than a cast, so it works on any item type, including plain strings
    ''' added by ListBuild or AddEditListboxTab_with_No_Item_data.
    ''' </summary>
    Public Function ListDesc(ByVal list_box As ListBox, Optional ByVal pos As Integer = -1) As String
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                ListDesc = list_box.Items(list_box.SelectedIndex).ToString
            Else
                ListDesc = Nothing
            End If
        Else
            ListDesc = list_box.Items(pos).ToString
        End If
    End Function
    ''' <summary>
    ''' The default of -1 marks "no value", so dt is added bare. This means a real value equal to
    ''' -1, including the numeric string "-1", is also added bare.
    ''' </summary>
    Public Sub ListBuild(ByVal list_box As ListBox, ByVal dt As Object, Optional ByVal vl As Object = -1)
        ' AndAlso stops before the late-bound comparison when vl is not numeric, so a text value
        ' such as "abc" is wrapped instead of raising a conversion error.
        If IsNumeric(vl) AndAlso vl = -1 Then
            list_box.Items.Add(dt)
        Else
            list_box.Items.Add(New ItemData(dt, vl))
        End If
    End Sub
    ''' <summary>
    ''' -7 marks an omitted value, and the first omitted value decides the item type. With no
    ''' values, dt is added bare. With one or two values the item is ItemData5, which stores vl1 and
    ''' vl2. With three values it is ItemData2. Example: ListBuild2(lb, "A", 5) stores vl2 as -7, so
    ''' ListItemD2(lb, 2) later returns -7. Each value is compared with -7 late-bound, so it must
    ''' convert to a number.
    ''' </summary>
    Public Sub ListBuild2(ByVal list_box As ListBox, ByVal dt As Object, Optional ByVal vl1 As Object = -7, Optional ByVal vl2 As Object = -7, Optional ByVal vl3 As Object = -7)
        If vl1 = -7 Then
            list_box.Items.Add(dt)
        ElseIf vl2 = -7 Then
            list_box.Items.Add(New ItemData5(dt, vl1, vl2))
        ElseIf vl3 = -7 Then
            list_box.Items.Add(New ItemData5(dt, vl1, vl2))
        Else
            list_box.Items.Add(New ItemData2(dt, vl1, vl2, vl3))
        End If
    End Sub
    'Smartphone_ItemData2
    Public Sub Smartphone_ListBuild2(ByVal list_box As ListBox, ByVal dt As Object, Optional ByVal vl1 As Object = -7, Optional ByVal vl2 As Object = -7, Optional ByVal vl3 As Object = -7, Optional ByVal vl4 As Object = -7, Optional ByVal vl5 As Object = -7, Optional ByVal vl6 As Object = -7)
        ' Same cascade as ListBuild2. Fewer than three values still produce ItemData5, and once
        ' three are given the six-value item is built, with any of vl4 to vl6 that were omitted
        ' stored as -7.
        If vl1 = -7 Then
            list_box.Items.Add(dt)
        ElseIf vl2 = -7 Then
            list_box.Items.Add(New ItemData5(dt, vl1, vl2))
        ElseIf vl3 = -7 Then
            list_box.Items.Add(New ItemData5(dt, vl1, vl2))
        Else
            list_box.Items.Add(New Smartphone_ItemData2(dt, vl1, vl2, vl3, vl4, vl5, vl6))
        End If
    End Sub
    ''' <summary>
    ''' Builds the same item type that the suburb helpers use, where Value1 is the id, Value2 the
    ''' suburb and Value3 the postcode. ListItemD8 reads it back.
    ''' </summary>
    Public Sub ListBuild8(ByVal list_box As ListBox, ByVal dt As Object, ByVal vl1 As Object, ByVal vl2 As Object, ByVal vl3 As Object)
        list_box.Items.Add(New ItemData4(dt, vl1, vl2, vl3))
    End Sub
    ''' <summary>
    ''' The typed parameters convert the values at the call, so a non-numeric value for vl1 to vl4
    ''' fails here rather than in ListItemD4.
    ''' </summary>
    Public Sub ListBuild4(ByVal list_box As ListBox, ByVal dt As String, ByVal vl1 As Integer, ByVal vl2 As Integer, ByVal vl3 As Integer, ByVal vl4 As Integer)
        list_box.Items.Add(New ItemData7(dt, vl1, vl2, vl3, vl4))
    End Sub
    ''' <summary>
    ''' Reads the ListBuild4 items. Out_position 1 to 4 maps to Value1 to Value4, and anything else
    ''' returns Nothing.
    ''' </summary>
    Public Function ListItemD4(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                Select Case Out_position
                    Case 1
                        ListItemD4 = CType(list_box.Items(list_box.SelectedIndex), ItemData7).Value1
                    Case 2
                        ListItemD4 = CType(list_box.Items(list_box.SelectedIndex), ItemData7).Value2
                    Case 3
                        ListItemD4 = CType(list_box.Items(list_box.SelectedIndex), ItemData7).Value3
                    Case 4
                        ListItemD4 = CType(list_box.Items(list_box.SelectedIndex), ItemData7).Value4
                End Select
            Else
                ListItemD4 = Nothing
            End If
        Else
            Select Case Out_position
                Case 1
                    ListItemD4 = CType(list_box.Items(pos), ItemData7).Value1
                Case 2
                    ListItemD4 = CType(list_box.Items(pos), ItemData7).Value2
                Case 3
                    ListItemD4 = CType(list_box.Items(pos), ItemData7).Value3
                Case 4
                    ListItemD4 = CType(list_box.Items(pos), ItemData7).Value4
            End Select
        End If
    End Function
    ''' <summary>
    ''' Three integer values and two string values, read back by ListItemD5 at positions 1 to 5.
    ''' </summary>
    Public Sub ListBuild5(ByVal list_box As ListBox, ByVal dt As String, ByVal vl1 As Integer, ByVal vl2 As Integer, ByVal vl3 As Integer, ByVal vl4 As String, ByVal vl5 As String)
        list_box.Items.Add(New ItemData8(dt, vl1, vl2, vl3, vl4, vl5))
    End Sub
    ''' <summary>
    ''' All five values are strings, and ListItemD9 reads them back.
    ''' </summary>
    Public Sub ListBuild9(ByVal list_box As ListBox, ByVal dt As String, ByVal vl1 As String, ByVal vl2 As String, ByVal vl3 As String, ByVal vl4 As String, ByVal vl5 As String)
        list_box.Items.Add(New ItemData9(dt, vl1, vl2, vl3, vl4, vl5))
    End Sub
    ''' <summary>
    ''' Reads the ListBuild8 and suburb items. Positions 1, 2 and 3 return the id, the first text
    ''' value and the second text value, and any other position returns Nothing.
    ''' </summary>
    Public Function ListItemD8(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                Select Case Out_position
                    Case 1
                        ListItemD8 = CType(list_box.Items(list_box.SelectedIndex), ItemData4).Value1
                    Case 2
                        ListItemD8 = CType(list_box.Items(list_box.SelectedIndex), ItemData4).Value2
                    Case 3
                        ListItemD8 = CType(list_box.Items(list_box.SelectedIndex), ItemData4).Value3
                End Select
            Else
                ListItemD8 = Nothing
            End If
        Else
            Select Case Out_position
                Case 1
                    ListItemD8 = CType(list_box.Items(pos), ItemData4).Value1
                Case 2
                    ListItemD8 = CType(list_box.Items(pos), ItemData4).Value2
                Case 3
                    ListItemD8 = CType(list_box.Items(pos), ItemData4).Value3

            End Select
        End If
    End Function
    ''' <summary>
    ''' Reads the ListBuild5 items at positions 1 to 5. The selected-item and explicit-index rules
    ''' match the other readers.
    ''' </summary>
    Public Function ListItemD5(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                Select Case Out_position
                    Case 1
                        ListItemD5 = CType(list_box.Items(list_box.SelectedIndex), ItemData8).Value1
                    Case 2
                        ListItemD5 = CType(list_box.Items(list_box.SelectedIndex), ItemData8).Value2
                    Case 3
                        ListItemD5 = CType(list_box.Items(list_box.SelectedIndex), ItemData8).Value3
                    Case 4
                        ListItemD5 = CType(list_box.Items(list_box.SelectedIndex), ItemData8).Value4
                    Case 5
                        ListItemD5 = CType(list_box.Items(list_box.SelectedIndex), ItemData8).Value5
                End Select
            Else
                ListItemD5 = Nothing
            End If
        Else
            Select Case Out_position
                Case 1
                    ListItemD5 = CType(list_box.Items(pos), ItemData8).Value1
                Case 2
                    ListItemD5 = CType(list_box.Items(pos), ItemData8).Value2
                Case 3
                    ListItemD5 = CType(list_box.Items(pos), ItemData8).Value3
                Case 4
                    ListItemD5 = CType(list_box.Items(pos), ItemData8).Value4
                Case 5
                    ListItemD5 = CType(list_box.Items(pos), ItemData8).Value5

            End Select
        End If
    End Function
    ''' <summary>
    ''' Reads the ListBuild9 items at positions 1 to 5. Nothing is returned when no item is selected
    ''' or the position is out of range.
    ''' </summary>
    Public Function ListItemD9(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                Select Case Out_position
                    Case 1
                        ListItemD9 = CType(list_box.Items(list_box.SelectedIndex), ItemData9).Value1
                    Case 2
                        ListItemD9 = CType(list_box.Items(list_box.SelectedIndex), ItemData9).Value2
                    Case 3
                        ListItemD9 = CType(list_box.Items(list_box.SelectedIndex), ItemData9).Value3
                    Case 4
                        ListItemD9 = CType(list_box.Items(list_box.SelectedIndex), ItemData9).Value4
                    Case 5
                        ListItemD9 = CType(list_box.Items(list_box.SelectedIndex), ItemData9).Value5
                End Select
            Else
                ListItemD9 = Nothing
            End If
        Else
            Select Case Out_position
                Case 1
                    ListItemD9 = CType(list_box.Items(pos), ItemData9).Value1
                Case 2
                    ListItemD9 = CType(list_box.Items(pos), ItemData9).Value2
                Case 3
                    ListItemD9 = CType(list_box.Items(pos), ItemData9).Value3
                Case 4
                    ListItemD9 = CType(list_box.Items(pos), ItemData9).Value4
                Case 5
                    ListItemD9 = CType(list_box.Items(pos), ItemData9).Value5

            End Select
        End If
    End Function
    ''' <summary>
    ''' The three values are typed Integer, so they convert when the call is made, and ListitemD15
    ''' reads them back.
    ''' </summary>
    Public Sub ListBuild15(ByVal list_box As ListBox, ByVal dt As Object, ByVal vl1 As Integer, ByVal vl2 As Integer, ByVal vl3 As Integer)
        list_box.Items.Add(New ItemData6(dt, vl1, vl2, vl3))
    End Sub
    ''' <summary>
    ''' Pairs with ListItemD10, which reads the two values back.
    ''' </summary>
    Public Sub ListBuild10(ByVal list_box As ListBox, ByVal dt As Object, ByVal vl1 As Object, ByVal vl2 As Object)
        list_box.Items.Add(New ItemData10(dt, vl1, vl2))
    End Sub

    ''' <summary>
    ''' Pairs with ListItemD11. Position 2 of that reader returns the item's list1 member rather
    ''' than a second value.
    ''' </summary>
    Public Sub ListBuild11(ByVal list_box As ListBox, ByVal dt As Object, ByVal vl1 As Object, ByVal vl2 As Object)
        list_box.Items.Add(New ItemData11(dt, vl1, vl2))
    End Sub
    ''' <summary>
    ''' Out_position 1 or 2 only. Any other number returns Nothing.
    ''' </summary>
    Public Function ListItemD10(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                Select Case Out_position
                    Case 1
                        ListItemD10 = CType(list_box.Items(list_box.SelectedIndex), ItemData10).Value1
                    Case 2
                        ListItemD10 = CType(list_box.Items(list_box.SelectedIndex), ItemData10).Value2

                End Select
            Else
                ListItemD10 = Nothing
            End If
        Else
            Select Case Out_position
                Case 1
                    ListItemD10 = CType(list_box.Items(pos), ItemData10).Value1
                Case 2
                    ListItemD10 = CType(list_box.Items(pos), ItemData10).Value2
            End Select
        End If
    End Function
    ''' <summary>
    ''' Position 2 returns list1 rather than Value2, so the caller gets whatever the item keeps in
    ''' that member.
    ''' </summary>
    Public Function ListItemD11(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                Select Case Out_position
                    Case 1
                        ListItemD11 = CType(list_box.Items(list_box.SelectedIndex), ItemData11).Value1
                    Case 2
                        ListItemD11 = CType(list_box.Items(list_box.SelectedIndex), ItemData11).list1
                End Select
            Else
                ListItemD11 = Nothing
            End If
        Else
            Select Case Out_position
                Case 1
                    ListItemD11 = CType(list_box.Items(pos), ItemData11).Value1
                Case 2
                    ListItemD11 = CType(list_box.Items(pos), ItemData11).list1
            End Select
        End If
    End Function
    ''' <summary>
    ''' Single-value item, read back by ListItemD12.
    ''' </summary>
    Public Sub ListBuild12(ByVal list_box As ListBox, ByVal dt As Object, ByVal vl1 As Object)

        list_box.Items.Add(New ItemData3(dt, vl1))
    End Sub
    ''' <summary>
    ''' Same shape as ListItemD but casts to the single-value type built by ListBuild12, so it
    ''' cannot read items from ListBuild or ListItemD's lists.
    ''' </summary>
    Public Function ListItemD12(ByVal list_box As ListBox, Optional ByVal pos As Integer = -1) As Object

        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                ListItemD12 = CType(list_box.Items(list_box.SelectedIndex), ItemData3).Value1
            Else
                ListItemD12 = Nothing
            End If
        Else
            ListItemD12 = CType(list_box.Items(pos), ItemData3).Value1
        End If
    End Function
    ''' <summary>
    ''' Pairs with ListItemD13, where position 3 returns list1.
    ''' </summary>
    Public Sub ListBuild13(ByVal list_box As ListBox, ByVal dt As Object, ByVal vl1 As Object, ByVal vl2 As Object, ByVal vl3 As Object)
        list_box.Items.Add(New ItemData13(dt, vl1, vl2, vl3))
    End Sub
    ''' <summary>
    ''' Positions 1 and 2 return Value1 and Value2, and position 3 returns list1.
    ''' </summary>
    Public Function ListItemD13(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                Select Case Out_position
                    Case 1
                        ListItemD13 = CType(list_box.Items(list_box.SelectedIndex), ItemData13).Value1
                    Case 2
                        ListItemD13 = CType(list_box.Items(list_box.SelectedIndex), ItemData13).Value2
                    Case 3
                        ListItemD13 = CType(list_box.Items(list_box.SelectedIndex), ItemData13).list1
                End Select
            Else
                ListItemD13 = Nothing
            End If
        Else
            Select Case Out_position
                Case 1
                    ListItemD13 = CType(list_box.Items(pos), ItemData13).Value1
                Case 2
                    ListItemD13 = CType(list_box.Items(pos), ItemData13).Value2
                Case 3
                    ListItemD13 = CType(list_box.Items(pos), ItemData13).list1
            End Select
        End If
    End Function
    ''' <summary>
    ''' Five values, read back by ListItemD14 at positions 1 to 5.
    ''' </summary>
    Public Sub ListBuild14(ByVal list_box As ListBox, ByVal dt As Object, ByVal vl1 As Object, ByVal vl2 As Object, ByVal vl3 As Object, ByVal vl4 As Object, ByVal vl5 As Object)
        list_box.Items.Add(New ItemData14(dt, vl1, vl2, vl3, vl4, vl5))
    End Sub
    ''' <summary>
    ''' Positions 1 to 5 map to Value1 to Value5, and any other number returns Nothing.
    ''' </summary>
    Public Function ListItemD14(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                Select Case Out_position
                    Case 1
                        ListItemD14 = CType(list_box.Items(list_box.SelectedIndex), ItemData14).Value1
                    Case 2
                        ListItemD14 = CType(list_box.Items(list_box.SelectedIndex), ItemData14).Value2
                    Case 3
                        ListItemD14 = CType(list_box.Items(list_box.SelectedIndex), ItemData14).Value3
                    Case 4
                        ListItemD14 = CType(list_box.Items(list_box.SelectedIndex), ItemData14).Value4
                    Case 5
                        ListItemD14 = CType(list_box.Items(list_box.SelectedIndex), ItemData14).Value5
                End Select
            Else
                ListItemD14 = Nothing
            End If
        Else
            Select Case Out_position
                Case 1
                    ListItemD14 = CType(list_box.Items(pos), ItemData14).Value1
                Case 2
                    ListItemD14 = CType(list_box.Items(pos), ItemData14).Value2
                Case 3
                    ListItemD14 = CType(list_box.Items(pos), ItemData14).Value3
                Case 4
                    ListItemD14 = CType(list_box.Items(pos), ItemData14).Value4
                Case 5
                    ListItemD14 = CType(list_box.Items(pos), ItemData14).Value5

            End Select
        End If
    End Function
    ''' <summary>
    ''' list1 is late-bound, so the same code serves plain and checked list boxes. It returns False
    ''' only when nothing is selected, and True otherwise, including when the item is already last
    ''' and only a message is shown.
    ''' </summary>
    Public Function Move_Down(ByVal list1 As Object)
        Dim st, I As Integer
        If list1.SelectedIndex = -1 Then
            MsgBox("Please select an item for moving down", 64, Pc)
            Return False
        End If
        On Error GoTo 10
        ' The inserted copy does not keep the check mark, so the state is read before the move.
        ' Boolean True stores as -1 in the Integer.
        st = list1.GetItemChecked(list1.SelectedIndex)
        I = -1
10:
        If list1.SelectedIndex < list1.Items.Count - 1 Then
            Dim H
            ' Inserting two places on puts the copy just after the next item. Because the insert
            ' lies past the selection, the selected index still points at the original. Example:
            ' with [A,B,C] and B at 1 selected, inserting at 3 gives [A,B,C,B], removing 1 gives
            ' [A,C,B], and H - 1 = 2 selects the moved B.
            H = list1.SelectedIndex + 2
            list1.Items.Insert(H, list1.SelectedItem)
            list1.Items.RemoveAt(list1.SelectedIndex)
            ' Removing the original shifted the copy down one place, hence H - 1.
            list1.SelectedIndex = H - 1
            If I = -1 Then
                ' Names resolve without regard to case, so this late-bound call reaches
                ' SetItemChecked. The stored -1 or 0 converts back to True or False.
                list1.setItemChecked(list1.SelectedIndex, st)
            End If
        Else
            MsgBox("This is the lowest position the item can be placed", 64, Pc)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Mirror of Move_Down for moving toward index 0. It returns False only when nothing is
    ''' selected, and True otherwise.
    ''' </summary>
    Public Function Move_Up(ByVal list1 As Object)
        Dim st, I As Integer
        If list1.SelectedIndex = -1 Then
            MsgBox("Please select an item for moving up", 64, Pc)
            Return False
        End If
        On Error GoTo 10
        st = list1.GetItemChecked(list1.SelectedIndex)
        I = -1
10:
        ' Index 0 cannot move higher, so only a message is shown and the function still returns
        ' True.
        If list1.SelectedIndex > 0 Then
            Dim H
            ' Inserting one place earlier pushes the original to H + 2; removing it there leaves
            ' the copy at H (the selection need not follow the insert, as on Mono). Example: with
            ' item 3 selected, insert at 2, the original moves to 4 and is removed, and the item ends at 2.
            H = list1.SelectedIndex - 1
            list1.Items.Insert(H, list1.SelectedItem)
            list1.Items.RemoveAt(H + 2)
            list1.SelectedIndex = H
            If I = -1 Then
                list1.setItemChecked(list1.SelectedIndex, st)
            End If
        Else
            MsgBox("This is the highest position the item can be placed", 64, Pc)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Enter-key handler for a list paired with a text box. Blank text is ignored. With no
    ''' selection, the trimmed text is appended with id 0, the value the Save_Data routines treat as
    ''' a new row. With a selection, the item's text is replaced in place while its id is kept.
    ''' </summary>
    Public Sub AddEditListboxItem(ByVal list_box As ListBox, ByRef text_box As TextBox, ByRef change As Integer, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If Len(Trim(text_box.Text)) > 0 Then
                ' True stored into the Integer becomes -1, so the flag is nonzero once any add or
                ' edit happens.
                change = True
                If list_box.SelectedIndex = -1 Then
                    list_box.Items.Add(New ItemData(Trim(text_box.Text), 0))
                    text_box.Text = ""
                Else
                    Dim Org_pos As Integer
                    Dim id As Integer
                    ' The replace is done by appending the new item, selecting it, inserting that
                    ' selected item back at the old position and removing the trailing copy.
                    ' Example: with [A,B,C], B selected and "X" typed, the list goes to [A,C],
                    ' then [A,C,X], then [A,X,C,X], and finally [A,X,C].
                    Org_pos = list_box.SelectedIndex
                    id = CType(list_box.Items(list_box.SelectedIndex), ItemData).Value1
                    list_box.Items.RemoveAt(list_box.SelectedIndex)
                    list_box.Items.Add(New ItemData(Trim(text_box.Text), id))
                    list_box.SelectedIndex = list_box.Items.Count - 1
                    list_box.Items.Insert(Org_pos, list_box.SelectedItem)
                    list_box.Items.RemoveAt(list_box.Items.Count - 1)
                    list_box.SelectedIndex = Org_pos
                    ' Clearing the selection after pointing it at the edited item means the next
                    ' Enter appends a new item instead of overwriting this one.
                    list_box.SelectedIndex = -1
                    text_box.Text = ""
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same add and edit steps as AddEditListboxItem, but the changed flag is kept per tab. A
    ''' current_tab of -1 edits the list without marking any tab.
    ''' </summary>
    Public Sub AddEditListboxTab(ByVal list_box As ListBox, ByRef text_box As TextBox, ByRef change() As Integer, ByVal current_tab As Integer, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If Len(Trim(text_box.Text)) > 0 Then
                If current_tab > -1 Then
                    change(current_tab) = True
                End If
                If list_box.SelectedIndex = -1 Then
                    list_box.Items.Add(New ItemData(Trim(text_box.Text), 0))
                    text_box.Text = ""
                Else
                    Dim Org_pos As Integer
                    Dim id As Integer
                    Org_pos = list_box.SelectedIndex
                    id = CType(list_box.Items(list_box.SelectedIndex), ItemData).Value1
                    list_box.Items.RemoveAt(list_box.SelectedIndex)
                    list_box.Items.Add(New ItemData(Trim(text_box.Text), id))
                    list_box.SelectedIndex = list_box.Items.Count - 1
                    list_box.Items.Insert(Org_pos, list_box.SelectedItem)
                    list_box.Items.RemoveAt(list_box.Items.Count - 1)
                    list_box.SelectedIndex = Org_pos
                    list_box.SelectedIndex = -1
                    text_box.Text = ""
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same flow as AddEditListboxTab, but items are plain strings with no id. ListItemD and the
    ''' Save_Data routines, which cast to ItemData, cannot read lists built this way.
    ''' </summary>
    Public Sub AddEditListboxTab_with_No_Item_data(ByVal list_box As ListBox, ByRef text_box As TextBox, ByRef change() As Integer, ByVal current_tab As Integer, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If Len(Trim(text_box.Text)) > 0 Then
                If current_tab > -1 Then
                    change(current_tab) = True
                End If
                If list_box.SelectedIndex = -1 Then
                    list_box.Items.Add(Trim(text_box.Text))
                    text_box.Text = ""
                Else
                    Dim Org_pos As Integer
                    Org_pos = list_box.SelectedIndex
                    list_box.Items.RemoveAt(list_box.SelectedIndex)
                    list_box.Items.Add(Trim(text_box.Text))
                    list_box.SelectedIndex = list_box.Items.Count - 1
                    ' The item appended above is a string, so SelectedItem here is that string and
                    ' is reinserted at the original position.
                    list_box.Items.Insert(Org_pos, list_box.SelectedItem)
                    list_box.Items.RemoveAt(list_box.Items.Count - 1)
                    list_box.SelectedIndex = Org_pos
                    list_box.SelectedIndex = -1
                    text_box.Text = ""
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles two entry boxes: text_box1 is the suburb and Text_box2 the postcode. Escape moves
    ''' focus to the postcode box. Enter acts only when both boxes hold text, and otherwise moves
    ''' focus or explains which box is empty. change(current_tab) is set without a -1 check, so
    ''' current_tab must be a valid index.
    ''' </summary>
    Public Sub AddEditSuburbListbox(ByVal list_box As ListBox, ByRef text_box1 As TextBox, ByRef Text_box2 As TextBox, ByRef change() As Integer, ByVal current_tab As Integer, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Text_box2.Focus()
            e.SuppressKeyPress = True
        End If
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If Len(Trim(text_box1.Text)) = 0 And Len(Trim(Text_box2.Text)) = 0 Then
                Text_box2.Focus()
            ElseIf Len(Trim(text_box1.Text)) = 0 And Len(Trim(Text_box2.Text)) > 0 Then
                MsgBox("Please enter a Suburb / Town name into the entry box before trying to add it to the list", 64, Pc)
            ElseIf Len(Trim(text_box1.Text)) > 0 And Len(Trim(Text_box2.Text)) = 0 Then
                MsgBox("Please enter a PostCode before trying to add it to the list", 64, Pc)
                Text_box2.Focus()
            ElseIf Len(Trim(text_box1.Text)) > 0 Then
                change(current_tab) = True
                Dim Org_pos As Integer
                Dim id As Integer
                Dim des As String
                If list_box.SelectedIndex = -1 Then
                    ' The display text is the postcode, three spaces, then the suburb, the same
                    ' layout that Add_list_Listbox2 builds on load. Example: suburb "Northside"
                    ' and postcode "1234" give "1234   Northside".
                    des = Trim(Text_box2.Text) + "   " + Trim(text_box1.Text)
                    list_box.Items.Add(New ItemData4(des, 0, Trim(text_box1.Text), Trim(Text_box2.Text)))
                    text_box1.Text = ""
                    Text_box2.Text = ""
                    Text_box2.Focus()
                Else
                    ' The edit keeps the original id, so Save_Data_Suburb updates the existing row
                    ' rather than inserting a new one.
                    Org_pos = list_box.SelectedIndex
                    id = CType(list_box.Items(list_box.SelectedIndex), ItemData4).Value1
                    Dim suburb As String
                    Dim Postcode As String
                    suburb = CType(list_box.Items(list_box.SelectedIndex), ItemData4).Value2
                    Postcode = CType(list_box.Items(list_box.SelectedIndex), ItemData4).Value3
                    list_box.Items.RemoveAt(list_box.SelectedIndex)
                    des = Trim(Text_box2.Text) + "   " + Trim(text_box1.Text)
                    ' The item is rebuilt from both boxes, so the stored suburb and postcode both
                    ' take the new text.
                    list_box.Items.Add(New ItemData4(des, id, Trim(text_box1.Text), Trim(Text_box2.Text)))
                    list_box.SelectedIndex = list_box.Items.Count - 1
                    list_box.Items.Insert(Org_pos, list_box.SelectedItem)
                    list_box.Items.RemoveAt(list_box.Items.Count - 1)
                    list_box.SelectedIndex = Org_pos
                    list_box.SelectedIndex = -1
                    text_box1.Text = ""
                    Text_box2.Text = ""
                    Text_box2.Focus()
                End If
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' New items are added checked. Editing rebuilds the item with the same move-through-the-end
    ''' steps as the other helpers and keeps both the id and the check state. change(current_tab)
    ''' has no -1 guard.
    ''' </summary>
    Public Sub AddEditCheckListbox(ByVal list_box As CheckedListBox, ByRef text_box As TextBox, ByRef change() As Integer, ByVal current_tab As Integer, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If Len(Trim(text_box.Text)) > 0 Then
                change(current_tab) = True
                If list_box.SelectedIndex = -1 Then
                    list_box.Items.Add(New ItemData(Trim(text_box.Text), 0), True)
                    text_box.Text = ""
                Else
                    Dim Org_pos As Integer
                    Dim id As Integer
                    Dim checked As Integer
                    Org_pos = list_box.SelectedIndex
                    id = CType(list_box.Items(list_box.SelectedIndex), ItemData).Value1
                    ' The CheckState value (0 unchecked, 1 checked, 2 indeterminate) is stored as
                    ' an Integer so it can be put back on the rebuilt item.
                    checked = list_box.GetItemCheckState(list_box.SelectedIndex)
                    list_box.Items.RemoveAt(list_box.SelectedIndex)
                    list_box.Items.Add(New ItemData(Trim(text_box.Text), id))
                    list_box.SelectedIndex = list_box.Items.Count - 1
                    list_box.Items.Insert(Org_pos, list_box.SelectedItem)
                    ' Set right after the insert because the reinserted item arrives unchecked.
                    ' Removing the trailing copy afterwards does not shift Org_pos, since that
                    ' copy lies after it.
                    list_box.SetItemCheckState(Org_pos, checked)
                    list_box.Items.RemoveAt(list_box.Items.Count - 1)
                    list_box.SelectedIndex = Org_pos
                    list_box.SelectedIndex = -1
                    text_box.Text = ""
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reconciles a list of ItemData with table Table_Pos in two passes. First, every row whose id
    ''' equals an item's Value1 gets that item's text and its 1-based position, and every row with
    ''' no matching item is deleted. Then every item whose id is 0 is inserted as a new row, and
    ''' SaveME writes the table. When Cloud_Active is -1, each change also writes one line to
    ''' Cloud_Writer.
    ''' </summary>
    Public Sub Save_Data_Normal_listbox(ByVal list_box As ListBox, ByVal Table_Pos As Integer, ByVal Item_ID As String, ByVal Item_Description As String, ByVal Item_Position As String, ByVal Unique_id As Integer, ByVal Cloud_Writer As StreamWriter)
        Dim cnt As Integer
        Dim des As String
        For a = 0 To MaxRowME(Table_Pos)
            cnt = 0
            For b = 0 To list_box.Items.Count - 1
                ' Late-bound comparison of the item id with the row id. Exit For takes the first
                ' item that matches, so with duplicate ids only the first item's text and position
                ' are saved.
                If CType(list_box.Items(b), ItemData).Value1 = ViewME(Item_ID, a, Table_Pos) Then
                    des = list_box.Items(b).ToString
                    EditME(Item_Description, a, des, Table_Pos)
                    ' Positions are 1-based, so the item at index b is stored as b + 1. Example:
                    ' the third item gets 3.
                    EditME(Item_Position, a, b + 1, Table_Pos)
                    'cloud Section
                    If Cloud_Active = -1 Then
                        ' Update line: "1", table, id, text and position. Example: table 4, id 17,
                        ' text "Red" at index 1 gives "1☺4☺17☺Red☺2".
                        Cloud_Data = "1☺" + CStr(Table_Pos) + "☺" & ViewME(Item_ID, a, Table_Pos) & "☺" & des & "☺" & (b + 1)
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If
                    'cloud Section
                    cnt = -1
                    Exit For
                End If
            Next b
            If cnt = 0 Then
                If Cloud_Active = -1 Then
                    ' Delete line: "2", table and id. It is written before DeleteRowME, while the
                    ' row's id can still be read.
                    Cloud_Data = "2☺" + CStr(Table_Pos) + "☺" & ViewME(Item_ID, a, Table_Pos)
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If
                DeleteRowME(a, Table_Pos)
            End If
        Next a
        For a = 0 To list_box.Items.Count - 1
            Dim id As Integer
            ' Id 0 is the mark that the AddEdit helpers and Add_list_Listbox give entries not yet
            ' saved. Items that already have an id were handled in the first pass.
            If CType(list_box.Items(a), ItemData).Value1 = 0 Then
                ' When get_unique_id does not return True, the item is skipped and no row or cloud
                ' line is written for it.
                If get_unique_id(id, Unique_id) = True Then
                    AddRowME(Table_Pos)
                    des = list_box.Items(a).ToString
                    RowDataME(Item_Description, des)
                    RowDataME(Item_Position, a + 1)
                    RowDataME(Item_ID, id)
                    UpdateRowME()
                    If Cloud_Active = -1 Then
                        ' Insert line: "3", table, new id, text, position and Unique_id.
                        Cloud_Data = "3☺" + CStr(Table_Pos) + "☺" + CStr(id) + "☺" + des + "☺" + CStr(a + 1) + "☺" + CStr(Unique_id)
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If
                End If
            End If
        Next a
        SaveME(Table_Pos)
    End Sub
    ''' <summary>
    ''' Same two-pass reconcile as Save_Data_Normal_listbox, with the check state stored in column
    ''' checked_id. A checked item is saved as 0 and an unchecked item as 1, the encoding that
    ''' Add_list_CheckListbox reads back, and the same 0 or 1 is added at the end of update and
    ''' insert cloud lines.
    ''' </summary>
    Public Sub Save_Data_Check_listbox(ByVal list_box As CheckedListBox, ByVal Table_Pos As Integer, ByVal Item_ID As String, ByVal Item_Description As String, ByVal Item_Position As String, ByVal checked_id As String, ByVal Unique_id As Integer, ByVal Cloud_Writer As StreamWriter)
        Dim cnt, chk As Integer
        Dim des As String
        For a = 0 To MaxRowME(Table_Pos)
            cnt = 0
            For b = 0 To list_box.Items.Count - 1
                If CType(list_box.Items(b), ItemData).Value1 = ViewME(Item_ID, a, Table_Pos) Then
                    des = list_box.Items(b).ToString
                    EditME(Item_Description, a, des, Table_Pos)
                    EditME(Item_Position, a, b + 1, Table_Pos)
                    If list_box.GetItemChecked(b) = True Then
                        chk = 0
                        ' Checked is 0 here, not 1. Reversing this breaks the match with
                        ' Add_list_CheckListbox, so every item would reload with the opposite
                        ' check state.
                        EditME(checked_id, a, CType(0, Object), Table_Pos)
                    Else
                        chk = 1
                        EditME(checked_id, a, CType(1, Object), Table_Pos)
                    End If
                    If Cloud_Active = -1 Then
                        Cloud_Data = "1☺" + CStr(Table_Pos) + "☺" & ViewME(Item_ID, a, Table_Pos) & "☺" & des & "☺" & (b + 1) & "☺" & chk
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If
                    cnt = -1
                    Exit For
                End If
            Next b
            If cnt = 0 Then
                If Cloud_Active = -1 Then
                    Cloud_Data = "2☺" + CStr(Table_Pos) + "☺" & ViewME(Item_ID, a, Table_Pos)
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If
                DeleteRowME(a, Table_Pos)
            End If
        Next a
        For a = 0 To list_box.Items.Count - 1
            Dim id As Integer
            If CType(list_box.Items(a), ItemData).Value1 = 0 Then
                If get_unique_id(id, Unique_id) = True Then
                    AddRowME(Table_Pos)
                    des = list_box.Items(a).ToString
                    RowDataME(Item_Description, des)
                    RowDataME(Item_Position, (a + 1))
                    RowDataME(Item_ID, id)
                    If list_box.GetItemChecked(a) = True Then
                        chk = 0
                        RowDataME(checked_id, CInt(0))
                    Else
                        chk = 1
                        RowDataME(checked_id, CInt(1))
                    End If
                    UpdateRowME()
                    If Cloud_Active = -1 Then
                        Cloud_Data = "3☺" + CStr(Table_Pos) + "☺" + CStr(id) + "☺" + des + "☺" + CStr(a + 1) + "☺" + CStr(Unique_id) + "☺" + CStr(chk)
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If
                End If
            End If
        Next a
        SaveME(Table_Pos)
    End Sub
    ''' <summary>
    ''' Two-pass reconcile for suburb items. Value2 (suburb) goes to Item_Description and Value3
    ''' (postcode) to Item_Description2. The combined display text is not saved and is rebuilt by
    ''' Add_list_Listbox2 when the list is loaded.
    ''' </summary>
    Public Sub Save_Data_Suburb(ByVal list_box As ListBox, ByVal Table_Pos As Integer, ByVal Item_ID As String, ByVal Item_Description As String, ByVal Item_Position As String, ByVal Item_Description2 As String, ByVal Unique_id As Integer, ByVal Cloud_Writer As StreamWriter)
        Dim cnt As Integer
        Dim des As String
        Dim sub1 As String
        For a = 0 To MaxRowME(Table_Pos)
            cnt = 0
            For b = 0 To list_box.Items.Count - 1
                If CType(list_box.Items(b), ItemData4).Value1 = ViewME(Item_ID, a, Table_Pos) Then
                    des = CType(list_box.Items(b), ItemData4).Value2
                    sub1 = CType(list_box.Items(b), ItemData4).Value3
                    EditME(Item_Description, a, des, Table_Pos)
                    EditME(Item_Position, a, b + 1, Table_Pos)
                    EditME(Item_Description2, a, sub1, Table_Pos)
                    If Cloud_Active = -1 Then
                        ' Update line: "1", table, id, suburb, position and postcode.
                        Cloud_Data = "1☺" + CStr(Table_Pos) + "☺" & ViewME(Item_ID, a, Table_Pos) & "☺" & des & "☺" & (b + 1) & "☺" & sub1
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If
                    cnt = -1
                    Exit For
                End If
            Next b
            If cnt = 0 Then
                If Cloud_Active = -1 Then
                    Cloud_Data = "2☺" + CStr(Table_Pos) + "☺" & ViewME(Item_ID, a, Table_Pos)
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If
                DeleteRowME(a, Table_Pos)
            End If
        Next a
        For a = 0 To list_box.Items.Count - 1
            Dim id As Integer
            If CType(list_box.Items(a), ItemData4).Value1 = 0 Then
                If get_unique_id(id, Unique_id) = True Then
                    AddRowME(Table_Pos)
                    des = CType(list_box.Items(a), ItemData4).Value2
                    sub1 = CType(list_box.Items(a), ItemData4).Value3
                    RowDataME(Item_Description, des)
                    RowDataME(Item_Position, (a + 1))
                    RowDataME(Item_Description2, sub1)
                    RowDataME(Item_ID, id)
                    UpdateRowME()
                    If Cloud_Active = -1 Then
                        ' Insert line: "3", table, new id, suburb, position, Unique_id and
                        ' postcode. Unlike the update line, the postcode comes after Unique_id
                        ' here.
                        Cloud_Data = "3☺" + CStr(Table_Pos) + "☺" + CStr(id) + "☺" + des + "☺" + CStr(a + 1) + "☺" + CStr(Unique_id) + "☺" + sub1
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If
                End If
            End If
        Next a
        SaveME(Table_Pos)
    End Sub
    ''' <summary>
    ''' Returns False when evaluation is set, the list is empty, nothing is selected or the user
    ''' answers No, and True after a removal. On Error Resume Next skips any statement that raises,
    ''' so a failure partway does not stop the function.
    ''' </summary>
    Public Function Remove_Item(ByVal list_box As ListBox, ByRef text_box As TextBox, Optional ByVal mess As String = "")
        Dim reply As Integer
        On Error Resume Next
        If evaluation = True Then
            reply = MsgBox("Unable to use 'Delete' while this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " + Pc, 64, Pc)
            Return False
        ElseIf list_box.Items.Count = 0 Then
            MsgBox("Unable to remove any items until you add an item to the list first", 64, Pc)
            Return False
        ElseIf list_box.SelectedIndex = -1 Then
            MsgBox("Please select which item you wish to remove", 64, Pc)
            Return False
        End If
        If Len(mess) > 0 Then
            ' 4 adds Yes and No buttons, so reply can be compared with vbNo. A non-empty mess
            ' replaces the default question.
            reply = MsgBox(mess, 16 + 32 + 4, Pc)
        Else
            reply = MsgBox("Please confirm that you wish to remove the selected item.", 16 + 32 + 4, Pc)
        End If
        If reply = vbNo Then
            Return False
        End If
        Dim sel As Integer
        sel = list_box.SelectedIndex()
        list_box.Items.RemoveAt(list_box.SelectedIndex)
        ' Selects the item just above the removed one. Example: removing index 3 selects 2, and
        ' removing index 0 turns sel into 1 and selects the new item at index 0.
        If list_box.Items.Count > 0 Then
            If sel = 0 Then
                sel = 1
            End If
            list_box.SelectedIndex = sel - 1
        Else
            ' An empty list leaves nothing to show, so the paired text box is cleared.
            text_box.Text = ""
        End If
        Return True
    End Function
    ''' <summary>
    ''' With pos -1 only the selected item is removed, and nothing happens when there is no
    ''' selection. An explicit pos is removed without a range check.
    ''' </summary>
    Public Sub ListRemove(ByVal list_box As ListBox, Optional ByVal pos As Integer = -1)
        If pos = -1 Then
            pos = list_box.SelectedIndex()
            If pos > -1 Then
                list_box.Items.RemoveAt(pos)
            End If
        Else
            list_box.Items.RemoveAt(pos)
        End If
    End Sub
    ''' <summary>
    ''' Loads every table in tbl and appends one item per row to the matching list box. All the
    ''' arrays are parallel and indexed by table position. Column_Data_Control picks the form: 0
    ''' gives a text and id item, 1 a checked item whose check value comes from item2, and 2 a
    ''' suburb item built from item1 and item2. The lists are not cleared first.
    ''' </summary>
    Public Sub ListBox_BuildME(ByVal tbl() As String, ByVal listBox_Add() As ListBox, ByVal Column_Data_item1() As String, ByVal Column_Data_item2() As String, ByVal Column_Data_id() As String, ByVal Column_Data_Control() As Integer)
        OpenME(tbl)
        For B = 0 To UBound(tbl)
            For A = 0 To MaxRowME(B)
                ' A control value other than 0, 1 or 2 matches no Case, so that table's rows add
                ' nothing.
                Select Case Column_Data_Control(B)
                    Case 0
                        Add_list_Listbox(listBox_Add(B), ViewME(Column_Data_item1(B), A, B), ViewME(Column_Data_id(B), A, B))
                    Case 1
                        Add_list_CheckListbox(listBox_Add(B), ViewME(Column_Data_item1(B), A, B), ViewME(Column_Data_id(B), A, B), ViewME(Column_Data_item2(B), A, B))
                    Case 2
                        Add_list_Listbox2(listBox_Add(B), ViewME(Column_Data_item1(B), A, B), ViewME(Column_Data_item2(B), A, B), ViewME(Column_Data_id(B), A, B))
                End Select
            Next A
        Next B
    End Sub
    ''' <summary>
    ''' Same mapping as ListBox_BuildME, but reads rows through OpenMV, Mulitple_View_Row and Mrow
    ''' instead of row indexes.
    ''' </summary>
    Public Sub ListBox_BuildMV(ByVal tbl() As String, ByVal listBox_Add() As ListBox, ByVal Column_Data_item1() As String, ByVal Column_Data_item2() As String, ByVal Column_Data_id() As String, ByVal Column_Data_Control() As Integer)
        OpenMV(tbl)
        For A = 0 To UBound(tbl)
            For Each row As DataRow In Mulitple_View_Row(CInt(A), "")
                Select Case Column_Data_Control(CInt(A))
                    Case 0
                        Add_list_Listbox(listBox_Add(A), Mrow(row, Column_Data_item1(A)), Mrow(row, Column_Data_id(A)))
                    Case 1
                        Add_list_CheckListbox(listBox_Add(A), Mrow(row, Column_Data_item1(A)), Mrow(row, Column_Data_id(A)), Mrow(row, Column_Data_item2(A)))
                    Case 2
                        Add_list_Listbox2(listBox_Add(A), Mrow(row, Column_Data_item1(A)), Mrow(row, Column_Data_item2(A)), Mrow(row, Column_Data_id(A)))
                End Select
            Next row
        Next A
    End Sub
    ''' <summary>
    ''' Reloads one table into one list. The list is cleared first, so calling it again replaces the
    ''' contents rather than duplicating them.
    ''' </summary>
    Public Sub ListBox_Reload_BuildME(ByVal tbl As String, ByVal table_id As Integer, ByVal listBox_Add As ListBox, ByVal Column_Data_item1 As String, ByVal Column_Data_item2 As String, ByVal Column_Data_id As String, ByVal Column_Data_Control As Integer)
        OpenME_Specific(tbl, table_id, 0)
        listBox_Add.Items.Clear()
        For A = 0 To MaxRowME(table_id)
            Select Case Column_Data_Control
                Case 0
                    Add_list_Listbox(listBox_Add, ViewME(Column_Data_item1, A, table_id), ViewME(Column_Data_id, A, table_id))
                Case 1
                    Add_list_CheckListbox(listBox_Add, ViewME(Column_Data_item1, A, table_id), ViewME(Column_Data_id, A, table_id), ViewME(Column_Data_item2, A, table_id))
                Case 2
                    Add_list_Listbox2(listBox_Add, ViewME(Column_Data_item1, A, table_id), ViewME(Column_Data_item2, A, table_id), ViewME(Column_Data_id, A, table_id))
            End Select
        Next A
    End Sub
    ''' <summary>
    ''' A check value of 0 means checked and any other value unchecked, the reverse of
    ''' Save_Data_Check_listbox's encoding. Example: a stored 1 loads unchecked.
    ''' </summary>
    Public Sub Add_list_CheckListbox(ByVal list_box As CheckedListBox, ByVal item_d As String, ByVal item_id As Integer, ByVal checked_value As Integer)
        Dim chk As Boolean

        If checked_value = 0 Then
            chk = True
        Else
            chk = False
        End If
        list_box.Items.Add(New ItemData(item_d, item_id), chk)
    End Sub
    Public Sub Add_list_Listbox(ByVal list_box As ListBox, ByVal item_d As String, ByVal item_id As Integer)

        list_box.Items.Add(New ItemData(item_d, item_id))
    End Sub
    ''' <summary>
    ''' Builds the same display text as AddEditSuburbListbox, item_d2 first and then item_d1 after
    ''' three spaces, with item_d1 as Value2 and item_d2 as Value3, so saved rows reload in the
    ''' layout the editor produces.
    ''' </summary>
    Public Sub Add_list_Listbox2(ByVal list_box As ListBox, ByVal item_d1 As String, ByVal item_d2 As String, ByVal item_id As Integer)
        Dim des As String
        des = item_d2 + "   " + item_d1
        list_box.Items.Add(New ItemData4(des, item_id, item_d1, item_d2))
    End Sub
    ''' <summary>
    ''' Replaces only Value3 of the selected item with dt and keeps its text, first two values and
    ''' position, using the append, insert and remove-trailing-copy steps. Unlike the AddEdit
    ''' helpers, the item stays selected. Nothing happens when there is no selection, and Value1 and
    ''' Value2 must convert to Integer.
    ''' </summary>
    Public Sub ListBoxReplaceItemData(ByVal list_box As ListBox, ByVal dt As String)
        Dim Org_pos As Integer
        Dim des As String
        Dim id1 As Integer
        Dim id2 As Integer
        Org_pos = list_box.SelectedIndex
        If Org_pos > -1 Then
            des = list_box.Items(Org_pos).ToString()
            id1 = CType(list_box.Items(Org_pos), ItemData2).Value1
            id2 = CType(list_box.Items(Org_pos), ItemData2).Value2
            list_box.Items.RemoveAt(Org_pos)
            list_box.Items.Add(New ItemData2(des, id1, id2, dt))
            list_box.SelectedIndex = list_box.Items.Count - 1
            list_box.Items.Insert(Org_pos, list_box.SelectedItem)
            list_box.Items.RemoveAt(list_box.Items.Count - 1)
            list_box.SelectedIndex = Org_pos
        End If
    End Sub
    ''' <summary>
    ''' Single-table version of the reconcile, working on the current table through the SE helpers.
    ''' With Cloud_Mode 1, cloud lines are appended to the file returned by
    ''' Cloud_File_Finance_Setup. Update and delete lines carry the row's Finance_project_Id rather
    ''' than Item_ID. With -1 no file is opened.
    ''' </summary>
    Public Sub Save_Data_Normal_listbox_Single_file(ByVal list_box As ListBox, ByVal Table_To_Open As String, ByVal Item_ID As String, ByVal Item_Description As String, ByVal Item_Position As String, ByVal Unique_id As Integer, Optional ByVal Cloud_Mode As Integer = -1)
        Try
            Dim Cloud_Writer As StreamWriter = Nothing
            Dim Cloud_File = ""
            Dim table_id As Integer
            Select Case Cloud_Mode
                Case -1
                Case 1
                    Cloud_File = Cloud_File_Finance_Setup()
                    ' True opens the file for appending, so lines from earlier saves stay in it.
                    Cloud_Writer = New StreamWriter(Cloud_File, True)
            End Select
            Dim cnt As Integer
            Dim rec As Integer
            Dim des As String
            Dim a As Integer
            Dim rcd As Integer
            OpenSE(Table_To_Open)
            For rec = 0 To MaxRowSE
                cnt = 0
                a = 0
                Try
                    ' Reads item 0 first. When the list is empty this throws, the inner Catch
                    ' swallows it, cnt stays 0 and the row is deleted, so saving an empty list
                    ' removes every row. An empty first item also skips matching and deletes the
                    ' row.
                    If Len(list_box.Items(a).ToString) > 0 Then
                        For a = 0 To list_box.Items.Count - 1
                            'modify existing record if needed
                            If CType(list_box.Items(a), ItemData).Value1 = ViewSE(Item_ID, rec) Then
                                des = list_box.Items(a).ToString
                                EditSE(Item_Description, rec, des)
                                EditSE(Item_Position, rec, CType(a + 1, Object))
                                Select Case Cloud_Mode
                                    Case -1
                                    Case 1
                                        Cloud_Data = "1☺" & ViewSE("Finance_project_Id", rec) & "☺" & des & "☺" & (a + 1)
                                        Cloud_Writer.WriteLine(Cloud_Data)
                                End Select
                                cnt = -1
                                Exit For
                            End If
                        Next a
                    End If
                Catch ex As Exception
                End Try
                ' rcd is declared in this method and is not assigned before this test.
                If cnt = 0 And rcd = 0 Then
                    Select Case Cloud_Mode
                        Case -1
                        Case 1
                            Cloud_Data = "2☺" & ViewSE("Finance_project_Id", rec)
                            Cloud_Writer.WriteLine(Cloud_Data)
                    End Select
                    DeleteRowSE(rec)
                End If
            Next rec
            'Add new records if required
            For a = 0 To list_box.Items.Count - 1
                ' Items with empty text are not inserted.
                If Len(list_box.Items(a).ToString) > 0 Then
                    If CType(list_box.Items(a), ItemData).Value1 = 0 Then
                        ' The new id goes into table_id, and the insert line in the cloud file
                        ' carries it.
                        If get_unique_id(table_id, Unique_id) = True Then
                            des = list_box.Items(a).ToString
                            AddRowSE()
                            RowDataSE(Item_Description, des)
                            RowDataSE(Item_Position, CInt(a + 1))
                            RowDataSE(Item_ID, CInt(table_id))
                            UpdateRowSE()
                            Select Case Cloud_Mode
                                Case -1
                                Case 1
                                    Cloud_Data = "3☺" + CStr(table_id) + "☺" + CStr(des) + "☺" + CStr(a + 1)
                                    Cloud_Writer.WriteLine(Cloud_Data)
                            End Select
                        End If
                    End If
                End If
            Next a
            ' Both passes run before SaveSE, so rows edited, deleted or added in memory are only
            ' written here.
            SaveSE()
            ' Closes the writer only when a cloud mode was chosen. A file left with zero bytes is
            ' deleted, so a save with no changes leaves no cloud file behind.
            If Cloud_Mode > -1 Then
                Try
                    Cloud_Writer.Close()
                    Cloud_Writer.Dispose()
                    If My.Computer.FileSystem.GetFileInfo(Cloud_File).Length = 0 Then
                        File.Delete(Cloud_File)
                    End If
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            ' Any exception before SaveSE lands here and is reported with this context, and SaveSE
            ' is not called.
            Dim hint = ""
            err("Saving Listbox Data", ex, hint, 0)
        End Try
    End Sub
End Module
