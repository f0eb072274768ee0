' Lets the user pick, load or delete a saved roster group or preflight setup. The shared flag
' pass1 chooses the mode before the form is shown: 1 lists Tbl_Roster_group, and any other value
' lists Tbl_Roster_Preflight. The caller reads the result from shared values after the form
' closes. Load puts the chosen entry in pass2 and PassA and sets pass1 to 0. Cancel sets pass1 to
' -1.
Imports System.IO

Public Class Pre_Flight_Roster_Setup_Load
    Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' A value of -1 tells the caller that nothing was chosen, as opposed to the 0 that a
        ' successful load sets.
        pass1 = -1
        Me.Close()
    End Sub


    Private Sub btn_load_Click(sender As Object, e As EventArgs) Handles btn_load.Click
        If pass1 = 1 Then
            If File_To_Load.SelectedIndex = -1 Then
                MsgBox("Please Select which Roster file you wish to load first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        Else
            If File_To_Load.SelectedIndex = -1 Then
                MsgBox("Please Select which Setup file you wish to load first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

        End If

        ' pass1 is reset only after the selection check, so the check still shows the message for
        ' the right mode.
        pass1 = 0
        pass2 = CInt(ListItemD(File_To_Load, -1))
        PassA = ListDesc(File_To_Load, -1)
        Me.Close()

    End Sub
    Private Sub Format_Filters_Load_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub Pre_Flight_Roster_Setup_Load_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim big As Integer
        Dim scnt As Integer

        Try

            File_To_Load.ClearSelected()

            ' A value of 1 lists roster groups; any other value lists setups and changes the
            ' title.
            If pass1 = 1 Then

                OpenSV("Tbl_Roster_group")
                big = MaxRowSV
                ' The loop runs up to and including MaxRowSV, so it treats that value as the last
                ' row index, not as a row count.
                For scnt = 0 To big
                    ListBuild(File_To_Load, ViewSV("Roster_Group", scnt), ViewSV("Roster_id", scnt))
                Next
            Else
                OpenSV("Tbl_Roster_Preflight")
                big = MaxRowSV
                For scnt = 0 To big
                    ListBuild(File_To_Load, ViewSV("Roster_Group", scnt), ViewSV("Roster_id", scnt))
                Next
                Me.Text = "Load Setup's"
            End If


        Catch ex As Exception
            ' If the listing fails, the error goes to err, and any rows already added stay in the
            ' list.
            err("Roster Load File List", ex, "", 0)
        End Try

    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        If pass1 = 1 Then
            If File_To_Load.SelectedIndex = -1 Then
                MsgBox("Please Select which Roster file that you wish to delete first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        Else
            If File_To_Load.SelectedIndex = -1 Then
                MsgBox("Please Select which Setup file that you wish to delete first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

        End If
        If MsgBox("Please confirm that you wish to remove this record", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then Exit Sub
        If pass1 = 1 Then
            ' The id goes through CInt before it is joined into the SQL, so only a number reaches
            ' the WHERE clause.
            OpenSE("SELECT * FROM [Tbl_Roster_group] WHERE [Roster_id] =" & CInt(ListItemD(File_To_Load, -1)) & ";")
            DeleteAllRowsSE()
            SaveSE()
            ' The cloud copy is updated only when Cloud_Active equals -1, using a prefixed message
            ' that carries the entry's name.
            If Cloud_Active = -1 Then
                Create_Cloud_Roster_Record_Update("59☺" & ListDesc(File_To_Load, -1))
            End If

        Else
            OpenSE("SELECT * FROM [Tbl_Roster_PreFlight] WHERE [Roster_id] =" & CInt(ListItemD(File_To_Load, -1)) & ";")
            DeleteAllRowsSE()
            SaveSE()
            If Cloud_Active = -1 Then
                Create_Cloud_Roster_Record_Update("64☺" & ListDesc(File_To_Load, -1))
            End If

        End If

        ' This must run before ListRemove, because it and the file path both read SelectedItem.
        If Current_loaded_Roster_name = File_To_Load.SelectedItem.ToString Then
            Current_loaded_Roster_name = ""
        End If
        ' Any error from deleting the matching .Erc file is ignored, so the list entry is still
        ' removed.
        Try
            File.Delete(Email_Path & File_To_Load.SelectedItem.ToString & ".Erc")
        Catch ex As Exception

        End Try
        ListRemove(File_To_Load, -1)

    End Sub
    Private Sub File_To_Load_DoubleClick(sender As Object, e As EventArgs) Handles File_To_Load.DoubleClick
        ' A double-click goes through the same empty-selection check as the Load button.
        btn_load_Click(sender, Dummy)
    End Sub
    Private Sub File_To_Load_SelectedIndexChanged(sender As Object, e As EventArgs) Handles File_To_Load.SelectedIndexChanged

    End Sub
End Class
