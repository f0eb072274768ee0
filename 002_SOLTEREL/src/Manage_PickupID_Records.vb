' Shows a grid of people with their pickup IDs and lets the user edit, delete or test those IDs.
' Load builds the rows from Master_Table, taking each ID from table "P" or "I" according to the
' person's mode. The form-level change flag links editing to saving: a pickup ID edit marks the
' row and sets the flag, and Save_Records writes only marked rows, back to the online or offline
' parent table. Closing the form, deleting and testing all call Save_Records first. When
' Cloud_Active is set, each save or delete also sends a ☺-separated cloud record.
Imports SOLTEREL.Student.SOLTEREL
Public Class Manage_PickupID_Records
    ''' <summary>
    ''' 0 once the form is shown, -1 after any pickup ID cell enters edit; Save_Records does nothing
    ''' unless it is -1.
    ''' </summary>
    Dim change As Integer
    Private Sub Sign_In_Out_Pin_Records_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Save_Records()
        Me.Dispose()
    End Sub
    Private Sub Sign_In_Out_Pin_Records_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Writes the ID of each row marked in column 5 into the matching table, online for mode 1 and
    ''' offline otherwise. Rows that were never edited are left alone.
    ''' </summary>
    Public Sub Save_Records()
        Try
            Dim Cloud_People As String = ""
            Dim Attend As Integer
            Dim adult_id As Integer
            Dim Pickup_ID As String
            ' Without an edit since the form was shown, no table is opened and no cloud record is
            ' sent.
            If change <> -1 Then Exit Sub
            DB_Family_Edit_Single.OpenSE("Tbl_Sign_Parent_Online")
            DB_Family_Edit_Single2.OpenSE2("Tbl_Sign_Parent_Offline")
            ' The cloud record starts with 46 and gets an adult_id, ID, mode triple per saved row,
            ' e.g. "46☺7☺AB☺1☺9☺CD☺0" for two rows.
            If Cloud_Active = True Then Cloud_People = "46"
            For X = 0 To Pickups.Rows.Count - 1
                If Pickups.Rows(X).Cells(5).Value = True Then
                    Attend = Pickups.Rows(X).Cells(4).Value
                    adult_id = Pickups.Rows(X).Cells(3).Value
                    Pickup_ID = Pickups.Rows(X).Cells(1).Value
                    ' IDs longer than 20 characters are cut to their first 20 before being stored
                    ' or sent.
                    If Len(Pickup_ID) > 20 Then Pickup_ID = Left1(Pickup_ID, 20)
                    If Attend = 1 Then
                        Try
                            ' Str gives a leading space, e.g. "adult_id= 42", which the filter
                            ' accepts. If no row matches, indexing (0) throws and the empty catch
                            ' skips this person without stopping the loop.
                            DataRow_Retrieve_Data.SE_LRow("adult_id=" & Str(adult_id))(0)("Pickup_ID") = Pickup_ID
                            Exit Try
                        Catch ex As Exception
                        End Try
                    Else
                        Try
                            DataRow_Retrieve_Data.SE2_LRow("adult_id=" & Str(adult_id))(0)("Pickup_ID") = Pickup_ID
                        Catch ex As Exception
                        End Try
                    End If
                    If Cloud_Active = True Then
                        Cloud_People = Cloud_People & "☺" & adult_id
                        Cloud_People = Cloud_People & "☺" & Pickup_ID
                        Cloud_People = Cloud_People & "☺" & Attend
                    End If
                End If
            Next
            ' A failed table save is reported and the cloud record is not sent.
            Try
                DB_Family_Edit_Single.SaveSE()
                DB_Family_Edit_Single2.SaveSE2()
            Catch ex As Exception
                Throw
            End Try
            If Cloud_Active = True Then Create_Cloud_People_Record(Cloud_People)
        Catch ex As Exception
            Dim Extra_Error_Info As String = ""
            err("Saving Projector_ID", ex, Extra_Error_Info, 0)
        End Try
    End Sub
    Private Sub Sign_In_Out_Pin_Records_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call Help_Setup.LoadHelp(Me)
            Change_To_Arial_10_Font(Pickups)
            ' reset table refresh Flag
            ReDim Table_Switch(50)
            ' The ReDim clears all 51 entries to 0. Only entries 8 and 15 are then set to -1,
            ' before Setup_Class_Report_Data_Tables runs.
            Table_Switch(8) = -1
            Table_Switch(15) = -1
            Setup_Class_Report_Data_Tables()
            For T = 0 To Master_Table.Rows.Count - 1
                Dim Pickup_Id As String = ""
                Dim adult_id As Integer = Val(Master_Table.Rows(T)("adult_Id"))
                ' Only people passing the classroom tag filter are listed. The mode decides which
                ' lookup table supplies the ID.
                If Class_Room_Tagging_filter_find(adult_id) Then
                    Dim Attend As Integer = Master_Table.Rows(T)("Mode")
                    Dim Drows As Object
                    If Attend = 1 Then
                        Drows = DtsetMV0.Tables("P").Select("adult_id=" & Str(adult_id))
                        If Drows.length > 0 Then
                            If Len(Vrow(Drows(0)("Pickup_ID"))) > 0 Then Pickup_Id = Vrow(Drows(0)("Pickup_ID"))
                        End If
                    Else
                        Drows = DtsetMV0.Tables("I").Select("adult_id=" & Str(adult_id))
                        If Drows.length > 0 Then
                            If Len(Vrow(Drows(0)("Pickup_ID"))) > 0 Then Pickup_Id = Vrow(Drows(0)("Pickup_ID"))
                        End If
                    End If
                    ' Unless pass36 is -1, everyone is listed; with pass36 at -1, only people who
                    ' already have an ID appear.
                    If pass36 <> -1 OrElse Len(Pickup_Id) <> 0 Then
                        Dim Person_Det As String = Master_Table.Rows(T)("Surname") & " " & Master_Table.Rows(T)("Name")
                        ' Column order is tag, ID, name, adult_id, mode. The hidden column 5
                        ' starts empty and is set to True only on edit.
                        Pickups.Rows.Add(False, Pickup_Id, Person_Det, adult_id, Attend)
                    End If
                End If
10:         Next
        Catch ex As Exception
            Dim Extra_Error_Info As String = ""
            err("Loading Projecto_ID", ex, Extra_Error_Info, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Only edits to the ID column count as changes. Editing marks the row for Save_Records and
    ''' sets the form-wide flag.
    ''' </summary>
    Private Sub Pickups_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles Pickups.CellBeginEdit
        If e.ColumnIndex = 1 Then
            Pickups.Rows.Item(e.RowIndex).Cells(5).Value = True
            change = -1
        End If
    End Sub
    Private Sub Pickups_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Pickups.CellContentClick
        Dim Y As Integer
        Try
            If Y = -1 Then Exit Sub
            ' Toggles the tag tick in column 0 and keeps Tag_Amount as a running count. E.g.
            ' unticking the only tagged row takes it from 1 to 0, which disables Delete.
            If Pickups.CurrentCell.ColumnIndex = 0 Then
                If Pickups.CurrentRow.Index > -1 Then
                    If Pickups.Item(0, Pickups.CurrentRow.Index).Value = False Then
                        Pickups.Item(0, Pickups.CurrentRow.Index).Value = True
                        Tag_Amount.Text = Val(Tag_Amount.Text) + 1
                        Btn_Delete.Enabled = True
                    Else
                        Pickups.Item(0, Pickups.CurrentRow.Index).Value = False
                        Tag_Amount.Text = Val(Tag_Amount.Text) - 1
                        If Val(Tag_Amount.Text) < 1 Then
                            Btn_Delete.Enabled = False
                        Else
                            Btn_Delete.Enabled = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Dim Extra_Error_Info As String = ""
            err("Pickup Records Cell Clicked", ex, Extra_Error_Info, 0)
        End Try
    End Sub
    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub
    ''' <summary>
    ''' Clears the stored ID of each tagged row, then removes those rows from the grid.
    ''' </summary>
    Private Sub Btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Delete.Click
        If Pickups.CurrentRow.Index = -1 Then
            MsgBox("Please Select a record first before attempting to delete it", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Dim Tagged As Integer = 0
        For X = 0 To Pickups.Rows.Count - 1
            If Pickups.Item(0, X).Value = True Then Tagged = Tagged + 1
        Next
        If Tagged = 0 Then
            MsgBox("Please Tag at least one record for deleting first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Dim Reply As Integer
        Reply = MsgBox("Please confirm you wish to remove " & Tagged & " records", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc)
        ' 7 is the No result of the Yes/No box.
        If Reply = 7 Then Exit Sub
        ' first save any changes
        Save_Records()
        Dim Cloud_People As String = ""
        For X = 0 To Pickups.Rows.Count - 1
            If Pickups.Item(0, X).Value = True Then
                ' Tagged rows with an empty ID get no table change or cloud entry but are still
                ' removed from the grid below.
                If Len(Pickups.Rows(X).Cells(1).Value) > 0 Then
                    Dim adult_id As Integer = Val(Pickups.Rows(X).Cells(3).Value)
                    Dim Attend As Integer = Val(Pickups.Rows(X).Cells(4).Value)
                    If Attend = 1 Then
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [Adult_id]=" & adult_id & ";")
                    Else
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Parent_Offline] Where [Adult_id]=" & adult_id & ";")
                    End If
                    If Cloud_Active = True Then
                        If Len(Cloud_People) = 0 Then
                            ' Each cleared person adds a "45☺adult_id☺mode" line, with Carriage_R
                            ' between lines. The line is added even when no table row is found.
                            Cloud_People = "45☺" & adult_id & "☺" & Attend
                        Else
                            Cloud_People = Cloud_People & Carriage_R & "45☺" & adult_id & "☺" & Attend
                        End If
                    End If
                    ' Only row 0 of the single-adult query is cleared. A failed save reports the
                    ' error and leaves the method, so no cloud record is sent and no grid rows are
                    ' removed.
                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.EditSE("Pickup_ID", 0, "")
                        Try
                            DB_Family_Edit_Single.SaveSE()
                            Exit Try
                        Catch ex As Exception
                            Dim Extra_Error_Info As String = ""
                            err("Deleting Pickup_ID", ex, Extra_Error_Info, 0)
                            Exit Sub
                        End Try
                    End If
                End If
            End If
        Next
        If Cloud_Active = True AndAlso Len(Cloud_People) > 0 Then Create_Cloud_People_Record(Cloud_People)
100:    For X = 0 To Pickups.Rows.Count - 1
            ' Removing a row shifts later indices, so after each removal the scan restarts from
            ' row 0 (label 100) until no tagged row is left.
            If Pickups.Item(0, X).Value = True Then
                Pickups.Rows.Remove(Pickups.Rows.Item(X))
                GoTo 100
            End If
        Next
        Btn_Delete.Enabled = False
        Tag_Amount.Text = "0"
        MsgBox("Record(s) have now been deleted", MsgBoxStyle.Information, Pc)
    End Sub
    Private Sub Sign_In_Out_Pin_Records_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        change = 0
    End Sub
    Private Sub btn_Test_Click(sender As Object, e As EventArgs) Handles btn_Test.Click
        ' Saves first so the ID copied into Pickup_ID_In and passed to Test_Pickup_ID matches what
        ' is stored for the current row.
        If Pickups.CurrentRow IsNot Nothing AndAlso Pickups.CurrentRow.Index > -1 Then
            Call Save_Records()
            Dim Attend As Integer = Pickups.Rows(Pickups.CurrentRow.Index).Cells(4).Value
            Dim adult_id As Integer = Pickups.Rows(Pickups.CurrentRow.Index).Cells(3).Value
            Dim Pickup_ID As String = Pickups.Rows(Pickups.CurrentRow.Index).Cells(1).Value
            Pickup_ID_In.Text = Pickup_ID
            Call Test_Pickup_ID(adult_id, Pickup_ID_In, Attend)
        End If
    End Sub
End Class
