''' <summary>
''' A picker form that lists commitment, marriage or funeral registry records in one of three grids,
''' chosen by pass5 being 1, 2 or 3, and lets the user tick rows whose record ids are handed back in
''' Global_pass1. Load fills the hidden lookup combo the chosen grid needs (commitment types for 1,
''' directors for 3). Shown then runs the matching loader, which uses that combo to turn stored ids
''' into display text, so Load must finish before Shown. Each loader picks surname or date ordering
''' from pass9 and appends PassH to its query. Process collects the ticked ids and closes the form,
''' and Cancel sets pass1 to -1 instead.
''' </summary>
Public Class Record_Selection

    Public Sub New()
        ' The two scaling calls bracket InitializeComponent, one running before the controls exist
        ' and one after.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Record_Selection_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The form disposes itself on closing, so each use needs a fresh instance.
        Dispose()
    End Sub

    Private Sub Record_Selection_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Key presses are passed to the help handler with the form's Tag, the same value the Help
        ' button uses.
        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Record_Selection_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim vWhatDoingString As String

        Try
            Change_To_Arial_10_Font(Commitment_find)
            Change_To_Arial_10_Font(Marriage_Find)
            Change_To_Arial_10_Font(Funeral_Find)

            ' Only the combo that the matching loader reads is filled; marriages map no ids, so
            ' pass5 = 2 builds none.
            If pass5 = 1 Then
                OpenSV("Qry_Registry_Comittment_list")
                For I = 0 To MaxRowSV
                    ' Each combo entry keeps its display text with its id, which ComboItemD later
                    ' reads back for matching.
                    ComboBuild(Commitment_Type, ViewSV("Commitment", I), ViewSV("Commitment_id", I))
                Next I
            End If
            If pass5 = 3 Then
                OpenSV("Qry_Registry_Director_list")
                For I = 0 To MaxRowSV
                    ComboBuild(Directors, ViewSV("Director", I), ViewSV("Director_id", I))
                Next I
            End If
        Catch ex As Exception
            vWhatDoingString = ""
            ' On failure the error is reported and the form still opens, but lookups left unfilled
            ' leave the type or director cells blank.
            err("Registry pre report load", ex, vWhatDoingString, 0)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_Cancel.Click

        ' Process never sets pass1, so this -1 is the only mark the cancel exit leaves.
        pass1 = -1

        Me.Close()

    End Sub

    Private Sub btn_Process_Click(sender As System.Object, e As System.EventArgs) Handles btn_Process.Click
        Dim vCount As Integer
        Dim vWhatDoingString As String

        Try

            Select Case pass5
                Case 1
                    ' The first pass only counts ticked rows so that Global_pass1 can be sized
                    ' before the ids are copied.
                    For I = 0 To Commitment_find.Rows.Count - 1
                        If Commitment_find.Rows(I).Cells(0).Value = True Then
                            vCount = vCount + 1
                        End If
                    Next I

                    ' ReDim sizes by upper bound, so three ticked rows give slots 0 to 3; the
                    ' second pass fills 0 to 2 and the last slot keeps its default.
                    ReDim Global_pass1(vCount)
                    vCount = 0
                    For I = 0 To Commitment_find.Rows.Count - 1
                        If Commitment_find.Rows(I).Cells(0).Value = True Then
                            ' Column 5 holds the commitment record id written by
                            ' load_Commitment_Records.
                            Global_pass1(vCount) = Commitment_find.Rows(I).Cells(5).Value
                            vCount = vCount + 1
                        End If
                    Next I
                Case 2
                    For I = 0 To Marriage_Find.Rows.Count - 1
                        If Marriage_Find.Rows(I).Cells(0).Value = True Then
                            vCount = vCount + 1
                        End If
                    Next I

                    ReDim Global_pass1(vCount)
                    vCount = 0
                    For I = 0 To Marriage_Find.Rows.Count - 1
                        If Marriage_Find.Rows(I).Cells(0).Value = True Then
                            ' Marriages keep their id in column 6 because the grid has both groom
                            ' and bride name columns.
                            Global_pass1(vCount) = Marriage_Find.Rows(I).Cells(6).Value
                            vCount = vCount + 1
                        End If
                    Next I
                Case 3
                    For I = 0 To Funeral_Find.Rows.Count - 1
                        If Funeral_Find.Rows(I).Cells(0).Value = True Then
                            vCount = vCount + 1
                        End If
                    Next I

                    ReDim Global_pass1(vCount)
                    vCount = 0
                    For I = 0 To Funeral_Find.Rows.Count - 1
                        If Funeral_Find.Rows(I).Cells(0).Value = True Then
                            ' Column 5 holds the funeral record id written by
                            ' load_funeral_Records.
                            Global_pass1(vCount) = Funeral_Find.Rows(I).Cells(5).Value
                            vCount = vCount + 1
                        End If
                    Next I
            End Select

            ' vCount is 0 when no row is ticked, or when pass5 is not 1 to 3. The form then stays
            ' open, though Global_pass1 has already been resized to a single slot.
            If vCount = 0 Then
                MsgBox("Please tag the people you want to send to the report before continuing", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Me.Close()

        Catch ex As Exception
            vWhatDoingString = ""
            err("Registry pre report process", ex, vWhatDoingString, 0)
        End Try

    End Sub

    Private Sub Record_Selection_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Records are loaded here rather than in Load so the lookup combos are filled first; only
        ' the grid for pass5 is made visible.
        Select Case pass5
            Case 1
                load_Commitment_Records()
                Commitment_find.Visible = True
            Case 2
                load_Marriage_Records()
                Marriage_Find.Visible = True
            Case 3
                load_funeral_Records()
                Funeral_Find.Visible = True
        End Select

    End Sub

    Sub load_Commitment_Records()
        Dim vRow, vCount As Integer
        Dim vWhatDoingString As String

        Try

            ' pass9 = -1 chooses the surname-ordered query and any other value the date-ordered
            ' one. PassH is placed between the table name and the semicolon, so it must be empty
            ' or valid trailing SQL.
            If pass9 = -1 Then
                OpenSV("SELECT * FROM [Qry_Registry_Find_Commitment_Order_Surname1] " & PassH & ";")
            Else
                OpenSV("SELECT * FROM [Qry_Registry_Find_Commitment_Order_Date1] " & PassH & ";")
            End If
            ' MaxRowSV is the last row index of the result OpenSV just opened, so the loop visits
            ' every returned row.
            For I = 0 To MaxRowSV
                vRow = Commitment_find.Rows.Add
                Commitment_find.Rows(vRow).Cells(1).Value = Date_Short_Time(ViewSV("Commitment_Date", I))

                ' vCount here holds the commitment type id, not a count.
                vCount = ViewSV("Commitment_Type", I)
                ' A linear scan matches the id against each combo entry; if none matches, cell 2
                ' stays empty.
                For vPlacement = 0 To Commitment_Type.Items.Count - 1
                    If ComboItemD(Commitment_Type, vPlacement) = vCount Then
                        Commitment_find.Rows(vRow).Cells(2).Value = Commitment_Type.Items(vPlacement).ToString
                        Exit For
                    End If
                Next


                Commitment_find.Rows(vRow).Cells(3).Value = ViewSV("Surname", I)
                Commitment_find.Rows(vRow).Cells(4).Value = ViewSV("Given", I)

                ' Process copies this id back out of column 5 for ticked rows.
                Commitment_find.Rows(vRow).Cells(5).Value = ViewSV("Commitment_Record_id", I)

            Next I
        Catch ex As Exception
            vWhatDoingString = ""
            err("Registry pre report Find load Commitment", ex, vWhatDoingString, 0)
        End Try
    End Sub

    Sub load_funeral_Records()
        Dim vRow, vCount As Integer
        Dim vWhatDoingString As String

        Try

            If pass9 = -1 Then
                OpenSV("SELECT * FROM [Qry_Registry_Find_funeral_Order_Surname1] " & PassH & ";")
            Else
                OpenSV("SELECT * FROM [Qry_Registry_Find_funeral_Order_Date1] " & PassH & ";")
            End If
            For I = 0 To MaxRowSV
                vRow = Funeral_Find.Rows.Add
                Funeral_Find.Rows(vRow).Cells(1).Value = Date_Short_Time(ViewSV("Funeral_Date", I))
                Funeral_Find.Rows(vRow).Cells(2).Value = ViewSV("Surname", I)
                Funeral_Find.Rows(vRow).Cells(3).Value = ViewSV("Given", I)

                ' vCount holds the director id; a director missing from the combo leaves cell 4
                ' blank.
                vCount = ViewSV("Funeral_Directors_Id", I)
                For vPlacement = 0 To Directors.Items.Count - 1
                    If ComboItemD(Directors, vPlacement) = vCount Then
                        Funeral_Find.Rows(vRow).Cells(4).Value = Directors.Items(vPlacement).ToString
                        Exit For
                    End If
                Next

                ' Process reads this column 5 id for ticked funeral rows.
                Funeral_Find.Rows(vRow).Cells(5).Value = ViewSV("Funeral_Record_id", I)

            Next I
        Catch ex As Exception
            vWhatDoingString = ""
            err("Registry pre report Find Find load Funerals", ex, vWhatDoingString, 0)
        End Try
    End Sub

    Sub load_Marriage_Records()
        Dim vRow As Integer
        Dim vWhatDoingString As String

        Try

            If pass9 = -1 Then
                OpenSV("SELECT * FROM [Qry_Registry_Find_Marriage_Order_Surname1] " & PassH & ";")
            Else
                OpenSV("SELECT * FROM [Qry_Registry_Find_Marriage_Order_Date1] " & PassH & ";")
            End If
            ' Marriage rows need no lookup, so every field is copied straight from the result.
            For I = 0 To MaxRowSV
                vRow = Marriage_Find.Rows.Add
                Marriage_Find.Rows(vRow).Cells(1).Value = Date_Short_Time(ViewSV("Marriage_Date", I))

                Marriage_Find.Rows(vRow).Cells(2).Value = ViewSV("Groom_Surname", I)
                Marriage_Find.Rows(vRow).Cells(3).Value = ViewSV("Groom_Given", I)
                Marriage_Find.Rows(vRow).Cells(4).Value = ViewSV("Bride_Surname", I)
                Marriage_Find.Rows(vRow).Cells(5).Value = ViewSV("Bride_Given", I)
                ' Process reads this column 6 id for ticked marriage rows.
                Marriage_Find.Rows(vRow).Cells(6).Value = ViewSV("Marriage_Record_id", I)

            Next I
        Catch ex As Exception
            vWhatDoingString = ""
            err("Registry pre report Find Find load Wedding", ex, vWhatDoingString, 0)
        End Try
    End Sub
    Private Sub btn_Help_Click(sender As System.Object, e As System.EventArgs) Handles btn_Help.Click
        ' Help is keyed by the form's Tag, so the help shown depends on what the Tag holds.
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        'tag all records on the find_screen

        Select Case pass5
            Case 1
                ' Item(0, I) is the tick column of row I, the same cell Process tests.
                For I = 0 To Commitment_find.RowCount - 1
                    Commitment_find.Item(0, I).Value = True
                Next
            Case 2
                For I = 0 To Marriage_Find.RowCount - 1
                    Marriage_Find.Item(0, I).Value = True
                Next
            Case 3
                For I = 0 To Funeral_Find.RowCount - 1
                    Funeral_Find.Item(0, I).Value = True
                Next
        End Select

    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        'untag all records on the find_screen

        Select Case pass5
            Case 1
                ' Clearing column 0 for every row means Process will find nothing ticked until
                ' rows are ticked again.
                For I = 0 To Commitment_find.RowCount - 1
                    Commitment_find.Item(0, I).Value = False
                Next
            Case 2
                For I = 0 To Marriage_Find.RowCount - 1
                    Marriage_Find.Item(0, I).Value = False
                Next
            Case 3
                For I = 0 To Funeral_Find.RowCount - 1
                    Funeral_Find.Item(0, I).Value = False
                Next
        End Select
    End Sub

End Class
