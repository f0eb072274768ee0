Public Class Pastoral_Visitation_Setup
    ''' <summary>
    ''' -1 marks the list as edited. It is set by the add, move, delete and sort handlers.
    ''' </summary>
    Dim change As Integer
    ''' <summary>
    ''' -1 only after Cancel, which skips the save on closing.
    ''' </summary>
    Dim cancel As Integer
    Private Sub Visitation_Manager_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' change area security to "on"
        If Network = -1 Then
            Call unlock_area(3)
        End If
        ' The list is saved only when Cancel was not pressed and some edit set change to -1.
        ' Closing with the window's close box also saves.
        If cancel = 0 Then
            If change = -1 Then
                Call save_Visitation()
            End If
        End If
        Me.Dispose()
    End Sub
    Public Sub save_Visitation()
        Dim x As Integer
        Dim y As Integer
        Dim change_team As String
        Dim new_team As String
        Dim new_id As Integer
        Dim temp_name As String

        'set up save environment
        Dim File_Stream As System.IO.StreamWriter = Nothing
        Try
            Call OpenSE("Tbl_Visitation_Setup")
            Dim fn As String = ""
            ' The writer exists only when Cloud_Active is -1. Every WriteLine below is guarded by
            ' the same test.
            If Cloud_Active = -1 Then
                fn = Cloud_File_Visit_Setup()
                File_Stream = New System.IO.StreamWriter(fn, True)
            End If

            'roll through all the team id's that are on the team already
            For x = 0 To MaxRowSE
                'All records loaded must have a team_id

                'roll through each of the new visitation team names
                y = 0
                ' Each stored row is matched to a list item by Team_Id. The row then takes that
                ' item's text and its 1-based position, so the third item gets position 3.
                For c = 0 To Me.Visit_Team.Items.Count - 1
                    'if we found the team that's open for editing, then...
                    If CType(Visit_Team.Items(c), Common_ListItem.ItemData).Value1 = ViewSE("Team_Id", x) Then
                        ' update the team name position number
                        change_team = Visit_Team.Items(c).ToString
                        Call EditSE("Team", x, change_team)
                        Call EditSE("Team_position", x, c + 1)

                        'Make a changed string for cloud
                        If Cloud_Active = -1 Then
                            ' Cloud update record: type 1, team id, name, position.
                            Cloud_Data = "1☺" & ViewSE("Team_Id", x) & "☺" & change_team & "☺" & (c + 1)
                            File_Stream.WriteLine(Cloud_Data)
                        End If

                        'indicate we aren't changing name
                        y = -1
                        'end this iteration of the For color section
                        Exit For
                    End If
                Next c

                ' if we aren't changing name then do a test to see if it's a deleted team record
                If y = 0 Then
                    ' A stored team with no matching list item was removed in the dialog. Its row
                    ' is deleted and a type 2 record with its id is written.
                    If Cloud_Active = -1 Then
                        Cloud_Data = "2☺" & ViewSE("Team_Id", x)
                        File_Stream.WriteLine(Cloud_Data)
                    End If
                    Call DeleteRowSE(x)
                End If
            Next x

            'add in new visitation teams
            For z = 0 To Me.Visit_Team.Items.Count - 1
                'new teams won't have an ID since a team_id didn't exist
                If CType(Visit_Team.Items(z), Common_ListItem.ItemData).Value1 = 0 Then
                    ' The row is added only when get_unique_id returns -1. Otherwise the team is
                    ' skipped and no cloud record is written.
                    If get_unique_id(new_id, 64) = -1 Then
                        Call AddRowSE()
                        new_team = Visit_Team.Items(z).ToString()
                        Call RowDataSE("Team", new_team)
                        Call RowDataSE("Team_position", z + 1)
                        Call RowDataSE("Team_id", new_id)
                        Call UpdateRowSE()
                        ' make the cloud data string
                        If Cloud_Active = -1 Then
                            ' Cloud add record: type 3, new id, name, position.
                            Cloud_Data = "3☺" & new_id & "☺" & new_team & "☺" & (z + 1)
                            File_Stream.WriteLine(Cloud_Data)
                        End If
                    End If
                End If
            Next z
            ' All updates, deletes and adds reach the database together here.
            Call SaveSE()
            If Cloud_Active = -1 Then
                Try
                    File_Stream.Close()
                    File_Stream.Dispose()
                    ' The file is opened for append, so a length of 0 means no record was ever
                    ' written. The empty file is removed.
                    If My.Computer.FileSystem.GetFileInfo(fn).Length = 0 Then
                        System.IO.File.Delete(fn)
                    End If
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            temp_name = ""
            Call err("visitation setup save event", ex, temp_name, 0)
            If File_Stream IsNot Nothing Then File_Stream.Dispose()
        End Try
    End Sub
    Private Sub Visitation_Manager_Setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub
    Sub New()
        '******************************************
        '************this must be before initialization
        Call Scale_Mode_Auto_Set(Me)
        '**************this must be before initialization
        '***************************************************
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        '***************************************************
        '*******************this must be after initialization
        Call Scale_Mode_Rescale_Set(Me)
        '*******************this must be after initialization
        '*************************************************

    End Sub


    Private Sub Visitation_Manager_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim temp_name As String

        Try

            'load the help system
            Call LoadHelp(Me)

            '--open visitation teams for viewing
            Call OpenSV("Qry_Visitation_Team_Load")

            'cycle through all records and print listing
            For x = 0 To MaxRowSV
                ListBuild(Visit_Team, ViewSV("Team", x), ViewSV("Team_id", x))
            Next x
        Catch ex As Exception
            temp_name = ""
            Call err("visitation setup load event", ex, temp_name, 0)
        End Try
    End Sub

    Private Sub Visit_Team_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Visit_Team_in.KeyDown
        Dim tabs(1) As Integer
        'Add_Edit_Listbox_Tab(list_box, text_box, tabs(),tab_position, enter key press)
        Call AddEditListboxTab(Visit_Team, Visit_Team_in, tabs, -1, e)
        ' Any key press in the box marks the list as changed, even one that edits nothing.
        change = -1
    End Sub

    Private Sub Visit_Team_in_TextChanged(sender As Object, e As EventArgs) Handles Visit_Team_in.TextChanged
        Call Cap_Toggle(Visit_Team_in)
    End Sub

    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        If Move_Up(Visit_Team) = True Then
            change = -1
        End If
    End Sub

    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click
        If Move_Down(Visit_Team) = True Then
            change = -1
        End If
    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        If Remove_Item(Visit_Team, Visit_Team_in, "") = True Then
            change = -1
        End If
    End Sub

    Private Sub Btn_sorted_Click(sender As Object, e As EventArgs) Handles Btn_sorted.Click

        ' ask them if they want the area sorted
        If MsgBox("Would you like to order this group in alphabetical order?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' test to see if we have enough items to sort
        If Visit_Team.Items.Count < 2 Then
            MsgBox("You need more than two items entered before you can sort them", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
            Exit Sub
        End If
        ' Setting Sorted to True sorts the current items once. Setting it back to False keeps that
        ' order but stops later adds and moves from being re-sorted.
        Visit_Team.Sorted = True
        Visit_Team.Sorted = False
        change = -1
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        cancel = -1
        Me.Close()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Visit_Team_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Visit_Team.SelectedIndexChanged
        ' An index of -1 means nothing is selected. Otherwise the selected name is copied into the
        ' box for editing.
        If Visit_Team.SelectedIndex > -1 Then
            Visit_Team_in.Text = Visit_Team.SelectedItem.ToString
        End If
    End Sub

    Private Sub btn_Add_Click(sender As Object, e As EventArgs) Handles btn_Add.Click
        'Click the command button
        Visit_Team_in.Focus()
        ' Sends Enter to the text box, so its KeyDown handler adds the typed name the same way
        ' pressing Enter would. Focus must come first so the key goes to the box.
        SendKeys.Send(vbCr)
    End Sub
End Class
