' A report form sets shared report values from its checkbox and opens a modal Report_Viewer, while
' the module below keeps department and class setup tables in step with list boxes.
' Sign_Setup_ItemData carries a department's id, a stored string and a snapshot of its class list
' inside each list box entry, and the Department_Load_* routines read those back by index. The two
' save routines open a table, edit or delete each existing row by matching it to a list entry,
' append rows for entries whose id is 0, then commit with SaveSE. When Cloud_Active is True, each
' change is also appended as a ☺-separated line to a sync file.
Imports System.IO

Public Class Security_Report
    Private Sub Security_Report_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Me.Dispose()

    End Sub

    Private Sub Security_Report_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


    End Sub
    Private Sub btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles btn_Close.Click

        Me.Close()

    End Sub

    Private Sub btn_Report_Click(sender As System.Object, e As System.EventArgs) Handles btn_Report.Click

        ' Shared flags here use -1 for on and 0 for off, matching VB's integer value of True.
        Basic_Report_Viewer = -1

        ' pass1 becomes -1 when chk_Pass is ticked and 0 otherwise.
        If chk_Pass.Checked = True Then
            pass1 = -1
        Else
            pass1 = 0
        End If


        CursorBusy()
        Report_Mode_Operation = 11

        Report_Preview_button_show = -1
        ' All shared values are set before the viewer opens; ShowDialog blocks until the viewer
        ' closes, after which it is disposed and this form closes too.
        Dim REPORT_DLG As New Report_Viewer
        REPORT_DLG.ShowDialog()
        REPORT_DLG.Dispose()

        Me.Close()

    End Sub


End Class

Module Class_Room_Manager_Module
    ''' <summary>
    ''' List box entry that displays Description while carrying the department id, a stored string
    ''' (read back as the admin password) and its own ListBox of class items.
    ''' </summary>
    Public Class Sign_Setup_ItemData
        Public Department_Id As Integer
        Public list1 As New ListBox
        Public Data_String As String
        Public Description As String

        Public Sub New(ByVal NewItem As String, ByVal w_id As Integer, ByVal Class_G As ListBox, ByVal input1 As String)
            Me.Department_Id = w_id
            ' Copies the items one by one into this entry's own ListBox, so later adds or removals
            ' on Class_G do not change this entry's list, though the item objects are shared.
            For X = 0 To Class_G.Items.Count - 1
                Me.list1.Items.Add(Class_G.Items(X))
            Next
            Me.Data_String = input1
            Me.Description = NewItem

        End Sub
        Public Overrides Function ToString() As String
            Return Description
        End Function

    End Class


    ''' <summary>
    ''' pos must be a valid index and the entry there must be a Sign_Setup_ItemData, or the cast
    ''' throws.
    ''' </summary>
    Public Sub Department_Load_id(ByRef weekly_Names As ListBox, ByRef project_id As Integer, ByRef pos As Integer)

        project_id = CType(weekly_Names.Items(pos), Sign_Setup_ItemData).Department_Id
    End Sub

    Public Sub Department_Load_Password(ByRef weekly_Names As ListBox, ByRef Admin_Password As String, ByRef pos As Integer)
        Admin_Password = CType(weekly_Names.Items(pos), Sign_Setup_ItemData).Data_String
    End Sub
    ''' <summary>
    ''' Replaces the contents of Users_List with the class items stored on the entry at pos;
    ''' Users_List is emptied first so repeated calls do not accumulate items.
    ''' </summary>
    Public Sub Department_Load_List(ByRef Weekly_Project As ListBox, ByVal Users_List As ListBox, ByRef pos As Integer)
        Dim User_Lists As New ListBox
        User_Lists = CType(Weekly_Project.Items(pos), Sign_Setup_ItemData).list1
        Users_List.Items.Clear()
        For X = 0 To User_Lists.Items.Count - 1
            Users_List.Items.Add(User_Lists.Items(X))
        Next
    End Sub

    ''' <summary>
    ''' Syncs the class rows of Table_To_Open with list_box: items are matched to rows through
    ''' Value1 = Class_id, each match stores the item's text and 1-based list position, and rows
    ''' with no matching item are deleted. Example: a matched item at index 2 gets position1 = 3.
    ''' </summary>
    Public Sub Save_Class_Setup(ByVal list_box As ListBox, ByVal Table_To_Open As String, ByVal project_id As Integer)

        Dim file_name As String
        Dim sw As StreamWriter = Nothing
        file_name = ""

        Dim Update_Required As Integer
        Dim Item_Index As Integer
        Dim Department_Description As String

        OpenSE(Table_To_Open)

        If Cloud_Active = True Then
            file_name = Cloud_Registry.Cloud_File_Class_Setup()
            sw = New StreamWriter(file_name, True)
        End If

        For row = 0 To MaxRowSE
            Update_Required = 0
            For column = 0 To list_box.Items.Count - 1
                If CType(list_box.Items(column), Common_ListItem.ItemData).Value1 = ViewSE("Class_id", row) Then
                    Department_Description = list_box.Items(column).ToString
                    EditSE("Class_G", row, Department_Description)
                    EditSE("position1", row, column + 1)
                    Update_Required = -1
                    ' When cloud sync is off this leaves the loop before the sync line is written,
                    ' since sw is only created when Cloud_Active is True.
                    If Cloud_Active <> -1 Then Exit For

                    ' Sync lines start with a type code, then ☺-separated fields: 4 for an edited
                    ' class row, 5 for a deleted one, 6 for an added one.
                    Cloud_Data = "4" & "☺" & project_id & "☺" & ViewSE("Class_id", row) & "☺" & Department_Description & "☺" & (column + 1)
                    sw.WriteLine(Cloud_Data)
                    Exit For

                End If
            Next
            If Update_Required = 0 Then
                If Cloud_Active = True Then
                    Cloud_Data = "5" & "☺" & project_id & "☺" & ViewSE("Class_id", row)
                    sw.WriteLine(Cloud_Data)
                End If
                DeleteRowSE(row)
            End If
        Next

        ' Second pass: items with Value1 = 0 have no row yet; each gets a new id from
        ' get_unique_id and a row holding its text, position and project_id. If get_unique_id
        ' returns False, the item gets no row and no sync line.
        For column = 0 To list_box.Items.Count - 1
            If CType(list_box.Items(column), Common_ListItem.ItemData).Value1 = 0 Then
                If get_unique_id(Item_Index, 87) = True Then
                    AddRowSE()
                    Department_Description = list_box.Items(column).ToString
                    RowDataSE("Class_G", Department_Description)
                    RowDataSE("position1", column + 1)
                    RowDataSE("Class_id", Item_Index)
                    RowDataSE("Department_id", project_id)
                    UpdateRowSE()
                    If Cloud_Active = True Then
                        Cloud_Data = "6" & "☺" & project_id & "☺" & Item_Index & "☺" _
                            & Department_Description & "☺" & (column + 1)
                        sw.WriteLine(Cloud_Data)
                    End If
                End If
            End If

        Next

        ' Edits, deletions and additions from both passes are committed together here.
        SaveSE()

        If Cloud_Active = True Then
            Try
                sw.Close()
                sw.Dispose()
                ' The sync file is opened in append mode, so it is removed only if it is still
                ' completely empty; any error while closing or checking is ignored.
                If My.Computer.FileSystem.GetFileInfo(file_name).Length = 0 Then File.Delete(file_name)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same edit, delete, add pattern for department rows, but the id, description, position and
    ''' password column names come from the caller, entries are Sign_Setup_ItemData matched on
    ''' Department_Id, and every kept or added row gets Actual_password.
    ''' </summary>
    Public Sub Save_Department_Project(ByVal list_box As ListBox, ByVal Table_To_Open As String, ByVal Item_ID As String, _
                                    ByVal Item_Description As String, ByVal Item_Position As String, ByVal Unique_id As Integer, ByVal Ps_word As String, _
                                    ByVal Actual_password As String)

        Dim file_name As String
        Dim sw As StreamWriter = Nothing
        file_name = ""

        Dim Update_Required As Integer
        Dim Item_Index As Integer
        Dim Department_Description As String

        If Cloud_Active = True Then
            file_name = Cloud_Registry.Cloud_File_Class_Setup()
            sw = New StreamWriter(file_name, True)
        End If

        OpenSE(Table_To_Open)

        For row = 0 To MaxRowSE
            Update_Required = 0
            For column = 0 To list_box.Items.Count - 1
                ' Entries with empty text are skipped, so they never keep a row; a row whose only
                ' match is such an entry is deleted.
                If Len(list_box.Items(column).ToString) > 0 Then
                    If CType(list_box.Items(column), Sign_Setup_ItemData).Department_Id = ViewSE(Item_ID, row) Then
                        Department_Description = list_box.Items(column).ToString
                        EditSE(Item_Description, row, Department_Description)
                        EditSE(Ps_word, row, Actual_password)
                        EditSE(Item_Position, row, column + 1)
                        ' Type code 1 marks an edited department, 2 a deleted one, 3 an added one.
                        ' This line is built even with sync off but is written only when it is on.
                        Cloud_Data = "1" & "☺" & ViewSE("Department_id", row) & "☺" & Department_Description & "☺" & (column + 1) & "☺" & Actual_password
                        If Cloud_Active = True Then sw.WriteLine(Cloud_Data)
                        Update_Required = -1
                        Exit For
                    End If
                End If
            Next
            If Update_Required = 0 Then
                If Cloud_Active = True Then
                    Cloud_Data = "2" & "☺" & ViewSE("Department_id", row)
                    sw.WriteLine(Cloud_Data)
                End If
                DeleteRowSE(row)
            End If
        Next

        For column = 0 To list_box.Items.Count - 1
            If Len(list_box.Items(column).ToString) > 0 Then
                If CType(list_box.Items(column), Sign_Setup_ItemData).Department_Id = 0 Then
                    ' Unique_id is handed to get_unique_id as given; a False result leaves the
                    ' entry without a row.
                    If get_unique_id(Item_Index, Unique_id) = True Then
                        AddRowSE()
                        Department_Description = list_box.Items(column).ToString
                        RowDataSE(Item_Description, Department_Description)
                        RowDataSE(Ps_word, Actual_password)
                        RowDataSE(Item_Position, column + 1)
                        RowDataSE(Item_ID, Item_Index)
                        UpdateRowSE()

                        If Cloud_Active = True Then
                            Cloud_Data = "3" & "☺" & Item_Index & "☺" _
                                & Department_Description & "☺" & (column + 1) & "☺" & Actual_password
                            sw.WriteLine(Cloud_Data)

                        End If
                    End If
                End If
            End If

        Next

        SaveSE()

        If Cloud_Active = True Then
            Try
                sw.Close()
                sw.Dispose()
                If My.Computer.FileSystem.GetFileInfo(file_name).Length = 0 Then File.Delete(file_name)
            Catch ex As Exception
            End Try
        End If
    End Sub


End Module
