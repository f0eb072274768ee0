Imports System.IO

Public Class Roster_Clearance_Progress

    'due to the Cloud system, creating a temporary insert file was needed, and is basically created from the autobuild file

    Dim AutoBuild_Cloud_Writer As StreamWriter                                      'file handle

    Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roster_Auto_Build_Progress_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Repaints before the long run, which blocks the UI thread.
        Me.Refresh()
        Application.DoEvents()                                                      'allow application to "keep up"

        Dim full_path As String = ""                                                'only used if cloud selected
        If Cloud_Active = -1 Then                                                   'Cloud Live

            '==Create a temporary extra file for the roster autobuild
            'This is only used for roster duties NOT laypeople

            Try
                full_path = Cloud_Roster.Cloud_File_Roster_Update()                 'returns the location path (name) of the cloud file
                ' If opening fails, the writer stays Nothing and every later write goes to
                ' Cloud_Error_Message.
                AutoBuild_Cloud_Writer = New StreamWriter(full_path, True)          'open for append
            Catch ex As Exception
            End Try

        End If
        Build_Roster_Start()

        If Cloud_Active = -1 Then
            '==Close and add it
            'Build_Roster_Start writes to this file
            Try
                AutoBuild_Cloud_Writer.Close()                                      'close this writer
                AutoBuild_Cloud_Writer.Dispose()                                    'and just incase as well
                ' Deletes the update file when nothing was written to it.
                If My.Computer.FileSystem.GetFileInfo(full_path).Length = 0 Then
                    'empty file
                    System.IO.File.Delete(full_path)
                End If
            Catch ex As Exception

            End Try
        End If

        Me.Close()                                                                'Clear from memory

    End Sub
    Sub Create_Cloud_AutoBuild_Roster_Duty_Update(Data_To_Save As String)           'ROSTER        adds to an existing file 

        Try
            AutoBuild_Cloud_Writer.WriteLine(Data_To_Save)                          'save this
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub


    Dim DB_Start_Date As String
    Dim DB_Finish_Date As String
    Dim duty_id As Integer
    Sub Build_Roster_Start()

        '==create the roster clear

        Dim message_display As String
        Try
            DB_Start_Date = PassA
            DB_Finish_Date = PassB
            Fix_actual_Dates(DB_Start_Date, DB_Finish_Date)
            ' The owner must be a Roster_Clearance, otherwise the cast fails into the error
            ' handler.
            For x As Integer = 0 To CType(Me.Owner, Roster_Clearance).Order.Items.Count - 1
                'If row is picked
                If CType(Me.Owner, Roster_Clearance).Order.GetItemChecked(x) = True Then
                    duty_id = ListItemD(CType(Me.Owner, Roster_Clearance).Order, x)
                    clean_out()
                End If
            Next

            ' Fills the bar at the end, because the per-row loop always stops short of the
            ' maximum.
            Progress.Value = Progress.Maximum

            MsgBox("Clearance Complete!", vbOKOnly + vbInformation, Pc)

        Catch ex As Exception
            message_display = ""
            err("Roster Clearance Run ", ex, message_display, 0)
        End Try

    End Sub

    Sub clean_out()

        ' This runs once for every checked duty and empties the whole max table, whatever the date
        ' range.
        If Roster_Auto_Build_Options.enable_max_in.Checked = True Or Roster_Auto_Build_Options.enable_team_max_in.Checked = True Then
            'For max clear

            DB_Family_Edit_Single.OpenSE("tbl_roster_max_table")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            DB_Family_Edit_Single.SaveSE()

        End If
        Dim add_more_1 As String = " AND ([date1] >=#" & DB_Start_Date & "# AND [date1] <= #" & DB_Finish_Date & "#) "
        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_roster_build_clear] WHERE [Duty_id]=" & duty_id & add_more_1 & ";")
        Dim rw_Info_Single As Integer
        ' MaxRowSV is the last row index, so -1 means no rows and the loop below never runs. The
        ' maximum is held at 1 in that case.
        If MaxRowSV > -1 Then
            Progress.Maximum = MaxRowSV
        Else
            Progress.Maximum = 1
        End If
        Dim rw_Info_single_count As Integer = 0
        'Progress totals

        For rw_Info_Single = 0 To MaxRowSV
            ' The counter runs from 1 to MaxRowSV+1, but the bar only moves while it is below the
            ' maximum. This keeps Value from ever passing Maximum. For example, 3 rows give
            ' Maximum 2 and counts 1, 2, 3, so only 1 is shown.
            rw_Info_single_count += 1
            'Increment progress bar
            If rw_Info_single_count < Progress.Maximum Then
                Progress.Value = rw_Info_single_count
                Progress.Refresh()
            End If
            Dim roster_people_id As Integer = ViewSV("roster_people_id", rw_Info_Single)
            Dim date_id As Integer = ViewSV("date_id", rw_Info_Single)
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_build] WHERE [roster_people_id]=" & roster_people_id & " AND [Date_id]=" & date_id & ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            DB_Family_Edit_Single.SaveSE()
        Next
        If Cloud_Active = -1 Then
            ' One record per duty, written after its rows are deleted. It carries the same date
            ' clause used in the query.
            Create_Cloud_AutoBuild_Roster_Duty_Update("18" & "☺" & duty_id & "☺" & add_more_1)
        End If

    End Sub
    Private Sub Roster_Clearance_Progress_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub


    Private Sub Roster_Clearance_Progress_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
End Class
