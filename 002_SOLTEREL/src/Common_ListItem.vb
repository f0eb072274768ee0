''' <summary>
''' Defines small holder classes that pair display text with one or more Integer or String values,
''' so list and grid controls can show the text while code reads the values back. Every class
''' returns its Description from ToString, which is the text those controls display. Constructors
''' take some values as Object and rely on VB's implicit conversion into the typed fields. Reader
''' routines fetch an item by list position, or by the selected index when pos is -1, DirectCast it
''' to the expected class and hand back one field by return value or ByRef argument.
''' Library_Setup_ItemData and its three loaders keep a library project's asset and category items
''' and restore them into another ListBox.
''' </summary>
Module Common_ListItem

    ''' <summary>
    ''' Pairs a text with one Integer; GridBuild stores it in grid cells and GridItemD reads Value1
    ''' back. First_Integer is Object and is converted on assignment, so "12" becomes 12, while text
    ''' that is not a number throws.
    ''' </summary>
    Public Class ItemData
        Public Value1 As Integer
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Object)
            Value1 = First_Integer
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    ''' <summary>
    ''' Text plus two Integers and one String, in constructor order. The two Object arguments are
    ''' converted to Integer as in ItemData.
    ''' </summary>
    Public Class ItemData2
        Public Value1 As Integer
        Public Value2 As Integer
        Public Value3 As String
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Object, ByVal Second_Integer As Object, ByVal First_String As String)
            Value1 = First_Integer
            Value2 = Second_Integer
            Value3 = First_String
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    ''' <summary>
    ''' Same shape as ItemData, but Value1 is a String, so the Object argument is turned into text,
    ''' e.g. 7 becomes "7".
    ''' </summary>
    Public Class ItemData3
        Public Value1 As String
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_string As Object)
            Value1 = First_string
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    ''' <summary>
    ''' One Integer followed by two Strings; only First_Integer is converted from Object.
    ''' </summary>
    Public Class ItemData4
        Public Value1 As Integer
        Public Value2 As String
        Public Value3 As String
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Object, ByVal First_String As String, ByVal second_string As String)
            Value1 = First_Integer
            Value2 = First_String
            Value3 = second_string
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    ''' <summary>
    ''' Two Integers. The second parameter is already typed Integer, so only the first goes through
    ''' conversion.
    ''' </summary>
    Public Class ItemData5
        Public Value1 As Integer
        Public Value2 As Integer
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Object, ByVal Second_integer As Integer)
            Value1 = First_Integer
            Value2 = Second_integer
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    ''' <summary>
    ''' Two Integers and four Strings, read one at a time by Smartphone_ListItemD3 through positions
    ''' 1 to 6.
    ''' </summary>
    Public Class Smartphone_ItemData2
        Public Value1 As Integer
        Public Value2 As Integer
        Public Value3 As String
        Public Value4 As String
        Public Value5 As String
        Public Value6 As String
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Object, ByVal Second_Integer As Object, ByVal first_String As String, ByVal second_String As String, ByVal third_String As String, ByVal forth_String As String)
            Value1 = First_Integer
            Value2 = Second_Integer
            Value3 = first_String
            Value4 = second_String
            Value5 = third_String
            Value6 = forth_String
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    ''' <summary>
    ''' Three Integers, all typed in the constructor, so no conversion happens on assignment.
    ''' </summary>
    Public Class ItemData6
        Public Value1 As Integer
        Public Value2 As Integer
        Public Value3 As Integer
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Integer, ByVal Second_Integer As Integer, ByVal Third_integer As Integer)
            Value1 = First_Integer
            Value2 = Second_Integer
            Value3 = Third_integer
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    ''' <summary>
    ''' Like ItemData6, with a fourth Integer.
    ''' </summary>
    Public Class ItemData7
        Public Value1 As Integer
        Public Value2 As Integer
        Public Value3 As Integer
        Public Value4 As Integer
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Integer, ByVal Second_Integer As Integer, ByVal Third_integer As Integer, ByVal forth_integer As Integer)
            Value1 = First_Integer
            Value2 = Second_Integer
            Value3 = Third_integer
            Value4 = forth_integer
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    ''' <summary>
    ''' Three Integers followed by two Strings.
    ''' </summary>
    Public Class ItemData8
        Public Value1 As Integer
        Public Value2 As Integer
        Public Value3 As Integer
        Public Value4 As String
        Public Value5 As String
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Integer, ByVal Second_Integer As Integer, ByVal Third_integer As Integer, ByVal forth_string As String, ByVal fifth_string As String)
            Value1 = First_Integer
            Value2 = Second_Integer
            Value3 = Third_integer
            Value4 = forth_string
            Value5 = fifth_string
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    ''' <summary>
    ''' Five Strings and no Integer field.
    ''' </summary>
    Public Class ItemData9
        Public Value1 As String
        Public Value2 As String
        Public Value3 As String
        Public Value4 As String
        Public Value5 As String
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_string As String, ByVal Second_string As String, ByVal Third_string As String, ByVal forth_string As String, ByVal fifth_string As String)
            Value1 = First_string
            Value2 = Second_string
            Value3 = Third_string
            Value4 = forth_string
            Value5 = fifth_string
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    ''' <summary>
    ''' Same field layout as ItemData2: two Integers converted from Object and one String.
    ''' </summary>
    Public Class ItemData12
        Public Value1 As Integer
        Public Value2 As Integer
        Public Value3 As String
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Object, ByVal Second_Integer As Object, ByVal Third_string As String)
            Value1 = First_Integer
            Value2 = Second_Integer
            Value3 = Third_string
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    ''' <summary>
    ''' One Integer converted from Object and one String.
    ''' </summary>
    Public Class ItemData10
        Public Value1 As Integer
        Public Value2 As String
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Object, ByVal Second_string As String)
            Value1 = First_Integer
            Value2 = Second_string
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    ''' <summary>
    ''' Each instance creates its own ListBox in list1.
    ''' </summary>
    Public Class ItemData11
        Public Value1 As Integer
        Public list1 As New ListBox
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Object, ByVal first_list As ListBox)
            Dim lp As Integer
            Value1 = First_Integer
            ' The loop adds each item of first_list to list1, so later adds or removals on
            ' first_list leave list1 unchanged.
            For lp = 0 To first_list.Items.Count - 1
                list1.Items.Add(first_list.Items(lp))
            Next
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    ''' <summary>
    ''' ItemData11 with a second Integer, also converted from Object.
    ''' </summary>
    Public Class ItemData13
        Public Value1 As Integer
        Public Value2 As Integer
        Public list1 As New ListBox
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Object, ByVal second_Integer As Object, ByVal first_list As ListBox)
            Dim lp As Integer
            Value1 = First_Integer
            Value2 = second_Integer
            For lp = 0 To first_list.Items.Count - 1
                list1.Items.Add(first_list.Items(lp))
            Next
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    Public Class ItemData14
        Public Value1 As String
        Public Value2 As String
        Public Value3 As String
        Public Value4 As String
        Public Value5 As Integer
        Public Description As String
        ''' <summary>
        ''' first_integer arrives as a String and is converted into the Integer Value5, so "3"
        ''' becomes 3 and non-numeric text throws. Second_string arrives as Object and is turned
        ''' into a String.
        ''' </summary>
        Public Sub New(ByVal NewItem As String, ByVal First_string As String, ByVal Second_string As Object, ByVal third_String As String, ByVal forth_String As String, ByVal first_integer As String)
            Value1 = First_string
            Value2 = Second_string
            Value3 = third_String
            Value4 = forth_String
            Value5 = first_integer
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    ''' <summary>
    ''' Keeps an id and two detail arrays that the Label_load_ routines read back by list position.
    ''' </summary>
    Public Class Label_ItemData
        Public Item_record As Integer
        Public Detail_String() As String
        Public Detail_Integer() As Integer
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal Item_id As Integer, ByVal Detail_st() As String, ByVal Detail_in() As Integer)
            Dim lp As Integer
            ' VB array bounds are upper bounds, so UBound 2 gives three elements. The new arrays
            ' match the caller's sizes, and the loops copy each element, so later writes to
            ' Detail_st or Detail_in do not reach the stored arrays.
            Dim dt_int(UBound(Detail_in)) As Integer
            Dim dt_st(UBound(Detail_st)) As String
            For lp = 0 To UBound(Detail_in)
                dt_int(lp) = Detail_in(lp)
            Next
            For lp = 0 To UBound(Detail_st)
                dt_st(lp) = Detail_st(lp)
            Next
            Item_record = Item_id
            Detail_String = dt_st
            Detail_Integer = dt_int
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    Public Class ItemData16
        Public Value1 As Integer
        Public Value2 As Integer
        Public Value3 As String
        Public Value4 As String
        Public Value5 As String
        Public Value6 As String
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Object, ByVal Second_Integer As Object, ByVal first_String As String, ByVal second_String As String, ByVal third_String As String, ByVal forth_String As String)
            Value1 = First_Integer
            Value2 = Second_Integer
            Value3 = first_String
            Value4 = second_String
            Value5 = third_String
            Value6 = forth_String
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class
    ''' <summary>
    ''' Reads one field of the Smartphone_ItemData2 at pos, or at the selected index when pos is -1;
    ''' Out_position 1 to 6 picks Value1 to Value6. With no selection the result is Nothing, and an
    ''' Out_position outside 1 to 6 falls through to the final Return Nothing. Integer fields come
    ''' back boxed as Object.
    ''' </summary>
    Public Function Smartphone_ListItemD3(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                Select Case Out_position
                    Case 1
                        Return DirectCast(list_box.Items(list_box.SelectedIndex), Common_ListItem.Smartphone_ItemData2).Value1
                    Case 2
                        Return DirectCast(list_box.Items(list_box.SelectedIndex), Common_ListItem.Smartphone_ItemData2).Value2
                    Case 3
                        Return DirectCast(list_box.Items(list_box.SelectedIndex), Common_ListItem.Smartphone_ItemData2).Value3
                    Case 4
                        Return DirectCast(list_box.Items(list_box.SelectedIndex), Common_ListItem.Smartphone_ItemData2).Value4
                    Case 5
                        Return DirectCast(list_box.Items(list_box.SelectedIndex), Common_ListItem.Smartphone_ItemData2).Value5
                    Case 6
                        Return DirectCast(list_box.Items(list_box.SelectedIndex), Common_ListItem.Smartphone_ItemData2).Value6
                End Select
            Else
                Return Nothing
            End If
        Else
            ' An explicit pos is used as given, whether or not anything is selected.
            Select Case Out_position
                Case 1
                    Return DirectCast(list_box.Items(pos), Common_ListItem.Smartphone_ItemData2).Value1
                Case 2
                    Return DirectCast(list_box.Items(pos), Common_ListItem.Smartphone_ItemData2).Value2
                Case 3
                    Return DirectCast(list_box.Items(pos), Common_ListItem.Smartphone_ItemData2).Value3
                Case 4
                    Return DirectCast(list_box.Items(pos), Common_ListItem.Smartphone_ItemData2).Value4
                Case 5
                    Return DirectCast(list_box.Items(pos), Common_ListItem.Smartphone_ItemData2).Value5
                Case 6
                    Return DirectCast(list_box.Items(pos), Common_ListItem.Smartphone_ItemData2).Value6
            End Select
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Copies the stored Detail_String values into the caller's existing array. The number copied
    ''' is set by Label_string's upper bound, so the caller must size it no larger than the stored
    ''' array. Copying element by element keeps the caller's array separate from the one held in the
    ''' item.
    ''' </summary>
    Sub Label_load_string_array(ByRef list_box As ListBox, ByRef Label_string() As String, ByVal pos As Integer)
        Dim lp As Integer
        Dim dt_string(UBound(Label_string)) As String
        dt_string = (DirectCast(list_box.Items(pos), Common_ListItem.Label_ItemData).Detail_String)

        For lp = 0 To UBound(Label_string)
            Label_string(lp) = dt_string(lp)
        Next
    End Sub
    ''' <summary>
    ''' Integer counterpart of Label_load_string_array, with the same sizing rule: Label_integer(0
    ''' to UBound) is filled from Detail_Integer.
    ''' </summary>
    Sub Label_load_integer_array(ByRef list_box As ListBox, ByRef Label_integer() As Integer, ByVal pos As Integer)
        Dim lp As Integer
        Dim dt_integer(UBound(Label_integer)) As Integer
        dt_integer = (DirectCast(list_box.Items(pos), Common_ListItem.Label_ItemData).Detail_Integer)
        For lp = 0 To UBound(Label_integer)
            Label_integer(lp) = dt_integer(lp)
        Next
    End Sub
    ''' <summary>
    ''' Hands back Item_record through the ByRef argument; the item at pos must be a Label_ItemData.
    ''' </summary>
    Sub Label_load_Item_id(ByRef list_box As ListBox, ByRef item_id As Integer, ByVal pos As Integer)
        item_id = (DirectCast(list_box.Items(pos), Common_ListItem.Label_ItemData).Item_record)
    End Sub
    ''' <summary>
    ''' Same lookup as Smartphone_ListItemD3, applied to ItemData16, which has the same six fields.
    ''' Example: Out_position 2 with pos -1 returns Value2 of the selected item, or Nothing when no
    ''' item is selected.
    ''' </summary>
    Public Function ListItemD16(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                Select Case Out_position
                    Case 1
                        Return DirectCast(list_box.Items(list_box.SelectedIndex), Common_ListItem.ItemData16).Value1
                    Case 2
                        Return DirectCast(list_box.Items(list_box.SelectedIndex), Common_ListItem.ItemData16).Value2
                    Case 3
                        Return DirectCast(list_box.Items(list_box.SelectedIndex), Common_ListItem.ItemData16).Value3
                    Case 4
                        Return DirectCast(list_box.Items(list_box.SelectedIndex), Common_ListItem.ItemData16).Value4
                    Case 5
                        Return DirectCast(list_box.Items(list_box.SelectedIndex), Common_ListItem.ItemData16).Value5
                    Case 6
                        Return DirectCast(list_box.Items(list_box.SelectedIndex), Common_ListItem.ItemData16).Value6
                End Select
            Else
                Return Nothing
            End If
        Else
            Select Case Out_position
                Case 1
                    Return DirectCast(list_box.Items(pos), Common_ListItem.ItemData16).Value1
                Case 2
                    Return DirectCast(list_box.Items(pos), Common_ListItem.ItemData16).Value2
                Case 3
                    Return DirectCast(list_box.Items(pos), Common_ListItem.ItemData16).Value3
                Case 4
                    Return DirectCast(list_box.Items(pos), Common_ListItem.ItemData16).Value4
                Case 5
                    Return DirectCast(list_box.Items(pos), Common_ListItem.ItemData16).Value5
                Case 6
                    Return DirectCast(list_box.Items(pos), Common_ListItem.ItemData16).Value6
            End Select
        End If
        Return Nothing
    End Function




    ''' <summary>A library project: name, id, the items of its asset and category lists and how many items one
    ''' person may borrow.</summary>
    Public Class Library_Setup_ItemData
        Public Value1 As Integer
        Public Value2 As Integer
        Public Assets() As Object
        Public Categories() As Object
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Object, ByVal Asset_List As ListBox, ByVal Category_List As ListBox, ByVal Borrow_Total As Integer)
            Value1 = First_Integer
            Value2 = Borrow_Total
            ' Cast(Of Object).ToArray takes a snapshot of each ListBox's items when the object is
            ' built, so later changes to Asset_List or Category_List are not reflected. Value1
            ' holds the id and Value2 the borrow total that the loaders below read.
            Assets = Asset_List.Items.Cast(Of Object)().ToArray()
            Categories = Category_List.Items.Cast(Of Object)().ToArray()
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class






    ''' <summary>Fills list_box with the assets (Which = 1) or categories (2) of the library project at pos.</summary>
    Public Sub Library_Project_Load_List(ByVal Library_Project As ListBox, ByVal list_box As ListBox, ByVal pos As Integer, ByVal Which As Integer)
        ' CType fails unless the item at pos is a Library_Setup_ItemData.
        Dim item As Library_Setup_ItemData = CType(Library_Project.Items(pos), Library_Setup_ItemData)
        ' Clearing first makes the load a replacement rather than an append.
        list_box.Items.Clear()
        ' Any Which other than 1 loads categories, so 0 or 3 behave like 2. Later edits to
        ' list_box do not change the stored array.
        list_box.Items.AddRange(If(Which = 1, item.Assets, item.Categories))
    End Sub

    ''' <summary>
    ''' Hands back the project id from Value1 through id.
    ''' </summary>
    Public Sub Library_project_Load_id(ByVal Library_Project As ListBox, ByRef id As Integer, ByVal pos As Integer)
        id = CType(Library_Project.Items(pos), Library_Setup_ItemData).Value1
    End Sub

    ''' <summary>
    ''' Hands back Value2, the borrow total, through total.
    ''' </summary>
    Public Sub Library_Borrow_Total(ByVal Library_Project As ListBox, ByRef total As Integer, ByVal pos As Integer)
        total = CType(Library_Project.Items(pos), Library_Setup_ItemData).Value2
    End Sub
End Module
