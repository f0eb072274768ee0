''' <summary>
''' Edits the list of absence periods for one roster person and writes the list back to
''' tbl_roster_absence when the form closes. The caller passes the person's name, duty text and id
''' through PassB, PassC and pass1 before the form loads. Load fills the absence list from the
''' table. The add and remove buttons change only the on-screen list and set change to -1.
''' FormClosed then replaces every stored row for the person with the current list, unless Cancel
''' set dont_save, and also sends the same set to the cloud when Cloud_Active is -1.
''' </summary>
Public Class Roster_Absence_Single
    ''' <summary>
    ''' Set to -1 only by Cancel, so FormClosed skips saving; it stays 0 for a normal close.
    ''' </summary>
    Dim dont_save As Integer
    Dim avail_person_id As Integer
    ''' <summary>
    ''' Set to -1 by add or remove; while it stays 0, closing writes nothing, so an untouched list
    ''' leaves the table as it was.
    ''' </summary>
    Dim change As Integer
    Private Sub Roster_Absence_Single_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        '**************************************************************************
        ' Form closed so lets save
        '**************************************************************************
        Try
            If dont_save = 0 Then
                If change = -1 Then
                    Dim Cloud_String As String = ""
                    Dim f1 As String
                    Dim t1 As String

                    ' Saving is a full replace: all existing rows for this person are deleted and
                    ' the whole list is rewritten. Removed entries are dropped this way, and
                    ' removing everything leaves the person with no rows.
                    Call OpenSE("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & avail_person_id & ";")
                    Call DeleteAllRowsSE()

                    For x = 0 To absence.Items.Count - 1

                        Call AddRowSE()
                        Call RowDataSE("roster_people_id", avail_person_id)
                        ' Columns 2 and 3 hold the from and to text that ListBuild8 stored when
                        ' the item was added in Load or btn_add_Click.
                        f1 = ListItemD8(absence, 2, x)
                        t1 = ListItemD8(absence, 3, x)
                        Call RowDataSE("absent_from", f1)
                        Call RowDataSE("absent_to", t1)
                        Call UpdateRowSE()

                        If Cloud_Active = -1 Then
                            If Len(Cloud_String) = 0 Then
                                ' Each period becomes from%to, and later periods are joined with
                                ' @. With two periods the result is A%B@C%D, where each letter is
                                ' a converted date.
                                Cloud_String = Convert_Date_For_Cloud(CDate(f1)) & "%" & Convert_Date_For_Cloud(CDate(t1))
                            Else
                                Cloud_String = Cloud_String & "@" & Convert_Date_For_Cloud(CDate(f1)) & "%" & Convert_Date_For_Cloud(CDate(t1))
                            End If
                        End If

                    Next
                    Call SaveSE()
                    If Cloud_Active = -1 Then
                        ' Sent once after the local save, with the person id and the joined
                        ' periods. An empty list sends an empty period part.
                        Call Create_Cloud_Roster_Record_Update("37☺" & avail_person_id & "☺" & Cloud_String)
                    End If

                End If
            End If
            MyBase.Dispose()

        Catch ex As Exception
            Call err("Roster Absence Single process", ex, "", 0)
            '**************************************************************************
            'End of error
            '**************************************************************************
        End Try

    End Sub

    Private Sub Roster_Absence_Single_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        '**************************************************************************
        ' Key Down
        '**************************************************************************
        Call LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()
        '**************************************************************************
        ' Call Scale mode and start
        '**************************************************************************
        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Roster_Absence_Single_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '**************************************************************************
        ' Absences for rosters 
        '**************************************************************************
        Dim f As String
        Dim t As String
        Dim ftx As String

        Try

            Call LoadHelp(Me)
            ' These globals must be set by the opening code before the form is shown; pass1
            ' decides which person's rows are read now and replaced on close.
            Person.Text = PassB
            duty_label.Text = PassC
            avail_person_id = pass1

            Call OpenSV("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & avail_person_id & ";")
            ' Each stored row is shown as "from to to" text, with the from and to values kept
            ' alongside it for the save.
            For x1 = 0 To MaxRowSV

                '**************************************************************************
                ' Format date and time
                '**************************************************************************
                f = Date_Short_Time(ViewSV("absent_from", x1))
                t = Date_Short_Time(ViewSV("absent_to", x1))

                '**************************************************************************
                'Working Date
                '**************************************************************************
                ftx = f + " to " + t
                Call ListBuild8(absence, ftx, 0, f, t)

            Next
            ' Marks the freshly loaded list as unchanged, so closing without edits does not
            ' rewrite the table.
            change = 0

            '**************************************************************************
            ' End of error
            '**************************************************************************
        Catch ex As Exception
            Call err("Roster Absence Single load", ex, "", 0)

        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        '**************************************************************************
        ' Close form - and save
        '**************************************************************************
        Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        '**************************************************************************
        ' Cancel - close form without saving
        '**************************************************************************
        dont_save = -1
        Close()
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        '**************************************************************************
        ' Call help
        '**************************************************************************
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_add_Click(sender As Object, e As EventArgs) Handles btn_add.Click
        '**************************************************************************
        ' Add single stand down date
        '**************************************************************************
        Dim f As String
        Dim t As String
        Dim ftx As String

        f = Date_Short_Time(date_from.Value)
        t = Date_Short_Time(date_to.Value)
        ' The ordering call comes before the description is built, so the duplicate check below
        ' compares the same text that gets stored.
        Call Correct_Date_Order(f, t)
        ftx = f + " to " + t
        For x = 0 To absence.Items.Count - 1
            ' Duplicates are found by matching display text, so only an identical from and to pair
            ' is refused.
            If ListDesc(absence, x) = ftx Then
                x = MsgBox("This absence has already been entered for this person", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        Next
        change = -1
        Call ListBuild8(absence, ftx, 0, f, t)
    End Sub

    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click
        '**************************************************************************
        ' Remove single stand down date
        '**************************************************************************
        If absence.SelectedIndex = -1 Then
            MsgBox("Please choose which an absence record you would like to delete first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If MsgBox("Are you sure that you wish to remove this absence record", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then Exit Sub
        change = -1
        absence.Items.RemoveAt(absence.SelectedIndex)
        ' The selection is gone after the removal, so the button stays off until
        ' absence_SelectedIndexChanged sees a new selection.
        btn_remove.Enabled = False
    End Sub

    Private Sub absence_SelectedIndexChanged(sender As Object, e As EventArgs) Handles absence.SelectedIndexChanged
        '**************************************************************************
        ' Activate remove button
        '**************************************************************************
        If absence.SelectedIndex > -1 Then btn_remove.Enabled = True
    End Sub
    ''' <summary>
    ''' Stays 0 until the form is first shown, then becomes -1.
    ''' </summary>
    Dim loaded As Integer
    Private Sub date_from_ValueChanged(sender As Object, e As EventArgs) Handles date_from.ValueChanged
        '**************************************************************************
        ' Keep the to date in step with the from date
        '**************************************************************************
        If loaded <> 0 Then date_to.Value = date_from.Value
    End Sub

    Private Sub Roster_Absence_Single_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Set here rather than in Load, so the from-to copying in date_from_ValueChanged starts
        ' only after the form is on screen.
        loaded = -1
    End Sub
End Class
