Imports System.IO

''' <summary>
''' Saves a setup list (a list box of items with ids) into its table, as the setup forms save their lists:
''' rows whose item left the list are deleted, the others take the item's text and place (and value), and new
''' items (id 0) are added under a new id of Unique_id (get_unique_id), with the parent id when the list
''' belongs to a parent record. With the cloud active each change is also written as a line for the cloud
''' host (1 changed, 2 deleted, 3 added).
''' </summary>
Module Setup_List_Save

    Public Sub Save_Setup_List(ByVal list_box As ListBox, ByVal SQL As String, ByVal Item_ID As String, ByVal Item_Description As String, ByVal Item_Position As String,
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

    Private Sub Cloud_Line(ByVal action As String, ByVal table As Integer, ByVal data As String, ByVal Cloud_Writer As StreamWriter)
        If Cloud_Active = -1 AndAlso Cloud_Writer IsNot Nothing Then Cloud_Writer.WriteLine(action & "☺" & table & "☺" & data)
    End Sub

End Module
