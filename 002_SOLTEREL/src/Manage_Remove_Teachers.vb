' Lists teachers in a checked list box, lets the user tag or untag them all, deletes the checked
' ones and opens an edit dialog for the selected one. The list loads once when the form is first
' shown, and again after a delete or after an edit that reports a change. Each checked teacher's
' rows are removed from Tbl_Sign_Teacher, and when cloud sync is active one line per deleted id is
' appended to a sync file. Values reach the edit dialog and other forms through shared variables
' (pass1 to pass4, PassA, PassB, pass15), not parameters.
Imports System.IO

Public Class Manage_Remove_Teachers
    ''' <summary>
    ''' Starts at 0 and becomes -1 on the first Shown event, so Shown loads the list only once.
    ''' </summary>
    Dim loaded As Integer
    Dim loading_Class As Integer
    Dim Current_loaded_index As Integer = -1
    Dim Current_Filter_option As Integer
    Dim Current_Filter_Class As Integer
    Dim Current_Filter_Custody As Integer
    Dim Current_Filter_Protection As Integer
    Dim Current_Filter_Violence As Integer
    Dim student_memory_id As Integer
    Dim student_memory_mode As Integer
    Dim student_person_id As Integer
    Dim Memory_Name As String
    Dim updating_list As Integer
    Dim student_index As Integer
    ''' <summary>
    ''' Open only inside btn_Delete_Click while Cloud_Active is -1, then closed at the end or
    ''' disposed and cleared in its error handler.
    ''' </summary>
    Dim Update_Cloud_Writer As StreamWriter

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Manage_Remove_Students_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Manage_Student_Filters.Dispose()
        Me.Dispose()
    End Sub

    Private Sub Manage_Remove_Students_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()

        ' This method performs any required scaling
        Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Manage_Remove_Students_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadHelp(Me)
        ' pass15 starts at 0 and becomes -1 only after a successful delete, marking that teachers
        ' were removed during this visit.
        pass15 = 0
        '###############
        'Set Arial table font
        '####################
        Change_To_Arial_10_Font(Teacher)
        '###############################
    End Sub


    Private Sub Manage_Remove_Students_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If loaded <> -1 Then
            'Shown only once
            loaded = -1
            Load_Teachers()

        End If
    End Sub

    Public Sub Load_Teachers()
        Teacher.Items.Clear()
        OpenSV("Qry_Sign_Teacher_Load")
        For x = 0 To MaxRowSV
            ' Each entry shows "Surname Name" and stores three ids that ListitemD15 reads back by
            ' slot: 1 person_id, 2 surname_id, 3 Teacher_id.
            ListBuild15(Teacher, ViewSV("Surname", x) & " " & ViewSV("Name", x), CInt(ViewSV("person_id", x)), CInt(ViewSV("surname_id", x)), CInt(ViewSV("Teacher_id", x)))
        Next
        ' Stays off until SelectedIndexChanged turns it back on.
        Btn_Student_Properties.Enabled = False
    End Sub

    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click

        For x = 0 To Teacher.Items.Count - 1

            Teacher.SetItemChecked(x, True)

        Next

    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click

        For x = 0 To Teacher.Items.Count - 1

            Teacher.SetItemChecked(x, False)

        Next

    End Sub

    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        Try
            ' Any positive result stops the delete before the user is asked anything.
            If Class_Secure_Test(82) > 0 Then Exit Sub

            Dim item As Object
            Dim Item_Index As Integer
            Dim Item_ID As Integer
            Dim title As String

            If Teacher.CheckedItems.Count = 0 Then
                MsgBox("Please select which Teacher(s) you wish to delete", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If


            If MsgBox("Please confirm that you wish to remove tagged Teachers", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then Exit Sub

            title = ""
            ' When cloud sync is on, the file is opened in append mode, so sync lines already in
            ' it are kept.
            If Cloud_Active = -1 Then
                title = Cloud_File_Class_People()
                Update_Cloud_Writer = New StreamWriter(title, True)
            End If


            For Each item In Teacher.CheckedItems

                Item_Index = Teacher.Items.IndexOf(item)
                ' Slot 3 holds the Teacher_id stored by Load_Teachers.
                Item_ID = CInt(ListitemD15(Teacher, 3, Item_Index))

                ' Each id is deleted and saved separately, so ids processed before a failure stay
                ' deleted.
                OpenSE("SELECT * FROM [Tbl_Sign_Teacher] Where [Teacher_id]=" & Item_ID & ";")
                DeleteAllRowsSE()
                ' A failed save is passed on to the outer handler, so no sync line is written for
                ' this id.
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try

                If Cloud_Active = -1 Then
                    ' Sync line is code 20, the ☺ separator and the id; teacher id 57 gives
                    ' "20☺57".
                    title = "20"
                    title = title & "☺" & Item_ID
                    Update_Cloud_Writer.WriteLine(title)
                End If




            Next


            If Cloud_Active = -1 Then
                Update_Cloud_Writer.Close()
                Update_Cloud_Writer.Dispose()
            End If

            ' The list is rebuilt because it still shows the removed teachers, and the rebuild
            ' turns Properties off again.
            Load_Teachers()
            pass15 = -1
            MsgBox("Success!" & Carriage_R_D & "Data has been removed", MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            ' The writer is disposed and cleared so the next delete opens a new one, and disposing
            ' flushes lines already written.
            If Update_Cloud_Writer IsNot Nothing Then
                Update_Cloud_Writer.Dispose()
                Update_Cloud_Writer = Nothing
            End If
            Dim me_data As String = ""
            err("Manage delete teacher data", ex, me_data, 0)

        End Try
    End Sub

    Private Sub Btn_Student_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Student_Properties.Click

        If Teacher.SelectedIndex > -1 Then

            Dim personal_name As String
            Dim Item_ID As Integer
            Dim Item_Index As Integer
            Dim Item_class As Integer
            personal_name = ""

            ' Passing -1 reads from the selected item; slot 1 is the person_id, despite the
            ' variable's name.
            Item_Index = CInt(ListitemD15(Teacher, 1, -1))
            Item_ID = CInt(ListitemD15(Teacher, 3, -1))

            OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [person_id]=" & Item_Index & ";")
            If MaxRowSV > -1 Then
                ' Both get "Name Surname" for the edit dialog, reversed from the list's display
                ' order.
                PassA = ViewSV("Name", 0) & " " & ViewSV("Surname", 0)
                PassB = ViewSV("Name", 0) & " " & ViewSV("Surname", 0)
            Else
                MsgBox("This record no longer exists", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            pass1 = Item_Index
            pass2 = CInt(ListitemD15(Teacher, 2, -1))
            pass3 = CInt(ListitemD15(Teacher, 3, -1))
            ' Cleared so that -1 after the dialog closes means it reported a change.
            pass4 = 0
            '##########################################################################
            'Sometimes the edit form with change the display, we need to either keep it
            'switched off or switch it on after toggle
            '##########################################################################
            CRN_Activate_Change(0)
            Property_Teacher_Edit.ShowDialog()
            CRN_Deactivate_Change(0)
            If pass4 = -1 Or CRM_Teacher_Delete_Change = -1 Or CRM_Teacher_Class_Change = -1 Then
                ' The position is saved before the reload and restored after it, so the user stays
                ' near the edited teacher.
                Find_Teacher_File_Position(Teacher)
                Load_Teachers()
                Return_Teacher_Position(Teacher)
                ' If no item is selected after the restore, both buttons that need a selection are
                ' turned off.
                If Teacher.SelectedIndex = -1 Then
                    btn_Delete.Enabled = False
                    Btn_Student_Properties.Enabled = False
                End If
            End If

        End If

    End Sub

    Private Sub Student_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Teacher.SelectedIndexChanged
        Btn_Student_Properties.Enabled = True
        btn_Delete.Enabled = True
    End Sub



End Class
