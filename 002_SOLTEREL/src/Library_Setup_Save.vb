Imports System.IO

''' <summary>
''' Library_Setup's saves: the libraries (tbl_library_name: name, position and how many items one person may
''' borrow), each library's asset types (tbl_library_resource, with their loan period) and categories
''' (tbl_library_catagory). As the other setup lists are saved: rows whose item left the list are deleted,
''' the others take the item's text and place, and new items (id 0) get a new id (51, 52, 53). With the cloud
''' active each change is also written as a line for the cloud host (1 changed, 2 deleted, 3 added).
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

    Private Sub Save_Setup_List(ByVal list_box As ListBox, ByVal SQL As String, ByVal Item_ID As String, ByVal Item_Description As String, ByVal Item_Position As String,
                                ByVal Unique_id As Integer, ByVal Parent_Column As String, ByVal Parent_Id As Integer, ByVal Value_Column As String,
                                ByVal Id_Of As Func(Of Object, Integer), ByVal Value_Of As Func(Of Object, Integer), ByVal Cloud_Writer As StreamWriter)
        OpenSE(SQL)
        For rec As Integer = MaxRowSE To 0 Step -1
            Dim found As Integer = -1
            For a As Integer = 0 To list_box.Items.Count - 1
                If Id_Of(list_box.Items(a)) = Val(ViewSE(Item_ID, rec) & "") Then found = a : Exit For
            Next
            If found = -1 Then
                Cloud_Line("2", Unique_id, CStr(ViewSE(Item_ID, rec)), Cloud_Writer)
                DeleteRowSE(rec)
            Else
                EditSE(Item_Description, rec, list_box.Items(found).ToString)
                EditSE(Item_Position, rec, found + 1)
                If Value_Of IsNot Nothing Then EditSE(Value_Column, rec, Value_Of(list_box.Items(found)))
                Cloud_Line("1", Unique_id, ViewSE(Item_ID, rec) & "☺" & list_box.Items(found).ToString & "☺" & (found + 1), Cloud_Writer)
            End If
        Next
        For a As Integer = 0 To list_box.Items.Count - 1
            Dim id As Integer
            If Id_Of(list_box.Items(a)) <> 0 OrElse get_unique_id(id, Unique_id) <> True Then Continue For
            AddRowSE()
            RowDataSE(Item_ID, id)
            RowDataSE(Item_Description, list_box.Items(a).ToString)
            RowDataSE(Item_Position, a + 1)
            If Len(Parent_Column) > 0 Then RowDataSE(Parent_Column, Parent_Id)
            If Value_Of IsNot Nothing Then RowDataSE(Value_Column, Value_Of(list_box.Items(a)))
            UpdateRowSE()
            Cloud_Line("3", Unique_id, id & "☺" & list_box.Items(a).ToString & "☺" & (a + 1) & "☺" & Parent_Id, Cloud_Writer)
        Next
        SaveSE()
    End Sub

    Private Shared Sub Cloud_Line(ByVal action As String, ByVal table As Integer, ByVal data As String, ByVal Cloud_Writer As StreamWriter)
        If Cloud_Active = -1 AndAlso Cloud_Writer IsNot Nothing Then Cloud_Writer.WriteLine(action & "☺" & table & "☺" & data)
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
