''' <summary>
''' Shows each venue project as a checkbox and stores the checked projects as venue alerts in
''' Tbl_Alert_Venue. On load the list is filled from Qry_Venue_Load_Project, and the projects
''' already saved in Tbl_Alert_Venue are ticked. Closing the form rewrites the table only if the
''' user toggled an item. When at least one project is checked, the ids are also sent on as one
''' message to Cloud_Venue_Booking. The shared change flag links loading, checking and closing.
''' </summary>
Public Class Venue_Alerts
    ''' <summary>
    ''' Dirty flag: 0 after loading finishes and -1 once any item is toggled; only -1 causes the
    ''' save on close.
    ''' </summary>
    Private change As Integer

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Venue_Alerts_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If change = -1 Then
                'delete all old items
                DB_Family_Edit_Single.OpenSE("Tbl_Alert_Venue")
                DB_Family_Edit_Single.DeleteAllRowsSE()
                DB_Family_Edit_Single.SaveSE()
                Dim Changes_Message As String = ""
                Dim Id_ As Integer
                Dim Items_Checked As Integer
                'add checked items 
                For i As Integer = 0 To Venue_options.Items.Count - 1
                    If Venue_options.GetItemChecked(i) Then
                        '[aa] Patch BG53 - try some others to get a value out
                        Id_ = CommonClass.ListItemD(Venue_options, i)
                        DB_Family_Edit_Single.AddRowSE()
                        DB_Family_Edit_Single.RowDataSE("Venue_Project_Id", Id_)
                        DB_Family_Edit_Single.UpdateRowSE()
                        ' Records that at least one project was checked.
                        Items_Checked = -1
                        ' The first id goes in as is and later ids are prefixed with "#", so ids 3
                        ' and 8 give "3#8".
                        If Len(Changes_Message) = 0 Then
                            Changes_Message = Id_
                        Else
                            Changes_Message += "#" & Id_
                        End If
                    End If
                Next
                ' With nothing checked, the table stays empty from the earlier save and no cloud
                ' message is sent.
                If Items_Checked = -1 Then
                    DB_Family_Edit_Single.SaveSE()
                    ' For ids 3 and 8 this passes "7☺3#8".
                    Cloud_Venue_Booking.Create_Cloud_Venue_Booking("7☺" & Changes_Message)
                End If
            End If
            Me.Dispose()
        Catch ex As Exception
            Dim Log_Data As String = ""
            ' Errors are logged rather than raised, and Dispose is skipped when one occurs before
            ' it.
            Error_Control.err("Venue Alerts Setup Form Closing", ex, Log_Data, 0)
        End Try
    End Sub

    Private Sub Venue_Alerts_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Venue_Alerts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Help_Setup.LoadHelp(Me)
            Common_Scaling.Change_To_Arial_10_Font(Venue_options)
            DB_Family_View_Single.OpenSV("Qry_Venue_Load_Project")
            For index As Integer = 0 To Startup_Shutdown.MaxRowSV
                ' Each project's name is the display text and its id is stored with it, which
                ' ListItemD reads back later.
                CommonClass.ListBuild(Venue_options, DB_Family_View_Single.ViewSV("Venue_project_Name", index), DB_Family_View_Single.ViewSV("Venue_project_id", index))
            Next
            'configured alert
            DB_Family_View_Single.OpenSV("Tbl_Alert_Venue")
            Dim Id_ As Integer
            ' Every saved id is compared with every list entry, and matching entries are ticked.
            For index As Integer = 0 To Startup_Shutdown.MaxRowSV
                '[aa] Patch BG53 - try some others to get a value out
                Id_ = DB_Family_View_Single.ViewSV("Venue_project_id", index)
                For index2 As Integer = 0 To Venue_options.Items.Count - 1
                    If Id_ = CommonClass.ListItemD(Venue_options, index2) Then
                        ' Ticking here raises ItemCheck and sets change to -1, so the flag must be
                        ' reset afterwards.
                        Venue_options.SetItemChecked(index2, True)
                    End If
                Next
            Next
            ' Clears the flag set by the programmatic ticks, so that only user edits count.
            change = 0
        Catch ex As Exception
            Dim Log_Data As String = ""
            Error_Control.err("Venue Alerts Setup Load", ex, Log_Data, 0)
        End Try
    End Sub

    '''''''''''''''''''''''''''''
    ' Button Controls
    '''''''''''''''''''''''''''''

    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Venue_options_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Venue_options.ItemCheck
        ' Any toggle counts, even one that is later undone, so closing then rewrites identical
        ' rows.
        change = -1
    End Sub

    Private Sub Venue_options_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Venue_options.SelectedIndexChanged

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
