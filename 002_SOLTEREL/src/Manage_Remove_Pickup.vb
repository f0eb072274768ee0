' Lists pickup adults in a checked list, narrowed by a filter dialog, and removes either their
' sign links or all their pickup data for each tagged entry. The filter dialog hands its choice
' back through the shared pass2, the delete-option dialog through pass1, and the properties editor
' through pass20 and the CRM change flags. Each of these is read right after its modal dialog
' closes. After a removal or property change, the list is reloaded with the current filter. When
' cloud sync is on, each removal also appends a record line to a cloud file.
Imports System.IO

Public Class Manage_Remove_Pickup
    ''' <summary>
    ''' Filter code 0 to 7 from the filter dialog; fix_Filter_Label maps it to the heading, and
    ''' every reload passes it so the list keeps the same filter.
    ''' </summary>
    Private Pickup_Filter As Integer
    ''' <summary>
    ''' Starts at 0 and is set to -1 on the first Shown event, so the filter dialog opens
    ''' automatically only once per form instance.
    ''' </summary>
    Private loaded As Integer
    ''' <summary>
    ''' Reset to -1 after a reload in the properties handler, since an index from the old list no
    ''' longer applies.
    ''' </summary>
    Private Current_loaded_index As Integer = -1
    Private PIN As String
    Private portrait_mode As Integer
    Private Current_loaded_Student_index As Integer
    Private pickup_change As Integer
    Private student_change As Integer

    Private pickup_Memory_mode As Integer
    Private pickup_Memory_id As Integer
    Private student_Memory_mode As Integer
    Private student_Memory_id As Integer
    Private Memory_Name As String
    ''' <summary>
    ''' Held as a field so the delete handler's catch block can dispose it if the loop fails midway;
    ''' each delete run opens it again in append mode.
    ''' </summary>
    Private Update_Cloud_Writer As StreamWriter

    Private Sub Btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Load.Click
        ' ShowDialog blocks until the filter dialog closes, so pass2 already holds its choice on
        ' the next line.
        Manage_Pickup_Filters.ShowDialog()
        Pickup_Filter = pass2
        fix_Filter_Label()
        Call Manage_load_Pickup_People(Pickup, Pickup_Filter)
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Manage_Remove_Students_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Manage_Pickup_Filters.Dispose()
        Me.Dispose()
    End Sub

    Private Sub Manage_Remove_Students_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        ' The scaling mode is set before the controls are created and the rescale is applied
        ' afterwards, so it reaches the controls that InitializeComponent adds.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Manage_Remove_Students_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadHelp(Me)
        Change_To_Arial_10_Font(Pickup)
    End Sub

    Private Sub Manage_Remove_Students_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If loaded <> -1 Then
            loaded = -1
            Manage_Pickup_Filters.ShowDialog()
            Pickup_Filter = pass2
            fix_Filter_Label()
            Call Manage_load_Pickup_People(Pickup, Pickup_Filter)
        End If
    End Sub

    Sub fix_Filter_Label()

        ' Example: Pickup_Filter 3 sets the heading to "Missing Mobile Number"; a value outside 0
        ' to 7 leaves the previous text in place.
        Select Case Pickup_Filter
            Case 0
                Label_All_Student.Text = "All Pickup People"
            Case 1
                Label_All_Student.Text = "Missing Portrait Image"
            Case 2
                Label_All_Student.Text = "Missing P.I.N."
            Case 3
                Label_All_Student.Text = "Missing Mobile Number"
            Case 4
                Label_All_Student.Text = "Missing Email Address"

            Case 5
                Label_All_Student.Text = "Has No Pickup Students"
            Case 6
                Label_All_Student.Text = "Has No Notes"
            Case 7
                Label_All_Student.Text = "Has Notes"

        End Select

    End Sub

    Private Sub btn_tag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tag.Click
        Dim iCount As Integer
        ' Checking every item makes the whole filtered list the target of the next delete.
        For iCount = 0 To Pickup.Items.Count - 1
            Pickup.SetItemChecked(iCount, True)
        Next
    End Sub

    Private Sub btn_untag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_untag.Click
        Dim iCount As Integer
        For iCount = 0 To Pickup.Items.Count - 1
            Pickup.SetItemChecked(iCount, False)
        Next
    End Sub

    Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete.Click
        Try

            ' A result above 0 from the security check for code 82 stops the delete before
            ' anything is asked or changed.
            If Class_Secure_Test(82) > 0 Then Exit Sub

            If Pickup.CheckedItems.Count = 0 Then
                MsgBox("Please select which Pickup adults(s) you wish to delete", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' Cleared before the option dialog so an old value is not read; the code then treats
            ' -1 as cancel, 1 as removing links only, and any other value as full removal.
            pass1 = 0

            Manage_Delete_Pickup_Option.ShowDialog()

            If pass1 = -1 Then Exit Sub

            If pass1 = 1 Then
                If MsgBox("Please confirm that you wish to remove all Links attached to the tagged people", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
            Else
                If MsgBox("Please confirm that you wish to remove ALL PICKUP DATA attached to the tagged people" & Carriage_R_D _
                & "This will mean these person will no longer be seen as a pickup people and all their Class Sign In/Out data will be removed." & Carriage_R_D _
                & "All other data within Pastoral Care for these people will be retained, this function does NOT remove any other data within Pastoral Care.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
            End If

            Dim Sql_m As String
            Dim Record As Integer
            Dim a As Integer
            Dim Adult_index As Integer
            Dim Pickup_index As Integer
            Dim Class_index As Integer
            Dim Adult_id As Integer
            Dim Pickup_Type_id As Integer
            Dim s As String
            Dim Update_Cloud_File As String

            s = ""

            ' -1 marks cloud sync as on; the file is opened once for append, so every tagged adult
            ' adds to the same file.
            If Cloud_Active = -1 Then
                Update_Cloud_File = Cloud_File_Class_People()
                Update_Cloud_Writer = New StreamWriter(Update_Cloud_File, True)
            End If

            For Each LI As Object In Pickup.CheckedItems

                ' The item's position in the list gives its data row, where column 1 holds the
                ' adult id and column 3 the pickup type.
                Pickup_index = Pickup.Items.IndexOf(LI)
                Adult_id = ListitemD15(Pickup, 1, Pickup_index)
                Pickup_Type_id = ListitemD15(Pickup, 3, Pickup_index)

                If pass1 = 1 Then
                    ' Type 1 adults have links in the Pickup1 and Pickup3 tables, and every other
                    ' type in Pickup2 and Pickup4; for example, adult 57 of type 1 loses all rows
                    ' with Adult_id 57 in the first two.
                    If Pickup_Type_id = 1 Then
                        OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup1] Where [Adult_id]=" & Adult_id & ";")
                        DeleteAllRowsSE()
                        Try
                            ' Save failures are swallowed, so the remaining tables and tagged
                            ' adults are still processed.
                            SaveSE()
                        Catch ex As Exception
                        End Try

                        OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup3] Where [Adult_id]=" & Adult_id & ";")
                        DeleteAllRowsSE()
                        Try
                            SaveSE()
                        Catch ex As Exception
                        End Try
                    Else

                        OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup2] Where [Adult_id]=" & Adult_id & ";")
                        DeleteAllRowsSE()
                        Try
                            SaveSE()
                        Catch ex As Exception
                        End Try

                        OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup4] Where [Adult_id]=" & Adult_id & ";")
                        DeleteAllRowsSE()
                        Try
                            SaveSE()
                        Catch ex As Exception
                        End Try
                    End If
                Else

                    If Pickup_Type_id = 1 Then
                        ' Full removal deletes the adult's rows from the online table for type 1,
                        ' or from the offline table for any other type.
                        OpenSE("SELECT * FROM [Tbl_Sign_Parent_Online] Where [Adult_id]=" & Adult_id & ";")
                        DeleteAllRowsSE()
                        Try
                            SaveSE()
                        Catch ex As Exception
                        End Try
                    Else
                        OpenSE("SELECT * FROM [Tbl_Sign_parent_Offline] Where [adult_id]=" & Adult_id & ";")
                        DeleteAllRowsSE()
                        Try
                            SaveSE()
                        Catch ex As Exception
                        End Try
                    End If
                    ' Only type 2 adults have their portrait file, named SnP_ plus the id (for
                    ' example SnP_57.jpg), removed from the portrait folder.
                    If Pickup_Type_id = 2 Then
                        If File.Exists(Portrait_Path & "SnP_" & Adult_id & ".jpg") Then
                            File.Delete(Portrait_Path & "SnP_" & Adult_id & ".jpg")
                        End If
                    End If
                End If

                ' Each tagged adult adds one line with record code 28 and these fields joined by
                ' ☺: the removal mode (pass1), the adult id and the pickup type, as the sync side
                ' reads them, then pass1.
                If Cloud_Active = -1 Then
                    ' These locals only carry the values into the line, so mode 1, adult 57 and
                    ' type 2 give 28☺1☺57☺2☺1.
                    Adult_index = pass1
                    Class_index = Adult_id
                    Record = Pickup_Type_id
                    s = "28"
                    s = s & "☺" & Adult_index
                    s = s & "☺" & Class_index
                    s = s & "☺" & Record
                    s = s & "☺" & pass1
                    Update_Cloud_Writer.WriteLine(s)
                End If

            Next

            If Cloud_Active = -1 Then
                ' Closing flushes the appended lines to the cloud file before the list is
                ' reloaded.
                Update_Cloud_Writer.Close()
                Update_Cloud_Writer.Dispose()
            End If

            ' Reloading with the same filter drops the removed adults from the list.
            Call Manage_load_Pickup_People(Pickup, Pickup_Filter)
            MsgBox("Success!" & Carriage_R_D & "Data has been removed", MsgBoxStyle.Information, Pc)

        Catch ex As Exception
            ' Releases the cloud file if the loop threw before the normal close.
            If Update_Cloud_Writer IsNot Nothing Then Update_Cloud_Writer.Dispose()
            Dim MyerrorN As String = ""
            Call Err("Manage delete pickup data", ex, MyerrorN, 0)
        End Try
    End Sub

    Private Sub Btn_Pickup_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Pickup_Properties.Click

        ' Cleared so that only a -1 set during the properties editor triggers the reload below.
        pass20 = 0

        CRN_Activate_Change(0)
        Call Manage_Pickup_Properties(Pickup)
        CRN_Deactivate_Change(0)
        If pass20 = -1 Or CRM_Pickup_Properties_Change = -1 Or CRM_Pickup_Delete_Change = -1 Then
            ' The current position is recorded before the reload and restored after it, so the
            ' user stays on the same person if they are still listed.
            Call Find_Pickup_File_Position(Pickup)
            Call Manage_load_Pickup_People(Pickup, Pickup_Filter)
            Current_loaded_index = -1
            Call Return_Pickup_Position(Pickup)

            ' If the restored position no longer exists, nothing is selected, so the buttons that
            ' need a selection stay disabled until SelectedIndexChanged enables them again.
            If Pickup.SelectedIndex = -1 Then
                btn_Delete.Enabled = False
                Btn_Pickup_Properties.Enabled = False
            End If

        End If

    End Sub

    Private Sub Pickup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pickup.SelectedIndexChanged
        Btn_Pickup_Properties.Enabled = True
        btn_Delete.Enabled = True
    End Sub
End Class
