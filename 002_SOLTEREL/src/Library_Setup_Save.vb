Imports System.IO

''' <summary>
''' Library_Setup's saves (through Setup_List_Save): the libraries (tbl_library_name: name, position and how
''' many items one person may borrow), each library's asset types (tbl_library_resource, with their loan period) and categories
''' (tbl_library_catagory), under new ids of 51, 52 and 53.
''' </summary>
Partial Public Class Library_Setup

    Private Sub Save_Library_Project(ByVal list_box As ListBox, ByVal Table As String, ByVal Item_ID As String, ByVal Item_Description As String,
                                     ByVal Item_Position As String, ByVal Unique_id As Integer, ByVal Item_Borrow As String, ByVal Cloud_Writer As StreamWriter)
        Save_Setup_List(list_box, "SELECT * FROM [" & Table & "];", Item_ID, Item_Description, Item_Position, Unique_id, "", 0, Item_Borrow,
                        Function(item) CType(item, Library_Setup_ItemData).Value1, Function(item) CType(item, Library_Setup_ItemData).Value2, Cloud_Writer)
    End Sub

    Private Sub Save_Library_Asset(ByVal list_box As ListBox, ByVal SQL As String, ByVal lib_id As Integer, ByVal Cloud_Writer As StreamWriter)
        Save_Setup_List(list_box, SQL, "resource_id", "resource", "Position1", 52, "library_id", lib_id, "borrowing_period",
                        Function(item) CType(item, ItemData5).Value1, Function(item) CType(item, ItemData5).Value2, Cloud_Writer)
    End Sub

    Private Sub Save_Library_Category(ByVal list_box As ListBox, ByVal SQL As String, ByVal lib_id As Integer, ByVal Cloud_Writer As StreamWriter)
        Save_Setup_List(list_box, SQL, "catagory_id", "catagory", "Position1", 53, "library_id", lib_id, "",
                        Function(item) CType(item, ItemData).Value1, Nothing, Cloud_Writer)
    End Sub

    ''' <summary>Adds the asset type typed in text_box with the loan period in period, or changes the selected
    ''' one in place (keeping its id), when Enter is pressed, as AddEditListboxItem does for plain lists.</summary>
    Private Sub Assets_AddEditListboxItem(ByVal list_box As ListBox, ByRef text_box As TextBox, ByRef period As TextBox, ByRef change As Integer, ByVal e As KeyEventArgs)
        If e.KeyCode <> Keys.Enter Then Exit Sub
        e.SuppressKeyPress = True
        If Len(Trim(text_box.Text)) = 0 Then Exit Sub
        change = True
        Dim item As ItemData5
        If list_box.SelectedIndex = -1 Then
            list_box.Items.Add(New ItemData5(Trim(text_box.Text), 0, CInt(Val(period.Text))))
        Else
            Dim pos As Integer = list_box.SelectedIndex
            item = CType(list_box.Items(pos), ItemData5)
            list_box.Items(pos) = New ItemData5(Trim(text_box.Text), item.Value1, CInt(Val(period.Text)))
            list_box.SelectedIndex = -1
        End If
        text_box.Text = ""
        period.Text = ""
    End Sub
End Class
