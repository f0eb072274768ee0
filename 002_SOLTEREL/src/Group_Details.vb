''' <summary>
''' Shows and edits one group's leader, assistant, host, their phones, meeting day, start time,
''' address, frequency and comments, where pass1 identifies the group and PassA supplies its label.
''' Load fills the boxes from tbl_group_details and then clears change; after that, any edit in a
''' box sets change to -1. On close the edits are saved unless Cancel has set cancel to -1.
''' save_group inserts a row when the group has none and otherwise edits row 0, then sends the same
''' values to the cloud when Cloud_Active is -1. The Report button first saves any pending edits,
''' then sets shared report flags and runs report 108.
''' </summary>
Public Class Group_Details
    ''' <summary>
    ''' Set to -1 by the Cancel button so that FormClosing returns before saving.
    ''' </summary>
    Dim cancel As Integer
    ''' <summary>
    ''' A value of -1 means there are edits not yet saved; 0 means none since Load.
    ''' </summary>
    Dim change As Integer
    Dim key_order() As String = {"Leader", "Phone1", "Assistant", "Phone2", "Host", "Phone3", "day_date", "start", "Address", "Frequency"}

    Private Sub Group_Details_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Group_Details_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The shared report flags are reset before the cancel check, so every close path
            ' clears them, including Cancel, even after the Report button set them to -1.
            Group_Details_Report = 0
            Quick_Date_Suppress = 0
            Quick_Date_Active_Report = 0
            If cancel = -1 Then Exit Sub
            If change = -1 Then save_group()
        Catch ex As Exception
            err("Group Details Form Closing", ex)
        End Try
    End Sub

    Sub save_group()
        ' Str puts a leading space before a non-negative number, for example Str(12) gives " 12",
        ' so Trim keeps the SQL as group_id=12.
        OpenSE_NW("SELECT * FROM [tbl_group_details] WHERE [group_id]=" & Trim(Str(pass1)) & ";")
        ' A MaxRowSE_NW of -1 means no row matched, so a new row is added and Group_Id is written
        ' so that later loads find it.
        If MaxRowSE_NW = -1 Then
            AddRowSE_NW()
            RowDataSE_NW("leader", Trim(Leader.Text))
            RowDataSE_NW("assistant_leader", Trim(Assistant.Text))
            RowDataSE_NW("host", Trim(Host.Text))
            RowDataSE_NW("leader_phone", Trim(Phone1.Text))
            RowDataSE_NW("assistant_leader_phone", Trim(Phone2.Text))
            RowDataSE_NW("host_phone", Trim(Phone3.Text))
            RowDataSE_NW("Address", Trim(Address.Text))
            RowDataSE_NW("Day1", Trim(day_date.Text))
            RowDataSE_NW("Time1", Trim(start.Text))
            RowDataSE_NW("Frequency", Trim(Frequency.Text))
            RowDataSE_NW("Comments", Trim(Comments.Text))
            RowDataSE_NW("Group_Id", pass1)
            UpdateRowSE_NW()
        Else
            ' Only row 0 is edited; if several rows share the group_id, the others keep their
            ' values.
            EditSE_NW("leader", 0, Trim(Leader.Text))
            EditSE_NW("assistant_leader", 0, Trim(Assistant.Text))
            EditSE_NW("host", 0, Trim(Host.Text))
            EditSE_NW("leader_phone", 0, Trim(Phone1.Text))
            EditSE_NW("assistant_leader_phone", 0, Trim(Phone2.Text))
            EditSE_NW("host_phone", 0, Trim(Phone3.Text))
            EditSE_NW("Address", 0, Trim(Address.Text))
            EditSE_NW("Day1", 0, Trim(day_date.Text))
            EditSE_NW("Time1", 0, Trim(start.Text))
            EditSE_NW("Frequency", 0, Trim(Frequency.Text))
            EditSE_NW("Comments", 0, Trim(Comments.Text))
        End If
        ' This single save commits whichever branch ran, the insert or the edit.
        SaveSE_NW()
        If Cloud_Active = -1 Then
            ' Line breaks in the comments become "$@#" only in the cloud copy; the local row keeps
            ' vbCrLf.
            Dim newComments As String = Trim(Comments.Text).Replace(vbCrLf, "$@#")
            Create_Cloud_Group_Details_Record_Update(Trim(Leader.Text), Trim(Assistant.Text), Trim(Host.Text), Trim(Phone1.Text), Trim(Phone2.Text), Trim(Phone3.Text), Trim(Address.Text), Trim(day_date.Text), Trim(start.Text), Trim(Frequency.Text), Trim(newComments), pass1)
        End If
    End Sub

    Private Sub Group_Details_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        ' The two scaling calls bracket InitializeComponent, so the controls are created between
        ' the two scale-mode settings.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Group_Details_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            LoadHelp(Me)
            Group_Label.Text = PassA
            OpenSE("SELECT * FROM [tbl_group_details] WHERE [group_id]=" & Trim(Str(pass1)) & ";")
            If MaxRowSE > -1 Then
                Leader.Text = ViewSE("leader", 0)
                Assistant.Text = ViewSE("assistant_leader", 0)
                Host.Text = ViewSE("host", 0)
                Phone1.Text = ViewSE("leader_phone", 0)
                Phone2.Text = ViewSE("assistant_leader_phone", 0)
                Phone3.Text = ViewSE("host_phone", 0)
                Address.Text = ViewSE("Address", 0)
                day_date.Text = ViewSE("Day1", 0)
                start.Text = ViewSE("Time1", 0)
                Frequency.Text = ViewSE("Frequency", 0)
                Comments.Text = ViewSE("Comments", 0)
            End If
            ' Filling the boxes above fires TextChanged, which sets change to -1; resetting it
            ' here means only the user's later edits cause a save on close.
            change = 0
        Catch ex As Exception
            err("Group Details Load Event", ex)
        End Try

    End Sub

    Private Sub btn_Help_Click(sender As System.Object, e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_Cancel.Click
        cancel = -1
        Me.Close()
    End Sub

    Private Sub Leader_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Leader.KeyDown, Assistant.KeyDown, Host.KeyDown, Phone1.KeyDown, Phone2.KeyDown, Phone3.KeyDown, day_date.KeyDown, start.KeyDown, Frequency.KeyDown, Address.KeyDown
    End Sub

    Private Sub Leader_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Leader.KeyPress
    End Sub

    Private Sub Address_QueryContinueDrag(sender As System.Object, e As System.Windows.Forms.QueryContinueDragEventArgs) Handles Address.QueryContinueDrag
    End Sub

    Private Sub Leader_TextChanged(sender As System.Object, e As System.EventArgs) Handles Leader.TextChanged, Assistant.TextChanged, Host.TextChanged, Phone1.TextChanged, Phone2.TextChanged, Phone3.TextChanged, day_date.TextChanged, start.TextChanged, Frequency.TextChanged, Address.TextChanged, Comments.TextChanged
        ' One handler serves all eleven boxes, so an edit in any of them marks the form as
        ' changed.
        change = -1
    End Sub

    Private Sub Btn_Report_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Report.Click
        ' refresh group detail if required
        If change = -1 Then
            MsgBox("Before running the 'Group' Report the program is now going to save changes that have just been made to the group details", vbInformation, Pc)
            ' change stays -1 after this save, so closing the form saves the same values a second
            ' time.
            save_group()
        End If
        Quick_Date_Suppress = -1
        Quick_Date_Active_Report = -1
        Selected_report_To_run = 108
        ' These shared values limit report 108 to this group, by pass1 and by the PassA label.
        Quick_Date_dont_suppress_id = pass1
        Quick_Date_Group = PassA
        Group_Details_Report = -1
        ' The report is built only when Pre_Flight_Test returns something other than -1.
        If Pre_Flight_Check.Pre_Flight_Test <> -1 Then
            Format_Progress_Run = 1
            Build_Master_Table_Progress.ShowDialog()
            If Master_Table.Rows.Count = 0 Then
                MsgBox("No people found for placing on the report", vbInformation, Pc)
                ' The report flags stay set when this path exits; FormClosing clears them later.
                Exit Sub
            End If
            Basic_Report_Viewer = -1
            CursorBusy()
            Report_Pre_Setup()
            Report_Mode_Operation = 1
            Dim x As New Report_Viewer
            x.ShowDialog()
            ' The viewer is shown as a modal dialog, so it is disposed only after the user closes
            ' it.
            x.Dispose()
        End If
    End Sub
End Class
