''' <summary>
''' Lists adults with their pickup PINs in the Pickups grid and lets the user edit, test or blank
''' those PINs. Load fills the grid from Master_Table. It skips adults that the classroom filter
''' rejects, and it reads each PIN from table "P" or "I" according to the adult's Mode. Editing a
''' PIN cell flags the row and the shared change field. Save_Records writes only flagged rows, to
''' the online table for Mode 1 and to the offline table otherwise. Close, Delete and Test all call
''' Save_Records first, so pending edits are stored before they act. When Cloud_Active is set, each
''' write is also sent on as a ☺-separated record.
''' </summary>
Public Class Manage_Pin_Records
    Dim change As Int32
    ''' <summary>
    ''' Pending edits are saved on close before the form is disposed, so edited PINs are not lost.
    ''' </summary>
    Private Sub Sign_In_Out_Pin_Records_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Call Save_Records()
        Me.Dispose()

    End Sub
    Private Sub Sign_In_Out_Pin_Records_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'Detect Function Key Being Pressed
        Call LoadHelpKey(e, Me.Tag)
    End Sub
    Sub New()
        ' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set runs
        ' after it, so the scaling calls surround the designer layout.
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        'Enable auto scaling
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' Does nothing unless an edit set change, and change is cleared only after both tables save.
    ''' If SaveSE or SaveSE2 throws, the method exits with change still set, so the next call
    ''' retries the write.
    ''' </summary>
    Sub Save_Records()
        Dim Pass99Mode, Parent_Id As Int32
        Dim PIN As String
        Dim Pass99 As String
        Try
            Pass99 = ""
            If change = True Then
                ' Both tables are opened in full because the rows can belong to either table. Each
                ' row is then located with an adult_id filter.
                OpenSE("Tbl_Sign_Parent_Online")
                OpenSE2("Tbl_Sign_Parent_Offline")
                If Cloud_Active = True Then
                    ' Cloud payload starts with "44", and each changed row appends id, PIN and
                    ' mode. For example, adult 12 with PIN "abc" in mode 1 gives "44☺12☺abc☺1".
                    Pass99 = "44"
                End If
                For I = 0 To Pickups.Rows.Count - 1
                    ' Cell 5 marks rows whose PIN cell was edited. Cell 1 holds the PIN, cell 3
                    ' the adult id and cell 4 the Mode.
                    If Pickups.Rows(I).Cells(5).Value = True Then
                        Pass99Mode = Pickups.Rows(I).Cells(4).Value
                        Parent_Id = Pickups.Rows(I).Cells(3).Value
                        PIN = Pickups.Rows(I).Cells(1).Value
                        ' PINs longer than 30 characters are cut to their first 30 before saving.
                        If Len(PIN) > 30 Then
                            PIN = Left1(PIN, 30)
                        End If
                        If Pass99Mode = 1 Then
                            Try
                                ' When no row matches the adult id, indexing (0) throws. The catch
                                ' skips that adult and the loop goes on.
                                SE_LRow("adult_id=" & Str$(Parent_Id))(0)("PIN") = PIN
                            Catch ex As Exception
                                'Continue if record cannot be saved
                            End Try
                        Else
                            Try
                                SE2_LRow("adult_id=" & Str$(Parent_Id))(0)("PIN") = PIN
                            Catch ex As Exception
                                'Continue if record cannot be saved
                            End Try
                        End If
                        If Cloud_Active = True Then
                            Pass99 = Pass99 & "☺" & Parent_Id
                            Pass99 = Pass99 & "☺" & PIN
                            Pass99 = Pass99 & "☺" & Pass99Mode
                        End If
                    End If
                Next I

                Try
                    SaveSE()
                    SaveSE2()
                Catch ex As Exception
                    Call err("Saving P.I.N.", ex, "", 0)
                    Exit Sub
                End Try
                If Cloud_Active = True Then
                    Call Create_Cloud_People_Record(Pass99)
                End If
                change = False
            End If
        Catch ex As Exception
            Call err("Saving P.I.N.", ex, "", 0)
        End Try
    End Sub

    Private Sub Sign_In_Out_Pin_Records_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Call LoadHelp(Me)

            Call Change_To_Arial_10_Font(Pickups)
            ' The array is reset and only flags 8 and 15 are set before
            ' Setup_Class_Report_Data_Tables builds Master_Table and the "P" and "I" tables.
            ReDim Table_Switch(50)
            Table_Switch(8) = True
            Table_Switch(15) = True

            Call Setup_Class_Report_Data_Tables()
            Dim Mode, adult_id As Int32
            Dim PIN, LastName As String
            For I = 0 To Master_Table.Rows.Count - 1
                PIN = ""
                adult_id = Val(Master_Table.Rows(I).Item("adult_Id"))
                ' A result of 0 jumps to label 10 on Next, so this adult gets no grid row.
                If Class_Room_Tagging_filter_find(adult_id) = 0 Then
                    GoTo 10
                End If
                Mode = Master_Table.Rows(I).Item("Mode")
                If Mode = 1 Then
                    Dim TempDataRow As Object = DtsetMV0.Tables("P").Select("adult_id=" & Str$(adult_id))
                    If TempDataRow.length > 0 Then
                        ' Empty values leave PIN as "", and so does a missing row.
                        If Len(Vrow(TempDataRow(0)("PIN"))) > 0 Then
                            PIN = Vrow(TempDataRow(0)("PIN"))
                        End If
                    End If
                Else
                    Dim TempDataRow As Object = DtsetMV0.Tables("I").Select("adult_id=" & Str$(adult_id))
                    If TempDataRow.length > 0 Then
                        If Len(Vrow(TempDataRow(0)("PIN"))) > 0 Then
                            PIN = Vrow(TempDataRow(0)("PIN"))
                        End If
                    End If
                End If

                ' With pass36 set, adults without a PIN are hidden. Otherwise every adult that
                ' passes the filter is listed.
                If pass36 <> True OrElse Len(PIN) <> 0 Then
                    LastName = Master_Table.Rows(I).Item("Surname") & " " & Master_Table.Rows(I).Item("Name")
                    ' Column order is: tag box, PIN, "Surname Name", adult id, Mode.
                    Pickups.Rows.Add(New Object() {False, PIN, LastName, adult_id, Mode})
                End If
10:         Next
            Exit Sub
        Catch ex As Exception
            Call err("Loading P.I.N.", ex, "", 0)
        End Try
    End Sub

    Private Sub Pickups_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles Pickups.CellBeginEdit
        ' Only edits to the PIN column mark the row for Save_Records.
        If e.ColumnIndex = 1 Then
            Pickups.Rows(e.RowIndex).Cells(5).Value = True
            change = True
        End If
    End Sub

    Private Sub Pickups_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Pickups.CellContentClick
        Dim Pass6 As Int32
        Try
            If Pass6 = True Then Exit Sub

            ' The tag box in column 0 is toggled here and Tag_Amount tracks the count. For
            ' example, tagging two rows and untagging one leaves 1, so Delete stays enabled. At 0
            ' it is disabled.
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
            Call err("Pickup Records Cell Clicked", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        'Call Normal Window Help
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Delete_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Delete.Click
        Dim msg As Integer
        ' Tagged rows are counted directly from column 0 rather than taken from Tag_Amount.
        If Pickups.CurrentRow.Index = -1 Then
            MsgBox("Please Select a record first before attempting to delete it", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Dim Tagged As Integer = 0
        For K = 0 To Pickups.Rows.Count - 1
            If Pickups.Item(0, K).Value = True Then
                Tagged = Tagged + 1
            End If
        Next
        If Tagged = 0 Then
            msg = MsgBox("Please Tag at least one record for deleting first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        msg = MsgBox("Please confirm you wish to remove " & Tagged & " records", vbYesNo + vbCritical, Pc)
        If msg = vbNo Then
            Exit Sub
        End If

        ' Edits are saved first, so untagged rows keep their changes before tagged PINs are
        ' blanked.
        Call Save_Records()
        Dim Pass99 As String
        Dim Parent_Id, Mode As Integer
        Pass99 = ""
        For I = 0 To Pickups.Rows.Count - 1
            If Pickups.Item(0, I).Value = True Then
                ' Rows with an empty PIN get no database write. They stay tagged, so they are
                ' still removed from the grid below.
                If Len(Pickups.Rows(I).Cells(1).Value) > 0 Then
                    Parent_Id = Val(Pickups.Rows(I).Cells(3).Value)
                    Mode = Val(Pickups.Rows(I).Cells(4).Value)
                    If Mode = 1 Then
                        ' Only the matching adult's row is loaded, from the online table for Mode
                        ' 1 and from the offline table otherwise. Row 0 is the one blanked.
                        OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [Adult_id]=" & Parent_Id & ";")
                    Else
                        OpenSE("SELECT * FROM [tbl_Sign_Parent_Offline] Where [Adult_id]=" & Parent_Id & ";")
                    End If
                    If Cloud_Active = True Then
                        If Len(Pass99) = 0 Then
                            ' Each tagged adult adds a line "40☺id☺mode". Lines are joined with
                            ' Carriage_R and sent in one cloud call after the loop.
                            Pass99 = "40☺" & Parent_Id & "☺" & Mode
                        Else
                            Pass99 = Pass99 & Carriage_R & "40☺" & Parent_Id & "☺" & Mode
                        End If
                    End If
                    ' MaxRowSE of -1 means no row was found for that adult, so nothing is written.
                    If MaxRowSE > -1 Then
                        EditSE("PIN", 0, "")
                        Try
                            SaveSE()
                        Catch ex1 As Exception
                            'Keep the record in the list if it cannot be saved
                            Call err("Deleting P.I.N.", ex1, "", 0)
                            ' Untagging a row whose save failed keeps it in the grid.
                            Pickups.Item(0, I).Value = False
                        End Try
                    End If
                End If
            End If
        Next
        If Cloud_Active = True And Len(Pass99) > 0 Then
            Call Create_Cloud_People_Record(Pass99)
        End If

DoneIt:
100:    For I = 0 To Pickups.Rows.Count - 1
            If Pickups.Item(0, I).Value = True Then
                Pickups.Rows.Remove(Pickups.Rows(I))
                GoTo DoneIt
            End If
        Next
        Btn_Delete.Enabled = False
        ' After removal no tagged rows remain, so the count and the Delete button are reset.
        Tag_Amount.Text = 0
        MsgBox("Record(s) have now been deleted", vbInformation, Pc)

    End Sub

    Private Sub Sign_In_Out_Pin_Records_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Clears change once the form is shown, so only the user's own PIN edits cause a save.
        change = False
    End Sub

    Private Sub btn_Test_Click(sender As Object, e As EventArgs) Handles btn_Test.Click
        'Test for any duplicate PIN's for current record
        If Pickups.CurrentRow Is Nothing OrElse Pickups.CurrentRow.Index = -1 Then
            Exit Sub
        End If

        'Save any changed PIN's first
        Call Save_Records()
        Dim Mode As Integer = Pickups.Rows(Pickups.CurrentRow.Index).Cells(4).Value
        Dim Adult_Id As Integer = Pickups.Rows(Pickups.CurrentRow.Index).Cells(3).Value
        Dim PIN As String = Pickups.Rows(Pickups.CurrentRow.Index).Cells(1).Value
        ' Passes the current row's adult id, PIN and Mode, taken from grid columns 3, 1 and 4.
        Call Test_Pickup_PIN(Adult_Id, PIN, Mode)
    End Sub
End Class
