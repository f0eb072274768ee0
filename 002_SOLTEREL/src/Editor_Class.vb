' Saves a family member's editor state as objects held in a ListBox, and later copies parts of
' that state back into the editor's controls by list position. The Editor_ItemData constructor
' copies the items of eight ListBoxes and the rows of two DataGridViews. It also keeps references
' to a string array and an integer array. The Family_Editor_Load_* routines read the
' Editor_ItemData at index pos and copy one field back out. Reset_Family_Editor_Arrays gives the
' caller new arrays, so snapshots that already hold the old arrays keep their values.
Option Strict Off
Option Explicit On

Imports System.Drawing.Graphics
Imports System.Object
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports SOLTEREL.Header_form
Imports SOLTEREL.Import_data
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.ApplicationServices

Module Editor_Class

    ''' <summary>
    ''' The item at pos must be an Editor_ItemData, or CType throws an InvalidCastException.
    ''' </summary>
    Public Sub Family_Editor_Load_person_id(ByRef family_Names As ListBox, ByRef person_id As Integer, ByRef pos As Integer)

        person_id = CType(family_Names.Items(pos), Editor_ItemData).Person_id
    End Sub

    Public Sub Family_Editor_Load_change_pos(ByRef family_Names As ListBox, ByRef change_position As Integer, ByRef pos As Integer)

        change_position = CType(family_Names.Items(pos), Editor_ItemData).change_position
    End Sub


    ''' <summary>
    ''' itm follows the constructor's argument order: 1 status, 2 in_group, 3 active_min, 4
    ''' potential_min, 5 medical, 6 relationship, 7 sms_list, 8 email_list. Any other itm leaves
    ''' array_temp as the new empty ListBox, so Users_List is only cleared.
    ''' </summary>
    Public Sub Family_Editor_Load_List(ByRef family_Names As ListBox, ByVal Users_List As ListBox, ByRef pos As Integer, ByRef itm As Integer)
        Dim list1 As Integer
        Dim array_temp As New ListBox

        Select Case itm
            Case 1
                array_temp = CType(family_Names.Items(pos), Editor_ItemData).list1
            Case 2
                array_temp = CType(family_Names.Items(pos), Editor_ItemData).list2
            Case 3
                array_temp = CType(family_Names.Items(pos), Editor_ItemData).list3
            Case 4
                array_temp = CType(family_Names.Items(pos), Editor_ItemData).list4
            Case 5
                array_temp = CType(family_Names.Items(pos), Editor_ItemData).list5
            Case 6
                array_temp = CType(family_Names.Items(pos), Editor_ItemData).list6
            Case 7
                array_temp = CType(family_Names.Items(pos), Editor_ItemData).list7
            Case 8
                array_temp = CType(family_Names.Items(pos), Editor_ItemData).list8
        End Select

        ' Clearing first makes Users_List show only the stored items instead of adding them to
        ' what was already there.
        Users_List.Items.Clear()
        For list1 = 0 To array_temp.Items.Count - 1
            Users_List.Items.Add(array_temp.Items(list1))
        Next

    End Sub

    ''' <summary>
    ''' itm 1 returns the rows saved from in_date and itm 2 the rows saved from flexi_list.
    ''' Users_List needs at least as many columns as the stored grid.
    ''' </summary>
    Public Sub Family_Editor_Load_Grid(ByRef family_names As ListBox, ByVal Users_List As DataGridView, ByRef pos As Integer, ByRef itm As Integer)
        Dim list1 As Integer
        Dim list2 As Integer
        Dim new_individual As Integer
        Dim temp_grid As DataGridView = Nothing
        Select Case itm
            Case 1
                temp_grid = CType(family_names.Items(pos), Editor_ItemData).Datagrid1
            Case 2
                temp_grid = CType(family_names.Items(pos), Editor_ItemData).Datagrid2
        End Select

        Users_List.Rows.Clear()
        ' The stored grid keeps the default trailing new-row entry, so stopping at RowCount - 2
        ' skips it. For example, three saved rows give RowCount 4, and the loop covers 0 to 2.
        For list2 = 0 To temp_grid.RowCount - 2
            new_individual = Users_List.Rows.Add()
            For list1 = 0 To temp_grid.ColumnCount - 1
                Users_List.Rows.Item(new_individual).Cells(list1).Value = temp_grid.Rows(list2).Cells(list1).Value
            Next
        Next
    End Sub


    ''' <summary>
    ''' This hands back the stored array reference, not a copy, so editing string_Data also changes
    ''' the snapshot.
    ''' </summary>
    Public Sub Family_Editor_Load_String_Array(ByRef family_Names As ListBox, ByRef string_Data As String(), ByVal pos As Integer)
        string_Data = CType(family_Names.Items(pos), Editor_ItemData).Detail_String
    End Sub

    Public Sub Family_Editor_Load_Integer_Array(ByRef family_Names As ListBox, ByRef integer_Data As Integer(), ByVal pos As Integer)
        integer_Data = CType(family_Names.Items(pos), Editor_ItemData).Detail_Integer

    End Sub

    ''' <summary>
    ''' ReDim without Preserve creates a new zeroed array with the same upper bound, so UBound 9
    ''' gives 10 empty slots. Because the parameters are ByRef, the caller's variables point to the
    ''' new arrays. Items that stored the old arrays keep their contents.
    ''' </summary>
    Public Sub Reset_Family_Editor_Arrays(ByRef String_Data As String(), ByRef Integer_Data As Integer())
        Dim list As Integer

        list = UBound(String_Data)
        ReDim String_Data(list)
        list = UBound(Integer_Data)
        ReDim Integer_Data(list)

    End Sub
    ''' <summary>
    ''' Snapshot of one person's editor state. ListBox items hold it, and they are looked up by
    ''' position.
    ''' </summary>
    Public Class Editor_ItemData

        Public Person_id As Integer
        Public change_position As Integer

        Public list1 As New ListBox
        Public list2 As New ListBox
        Public list3 As New ListBox
        Public list4 As New ListBox
        Public list5 As New ListBox
        Public list6 As New ListBox
        Public list7 As New ListBox
        Public list8 As New ListBox
        Public Datagrid1 As New DataGridView
        Public Datagrid2 As New DataGridView
        Public Detail_String As String()
        Public Detail_Integer As Integer()

        Public Description As String
        ''' <summary>
        ''' Each source ListBox is copied item by item into its own list field. This keeps the
        ''' snapshot filled after the source controls are cleared for the next person.
        ''' </summary>
        Public Sub New(ByVal NewItem As String, ByVal person_id_postion As Integer, ByVal change_id_position As Integer, ByVal status As ListBox, ByVal in_group As ListBox,
                       ByVal active_min As ListBox, ByVal potential_min As ListBox, ByVal medical As ListBox, ByVal relationship As ListBox, ByVal in_date As DataGridView, ByVal flexi_list As DataGridView,
                       ByVal sms_list As ListBox, ByVal email_list As ListBox, ByVal Detail_st() As String, ByVal Detail_in() As Integer)
            Dim list_pos As Integer
            Dim col_pos As Integer

            Person_id = person_id_postion
            change_position = change_id_position

            For list_pos = 0 To status.Items.Count - 1
                list1.Items.Add(status.Items(list_pos))
            Next
            For list_pos = 0 To in_group.Items.Count - 1
                list2.Items.Add(in_group.Items(list_pos))
            Next
            For list_pos = 0 To active_min.Items.Count - 1
                list3.Items.Add(active_min.Items(list_pos))
            Next
            For list_pos = 0 To potential_min.Items.Count - 1
                list4.Items.Add(potential_min.Items(list_pos))
            Next
            For list_pos = 0 To medical.Items.Count - 1
                list5.Items.Add(medical.Items(list_pos))
            Next
            For list_pos = 0 To relationship.Items.Count - 1
                list6.Items.Add(relationship.Items(list_pos))
            Next
            For list_pos = 0 To sms_list.Items.Count - 1
                list7.Items.Add(sms_list.Items(list_pos))
            Next
            For list_pos = 0 To email_list.Items.Count - 1
                list8.Items.Add(email_list.Items(list_pos))
            Next
            ' The same number of text columns is created first, so that the cell indexes used
            ' below match the source grid.
            For list_pos = 0 To in_date.ColumnCount - 1
                Datagrid1.Columns.Add(New DataGridViewTextBoxColumn)
            Next
            For list_pos = 0 To in_date.RowCount - 1
                ' Rows whose first cell is Nothing or empty are skipped, because Len returns 0 for
                ' both. This also drops the source grid's blank new row.
                If Len(in_date.Rows(list_pos).Cells(0).Value) > 0 Then
                    Dim new_individual As Integer = Datagrid1.Rows.Add()
                    For col_pos = 0 To in_date.ColumnCount - 1
                        Datagrid1.Rows.Item(new_individual).Cells(col_pos).Value = in_date.Rows(list_pos).Cells(col_pos).Value
                    Next
                End If
            Next
            For list_pos = 0 To flexi_list.ColumnCount - 1
                Datagrid2.Columns.Add(New DataGridViewTextBoxColumn)
            Next
            For list_pos = 0 To flexi_list.RowCount - 1
                If Len(flexi_list.Rows(list_pos).Cells(0).Value) > 0 Then
                    Dim new_individual As Integer = Datagrid2.Rows.Add()
                    For col_pos = 0 To flexi_list.ColumnCount - 1
                        Datagrid2.Rows.Item(new_individual).Cells(col_pos).Value = flexi_list.Rows(list_pos).Cells(col_pos).Value
                    Next
                End If
            Next

            ' Only the array references are kept, so later writes into these arrays show up here.
            ' The reset routine avoids that by giving the caller new arrays.
            Detail_String = Detail_st
            Detail_Integer = Detail_in

            Description = NewItem

        End Sub
        ''' <summary>
        ''' The ListBox shows Description as the item's text.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Description
        End Function

    End Class
    ''' <summary>
    ''' Smaller snapshot holding only the ids and the string details, with no lists or grids.
    ''' </summary>
    Public Class Editor_Pre_ItemData

        Public Person_id As Integer
        Public change_position As Integer

        Public Detail_String As String()

        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal person_id_postion As Integer, ByVal change_id_position As Integer, ByVal Detail_st() As String)
            Person_id = person_id_postion
            change_position = change_id_position
            Detail_String = Detail_st
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            Return Description
        End Function

    End Class


End Module
