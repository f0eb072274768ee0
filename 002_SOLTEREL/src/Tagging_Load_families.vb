''' <summary>
''' Builds family tags from the rows of Master_Table into Master_Table2 while a progress bar
''' advances, then closes itself. When the form is shown, the Shown handler adds three columns to
''' Master_Table2 and walks Master_Table row by row, collecting the first and second given names for
''' each surname id. Each time the id changes, it passes the finished group to Save_info, which
''' composes a tag name and appends a row. Rows with the same surname id must be consecutive,
''' because an id that reappears later starts a new group.
''' </summary>
Public Class Tagging_Load_families

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Visitation_Load_data_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Visitation_Load_data_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try
            'Temp master table structure as rows are added (structure of table 'tagging'):
            'Column 0: Name (of tag)
            'Column 1: surname_id (surname id number)
            'Column 2: surname_id2 (surname id2 number) - copy of surname numbers.


            Startup_Shutdown.Master_Table2.Columns.Add("Name", GetType(String))
            Startup_Shutdown.Master_Table2.Columns.Add("surname_id", GetType(Integer))
            Startup_Shutdown.Master_Table2.Columns.Add("surname_id2", GetType(Integer))

            Dim surname_id1 As Integer = 0
            Dim surname_id2 As Integer = 0
            Dim surname_idx As Integer = 0

            Dim surname_txt As String = ""
            Dim first_name1_txt As String = ""
            Dim first_name2_txt As String = ""

            Dim stripe_id As Integer
            Dim family_exists As Integer

            'load details where 1 or 2 names available in family
            Dim x1 As Integer

            ' Math.Max keeps Maximum at 0 for an empty table, where count minus 1 would be -1.
            ' With no rows the loop never runs, and the final Save_info call adds nothing.
            ProgressBar.Maximum = Math.Max(0, Startup_Shutdown.Master_Table.Rows.Count - 1)

            For x = 0 To (Startup_Shutdown.Master_Table.Rows.Count - 1)

                ProgressBar.Value = x

                ProgressBar.Refresh()

                surname_id1 = Startup_Shutdown.Master_Table.Rows(x).Item(2)

                ' On the first row only, surname_id2 is seeded with that row's id, so the empty
                ' starting group is never saved; surname_idx = -1 stops this from repeating.
                If surname_idx = 0 Then
                    surname_id2 = surname_id1
                    surname_idx = -1
                End If

                ' This loop runs at most twice. On an id change it saves the previous group and
                ' resets the collected values, then the ids match and it exits. At that point
                ' stripe_id and surname_txt still hold the previous row's values.
                Do While 1 = 1

10:
                    If surname_id1 = surname_id2 Then

                        Exit Do

                    Else

                        surname_id2 = surname_id1

                        Call Save_info(first_name1_txt, first_name2_txt, surname_txt, stripe_id, family_exists)

                        first_name1_txt = ""
                        first_name2_txt = ""
                        family_exists = 0

                    End If
                Loop

                ' Column 4 is the name's position within its surname group: 1 and 2 fill the two
                ' name slots, and anything above 2 only sets the family flag. For example,
                ' positions 1, 2 and 3 for Smith with John and Mary give "Smith John & Mary &
                ' Family".
                x1 = Startup_Shutdown.Master_Table.Rows(x).Item(4)

                If x1 = 1 Then
                    first_name1_txt = Startup_Shutdown.Master_Table.Rows(x).Item(1)
                End If

                If x1 = 2 Then
                    first_name2_txt = Startup_Shutdown.Master_Table.Rows(x).Item(1)
                End If

                If x1 > 2 Then
                    'flag to show that there is a family (3 or more Christian names)
                    family_exists = -1
                End If

                surname_txt = Startup_Shutdown.Master_Table.Rows(x).Item(0)
                stripe_id = surname_id1

60:
            Next

            ' The last group has no following id change, so it is saved here.
            Call Save_info(first_name1_txt, first_name2_txt, surname_txt, stripe_id, family_exists)

            Close()

        Catch ex As Exception

            Dim location As String = ""
            ' Close is skipped on error, so the form stays open after the error is reported.
            Call Error_Control.err("Tagging load data window", ex, location, 0)

        End Try

    End Sub

    Sub Save_info(nm1 As String, nm2 As String, surname As String, sur_id As Integer, family_exists As Integer)

        'this adds the new tag to the tagging table

        Dim tagname As String = ""

        If Len(nm1) > 0 Or Len(nm2) > 0 Or family_exists = -1 Then

            If Len(nm1) > 0 And Len(nm2) > 0 Then
                tagname = surname + " " + nm1 + " & " + nm2

                If family_exists = -1 Then
                    tagname = tagname + " & Family"
                End If

            ElseIf Len(nm1) > 0 Or Len(nm2) > 0 Then

                ' With one name, the tag uses whichever slot is filled, so position 2 alone gives
                ' "Smith Mary".
                If Len(nm1) > 0 Then
                    tagname = surname + " " + nm1

                    If family_exists = -1 Then
                        tagname = tagname + " & Family"
                    End If

                Else
                    tagname = surname + " " + nm2

                    If family_exists = -1 Then
                        tagname = tagname + " & Family"
                    End If

                End If

            Else

                'two names are not available - family type with 3 ie Christian names
                If family_exists = -1 Then
                    ' A group with only rows at position 3 or higher gives "Smith Family".
                    tagname = surname + " Family"
                End If

            End If

            If Len(tagname) > 0 Then
                ' The surname id fills both id columns, matching the column order added in the
                ' Shown handler.
                Startup_Shutdown.Master_Table2.Rows.Add(New Object() {tagname, sur_id, sur_id})
            End If
        End If

    End Sub

    Private Sub ProgressBar_Click(sender As Object, e As EventArgs) Handles ProgressBar.Click

    End Sub

    Private Sub Tagging_Load_families_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
End Class
