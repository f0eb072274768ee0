''' <summary>
''' A form for maintaining the list of smartphone contact groups. On load, Available_Groups is
''' filled from each row of Tbl_Smartphone_Groups. The user types in Group_in and uses the buttons
''' to add, edit, reorder and remove entries. On closing, unless btn_cancel was used, the whole
''' table is cleared and rewritten from the list in its displayed order, then saved. The cancel
''' field is the only state linking the cancel button to the closing handler.
''' </summary>
Public Class Group_Setup

    ''' <summary>
    ''' Stays 0 unless btn_cancel sets it to -1, so every other way of closing (Btn_Close, the
    ''' window's close box) saves the list.
    ''' </summary>
    Dim cancel As Integer

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Group_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If cancel = 0 Then

            DB_Family_Edit_Single.OpenSE("Tbl_Smartphone_Groups")

            ' MaxRowSE is read after OpenSE, and -1 is taken to mean no rows, in which case the
            ' delete is skipped.
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
            End If

            If Available_Groups.Items.Count > 0 Then
                ' Each list item becomes one new row in list order, so moves made with the up and
                ' down buttons set the stored order. For example, three items give three rows.
                For count = 0 To Available_Groups.Items.Count - 1 Step 1
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Smartphone_Groups", Available_Groups.Items(count).ToString)
                    DB_Family_Edit_Single.UpdateRowSE()
                Next
            End If

            DB_Family_Edit_Single.SaveSE()

        End If

        ' Runs whether or not the save happened.
        Me.Dispose()

    End Sub

    Private Sub Group_Setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Call LoadHelpKey(e, Me.Tag)

    End Sub

    Sub New()

        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)

    End Sub


    Private Sub Group_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call LoadHelp(Me)

        Call DB_Family_View_Single.OpenSV("Tbl_Smartphone_Groups")

        ' The loop is inclusive of MaxRowSV, so MaxRowSV acts as the last row index. A value of -1
        ' gives no iterations and leaves the list empty.
        For count = 0 To MaxRowSV Step 1
            Call ListBuild(Available_Groups, DB_Family_View_Single.ViewSV("Smartphone_Groups", count), 0)
        Next

    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        cancel = -1
        Me.Close()
    End Sub

    Private Sub Finance_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Group_in.KeyDown

        Dim item As Integer

        If e.KeyCode = Keys.Enter Then
            ' Reserved names are compared after trimming and upper-casing, so " family " is
            ' rejected as well as "Family".
            If UCase(Trim(Group_in.Text)) = "MY CONTACTS" Then
                MsgBox("My Contacts is a reserved category within Google contacts. You are unable to enter this group name", vbInformation, Pc)
                Exit Sub
            End If

            If UCase(Trim(Group_in.Text)) = "MOST CONTACTED" Then
                MsgBox("Most Contacted is a reserved category within Google contacts. You are unable to enter this group name", vbInformation, Pc)
                Exit Sub
            End If

            If UCase(Trim(Group_in.Text)) = "OTHER CONTACTS" Then
                MsgBox("Other Contacts is a reserved category within Google contacts. You are unable to enter this group name", vbInformation, Pc)
                Exit Sub
            End If

            If UCase(Trim(Group_in.Text)) = "COWORKERS" Then
                MsgBox("Coworkers is a reserved category within Google contacts. You are unable to enter this group name", vbInformation, Pc)
                Exit Sub
            End If

            If UCase(Trim(Group_in.Text)) = "FRIENDS" Then
                MsgBox("Friends is a reserved category within Google contacts. You are unable to enter this group name", vbInformation, Pc)
                Exit Sub
            End If

            If UCase(Trim(Group_in.Text)) = "FAMILY" Then
                MsgBox("Family is a reserved category within Google contacts. You are unable to enter this group name", vbInformation, Pc)
                Exit Sub
            End If

            ' The selected index is skipped, so re-entering an edited item under its own name, or
            ' with different case, is not reported as a duplicate. Only Group_in's text is trimmed
            ' here, not the stored item.
            For count = 0 To Available_Groups.Items.Count - 1 Step 1
                If count <> Available_Groups.SelectedIndex Then
                    If UCase(Trim(Group_in.Text)) = UCase(Available_Groups.Items(count).ToString) Then
                        MsgBox("This group has already been entered, you are unable to enter two groups of the same name", vbInformation, Pc)
                        Exit Sub
                    End If
                End If
            Next
        End If

        ' Reached for every key, not only Enter, once the checks above pass. item starts at 0
        ' because nothing assigns it in this handler.
        Call AddEditListboxItem(Available_Groups, Group_in, item, e)

    End Sub

    Private Sub Finance_in_TextChanged(sender As Object, e As EventArgs) Handles Group_in.TextChanged

        Call Cap_Toggle(Group_in)
        Call Add_Button_active(Group_in, Finance_Add)

    End Sub

    Private Sub Finance_Add_Click(sender As Object, e As EventArgs) Handles Finance_Add.Click

        Group_in.Focus()
        ' Adding is routed through Group_in's KeyDown, so the Add button goes through the same
        ' reserved-name and duplicate checks as pressing Enter.
        Call SendKeys.Send(vbCr)

    End Sub

    Private Sub Finance_Projects_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_Groups.SelectedIndexChanged

        ' The event also fires when the selection is cleared, and then SelectedItem is Nothing.
        ' This guard keeps that case from being read.
        If Available_Groups.SelectedIndex > -1 Then
            Group_in.Text = Available_Groups.SelectedItem.ToString
        End If

    End Sub

    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        Call Move_Up(Available_Groups)
    End Sub

    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click
        Call Move_Down(Available_Groups)
    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Call Remove_Item(Available_Groups, Group_in, "")
    End Sub

End Class
