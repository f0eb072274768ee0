''' <summary>
''' Shows the library reservations held by one person and lets the user tick and delete them. On
''' load the header label is built from PassA and PassB, the person id is taken from pass1, and
''' Load_Records fills the Reserved grid from qry_library_reserved_load filtered by library_id and
''' that id. Ticking column 0 updates a counter that enables btn_remove. Removal deletes the
''' matching tbl_library_on_hold rows, passes the removed asset ids to Create_Cloud_Library when
''' Cloud_Active is set, then reloads the grid.
''' </summary>
Public Class Library_Indvidual_Reserve_Details
    Dim current_id As Integer
    Dim selected As Integer

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Library_Indvidual_Reserve_Details_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The scaling calls bracket InitializeComponent: the auto mode is set before the controls are
    ''' created and the rescale is applied after they exist.
    ''' </summary>
    Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Library_Indvidual_Reserve_Details_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try
            Audit_label.Text = "Reserves for " & PassA & " " & PassB
            ' current_id must be set before Load_Records, because both the grid query and the
            ' later deletes filter on it.
            current_id = pass1
            Common_Scaling.Change_To_Arial_10_Font(Reserved)
            Load_Records()
        Catch ex As Exception
            Error_Control.err("Library Reserve Details Load", ex, "", 0)
        End Try
    End Sub
    Sub Load_Records()
        Dim col1 As String
        Dim col2 As String
        Dim col3 As String
        Dim col4 As String
        Dim col5 As String
        Dim col6 As String
        Dim col7 As String
        Dim col8 As String
        Dim col9 As String
        Dim current_status As String
        Reserved.Rows.Clear()
        ' The grid has just been cleared and every row is added unticked, so the tick counter
        ' restarts at zero.
        selected = 0
        OpenSV("SELECT * FROM [qry_library_reserved_load] where [library_id] = " & library_id & " AND [Person_id]=" & current_id & ";")
        ' The loop runs from 0 up to MaxRowSV inclusive, so MaxRowSV is taken as the last row
        ' index of the opened result.
        For i = 0 To MaxRowSV
            col1 = ViewSV("asset_id", i)
            col2 = ViewSV("ISBN", i)
            col3 = ViewSV("title", i)
            col4 = Date_short_AND_Time(ViewSV("on_hold_date", i))
            col5 = ViewSV("email_sent", i)
            col6 = ViewSV("sms_sent", i)
            Dim col7A As String = ViewSV("phone_call", i)
            ' Each contact column shows only whether a value is stored: an email_sent with any
            ' text becomes "Yes", and an empty one becomes "No".
            If Len(col5) > 0 Then
                col7 = "Yes"
            Else
                col7 = "No"
            End If
            If Len(col6) > 0 Then
                col8 = "Yes"
            Else
                col8 = "No"
            End If
            If Len(col7A) > 0 Then
                col9 = "Yes"
            Else
                col9 = "No"
            End If
            current_status = ""
            ' Status codes 1 to 6 map to display text; any other code leaves the status column
            ' blank.
            Select Case ViewSV("status", i)
                Case 1
                    current_status = "On Shelf"
                Case 2
                    current_status = "On Loan"
                Case 3
                    current_status = "On Hold"
                Case 4
                    current_status = "In Repair"
                Case 5
                    current_status = "Lost"
                Case 6
                    current_status = "Archived"
            End Select
            ' The column order is tick, asset id, ISBN, status, title, hold date, email, SMS,
            ' phone. btn_remove_Click reads column 1 back as the asset id.
            Reserved.Rows.Add(False, col1, col2, current_status, col3, col4, col7, col8, col9)
        Next

    End Sub

    Private Sub Reserved_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Reserved.CellContentClick
        If Reserved.Rows.Count > 0 Then 'stops error if called when reservations does not exist
            ' Only the checkbox column is handled. The code flips the value itself and keeps
            ' selected in step, so btn_remove is enabled only while at least one row is ticked.
            If Reserved.CurrentCell.ColumnIndex = 0 Then
                If Reserved.CurrentRow.Index > -1 Then
                    If Reserved(0, Reserved.CurrentRow.Index).Value = False Then
                        Reserved(0, Reserved.CurrentRow.Index).Value = True
                        selected += 1

                    Else
                        Reserved(0, Reserved.CurrentRow.Index).Value = False
                        selected -= 1
                    End If
                    If selected > 0 Then
                        btn_remove.Enabled = True
                    Else
                        btn_remove.Enabled = False
                    End If

                End If
            End If
        End If

    End Sub


    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click
        ' This local selected hides the form field. It starts at 0 and becomes -1 at the first
        ' ticked row, so 0 afterwards means nothing is ticked.
        Dim selected As Integer
        Dim answer As Integer
        Dim Cloud_Create As String
        Dim pass1 As Integer

        Try
            For i = 0 To Reserved.Rows.Count - 1
                If Reserved(0, i).Value = True Then
                    selected -= 1
                    Exit For
                End If
            Next
            If selected = 0 Then
                MsgBox("Please select which records that you wish to remove", vbOKOnly + vbInformation, Pc)
                Exit Sub
            End If
            answer = MsgBox("Please confirm that you wish to remove the records that have been tagged", vbYesNo + vbQuestion, Pc)
            ' 7 is the vbNo result, so declining the confirmation leaves every row untouched.
            If answer = 7 Then
                Exit Sub
            End If
            Cloud_Create = ""
            For i = 0 To Reserved.Rows.Count - 1
                If Reserved(0, i).Value = True Then
                    pass1 = Val(Reserved(1, i).Value)
                    ' For each ticked row, every on-hold row for that asset and this person is
                    ' deleted, and SaveSE commits the deletion before the next row is handled.
                    OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id]=" & pass1 & " AND [Person_id]= " & current_id & ";")
                    DeleteAllRowsSE()
                    SaveSE()
                    If Cloud_Active = -1 Then
                        ' This builds a '#'-separated id list; for example, ticked assets 12 and
                        ' 15 give "12#15".
                        If Len(Cloud_Create) = 0 Then
                            Cloud_Create = pass1
                        Else
                            Cloud_Create = Cloud_Create & "#" & pass1
                        End If
                    End If
                End If
            Next
            If Cloud_Active = -1 Then 'move entire record to cloud
                If Len(Cloud_Create) > 0 Then
                    Convert_Date_For_Cloud(Now)
                    Create_Cloud_Library("11☺" & Cloud_Create & "☺" & current_id)
                End If
            End If
            pass4 = -1
            btn_remove.Enabled = False
            ' Reloading rebuilds the grid without the removed rows and resets the form's selected
            ' counter to 0, which matches the disabled button.
            Load_Records()
            answer = MsgBox("All items selected have been removed", vbOKOnly + vbInformation, Pc)
        Catch ex As Exception
            Error_Control.err("Library Reserve Details Remove", ex, "", 0)
        End Try
    End Sub

End Class
