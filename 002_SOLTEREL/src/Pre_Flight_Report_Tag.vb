''' <summary>
''' A tagging dialog that fills a checked list from Master_Table, pairing each row's surname and
''' name with an ID column picked by Class_Room_Tagging_filter: 1 for students, 2 for pickups, 3 for
''' teachers. The user checks entries, or uses tag all or untag all, then either confirms or
''' cancels. Confirming copies the checked entries' IDs into Global2_listbox and sets pass1 to 0.
''' Cancelling sets pass1 to -1. The loaded flag becomes -1 once the form is shown, so any later
''' Load returns without adding the entries again.
''' </summary>
Public Class Pre_Flight_Report_Tag

    Dim loaded As Integer

    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Pre_Flight_Report_Tag_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' The form is disposed on every close, so an instance cannot be shown again after OK or
        ' Cancel.
        Dispose()

    End Sub

    Private Sub Pre_Flight_Students_Tag_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' retain current loaded status if just a refresh
        If loaded = -1 Then Exit Sub

        Common_Scaling.Change_To_Arial_10_Font(Person_To_Report)

        ' The busy cursor stays on through population and is only released in the Shown handler.
        CursorBusy()

        ' *******************************************
        ' populate the checked list of people
        ' *******************************************

        Dim Temp_Text As String
        Dim Temp_Int As Integer
        Dim Temp_Int1 As Integer
        Dim Temp_Int2 As Integer

        ' A filter value other than 1, 2 or 3 matches no case, so the list stays empty and the
        ' caption and label keep their designer text.
        Select Case Class_Room_Tagging_filter

            Case 1 ' step thru students

                Text = "Student Tagging"
                Label1.Text = "Students"
                For pointer = 0 To Master_Table.Rows.Count - 1
                    Temp_Text = Master_Table.Rows(pointer)("Surname") & " " & Master_Table.Rows(pointer)("Name")
                    ' Val reads only the leading number, so "12ab" gives 12 and non-numeric text
                    ' gives 0.
                    Temp_Int = Val(Master_Table.Rows(pointer)("Student_Id"))
                    ListBuild(Person_To_Report, Temp_Text, Temp_Int)
                Next

            Case 2 ' step thru pickups

                Text = "Pickup Tagging"
                Label1.Text = "Pickups"
                For pointer = 0 To Master_Table.Rows.Count - 1
                    Temp_Text = Master_Table.Rows(pointer)("Surname") & " " & Master_Table.Rows(pointer)("Name")
                    Temp_Int1 = Val(Master_Table.Rows(pointer)("Adult_ID"))
                    ListBuild(Person_To_Report, Temp_Text, Temp_Int1)
                Next

            Case 3 ' step thru teachers

                Text = "Teacher Tagging"
                Label1.Text = "Teachers"
                For pointer = 0 To Master_Table.Rows.Count - 1
                    Temp_Text = Master_Table.Rows(pointer)("Surname") & " " & Master_Table.Rows(pointer)("Name")
                    Temp_Int2 = Val(Master_Table.Rows(pointer)("Teacher_ID"))
                    ListBuild(Person_To_Report, Temp_Text, Temp_Int2)
                Next

        End Select

        ' *************
        ' end of subrt
        ' *************

    End Sub

    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click

        ' With nothing checked the dialog stays open and pass1 is left as it was.
        If Not Person_To_Report.CheckedItems.Count > 0 Then
            MsgBox("Please Tag at least one person that you would like to appear in the report", MsgBoxStyle.Information, Pc)
        Else

            ' Global2_listbox is cleared first so it holds only this selection.
            Global2_listbox.Items.Clear()

            Dim index As Integer
            For Each itemChecked In Person_To_Report.CheckedItems

                ' get pointer to entry

                index = Person_To_Report.Items.IndexOf(itemChecked)

                ' The position from IndexOf lets ListItemD fetch the entry's stored ID. The
                ' display text is left blank because only the ID is passed on.
                ListBuild(Global2_listbox, "", ListItemD(Person_To_Report, index))

            Next

            pass1 = 0
            Close()

        End If

    End Sub

    Private Sub Pre_Flight_Students_Tag_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        loaded = -1
        CursorFree()

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click

        ' Global2_listbox is not touched on cancel, so callers must check pass1 before reading it.
        pass1 = -1
        Close()

    End Sub

    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click

        For x = 0 To Person_To_Report.Items.Count - 1 ' Tag All
            Person_To_Report.SetItemChecked(x, True)
        Next

    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click

        For x = 0 To Person_To_Report.Items.Count - 1 ' Untag All
            Person_To_Report.SetItemChecked(x, False)
        Next

    End Sub

End Class
