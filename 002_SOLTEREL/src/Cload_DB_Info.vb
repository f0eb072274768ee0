''' <summary>
''' Builds a comparison table that shows, for each of several stored data sets, the time stamp saved
''' with the local copy beside the last-modified date of the matching .Ntw file in the folder held
''' in Drop_Box_folder. On load it adds one row to Conflict_List for each data set that has at least
''' one of the two dates. It then compares the two date columns row by row and sets the sync1 and
''' sync2 labels from the result. Church-specific sets put Cloud_church_pos into both the local
''' subfolder and the cloud file name, and the other sets use fixed names.
''' </summary>
Public Class Cload_DB_Info

    Private Sub Cload_DB_Info_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Cload_DB_Info_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

    End Sub

    Public Sub New()
        MyBase.New()
        ' The first scaling helper runs before any controls exist and the second runs after
        ' InitializeComponent has built them, so InitializeComponent must stay between the two
        ' calls.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Cload_DB_Info_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' On Error Resume Next
        Change_To_Arial_10_Font(Conflict_List)
        Dim Loaded_Date As String = ""
        Dim Cloud_date As String = ""
        'Global Section
        Loaded_Date = Get_Time_Stamp(Local_Path & "Cloud\Global\Time_Stamp.dat")
        ' FileDateTime returns a Date, which is turned into text in the current culture's format
        ' when it is stored in a String. The local column holds whatever text Get_Time_Stamp
        ' returns, so two rows match only if both dates are written in exactly the same text form.
        ' If the file is missing, Cloud_date stays empty.
        If My.Computer.FileSystem.FileExists(Drop_Box_folder & "Global_DB.Ntw") Then Cloud_date = FileDateTime(Drop_Box_folder & "Global_DB.Ntw")
        ' A row appears when either side has a date. For example, a local stamp with no cloud file
        ' gives a row with an empty cloud column, and that row later counts as a mismatch.
        If Len(Loaded_Date) > 0 Or Len(Cloud_date) > 0 Then
            Conflict_List.Rows.Add("Global DataBase", Loaded_Date, Cloud_date)
        End If
        'Family Section
        Loaded_Date = "" : Cloud_date = ""
        ' With Cloud_church_pos equal to "3", this reads Cloud\Church3\Time_Stamp.dat and checks
        ' 3_Family_DB.Ntw.
        Loaded_Date = Get_Time_Stamp(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Time_Stamp.dat")
        If My.Computer.FileSystem.FileExists(Drop_Box_folder & Cloud_church_pos & "_Family_DB.Ntw") Then Cloud_date = FileDateTime(Drop_Box_folder & Cloud_church_pos & "_Family_DB.Ntw")
        If Len(Loaded_Date) > 0 Or Len(Cloud_date) > 0 Then
            Conflict_List.Rows.Add("Family DataBase", Loaded_Date, Cloud_date)
        End If

        'Family Portraits
        Loaded_Date = "" : Cloud_date = ""
        Loaded_Date = Get_Time_Stamp(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Portrait\Time_Stamp.dat")
        If My.Computer.FileSystem.FileExists(Drop_Box_folder & Cloud_church_pos & "_Portrait.Ntw") Then Cloud_date = FileDateTime(Drop_Box_folder & Cloud_church_pos & "_Portrait.Ntw")
        If Len(Loaded_Date) > 0 Or Len(Cloud_date) > 0 Then
            Conflict_List.Rows.Add("Family Portraits", Loaded_Date, Cloud_date)
        End If

        'Family Notes
        Loaded_Date = "" : Cloud_date = ""
        Loaded_Date = Get_Time_Stamp(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Nbook\Time_Stamp.dat")
        If My.Computer.FileSystem.FileExists(Drop_Box_folder & Cloud_church_pos & "_Nbook.Ntw") Then Cloud_date = FileDateTime(Drop_Box_folder & Cloud_church_pos & "_Nbook.Ntw")
        If Len(Loaded_Date) > 0 Or Len(Cloud_date) > 0 Then
            Conflict_List.Rows.Add("Family Notes", Loaded_Date, Cloud_date)
        End If

        'Letters
        Loaded_Date = "" : Cloud_date = ""
        Loaded_Date = Get_Time_Stamp(Local_Path & "Cloud\Letter\Time_Stamp.dat")
        If My.Computer.FileSystem.FileExists(Drop_Box_folder & "Letter.Ntw") Then Cloud_date = FileDateTime(Drop_Box_folder & "Letter.Ntw")
        If Len(Loaded_Date) > 0 Or Len(Cloud_date) > 0 Then
            Conflict_List.Rows.Add("Custom Letters", Loaded_Date, Cloud_date)
        End If

        'Custom Reports
        Loaded_Date = "" : Cloud_date = ""
        Loaded_Date = Get_Time_Stamp(Local_Path & "Cloud\Custom\Time_Stamp.dat")
        If My.Computer.FileSystem.FileExists(Drop_Box_folder & "Reports.Ntw") Then Cloud_date = FileDateTime(Drop_Box_folder & "Reports.Ntw")
        If Len(Loaded_Date) > 0 Or Len(Cloud_date) > 0 Then
            Conflict_List.Rows.Add("Custom Directories / Reports", Loaded_Date, Cloud_date)
        End If

        'Emails
        Loaded_Date = "" : Cloud_date = ""
        Loaded_Date = Get_Time_Stamp(Local_Path & "Cloud\Email\Time_Stamp.dat")
        If My.Computer.FileSystem.FileExists(Drop_Box_folder & "Emails.Ntw") Then Cloud_date = FileDateTime(Drop_Box_folder & "Emails.Ntw")
        If Len(Loaded_Date) > 0 Or Len(Cloud_date) > 0 Then
            Conflict_List.Rows.Add("Email & Signature Templates", Loaded_Date, Cloud_date)
        End If

        'SMS 
        Loaded_Date = "" : Cloud_date = ""
        Loaded_Date = Get_Time_Stamp(Local_Path & "Cloud\SMS\Time_Stamp.dat")
        If My.Computer.FileSystem.FileExists(Drop_Box_folder & "SMS.Ntw") Then Cloud_date = FileDateTime(Drop_Box_folder & "SMS.Ntw")
        If Len(Loaded_Date) > 0 Or Len(Cloud_date) > 0 Then
            Conflict_List.Rows.Add("SMS Templates", Loaded_Date, Cloud_date)
        End If

        'Audio 
        Loaded_Date = "" : Cloud_date = ""
        Loaded_Date = Get_Time_Stamp(Local_Path & "Cloud\Audio\Time_Stamp.dat")
        If My.Computer.FileSystem.FileExists(Drop_Box_folder & "Audio.Ntw") Then Cloud_date = FileDateTime(Drop_Box_folder & "Audio.Ntw")
        If Len(Loaded_Date) > 0 Or Len(Cloud_date) > 0 Then
            Conflict_List.Rows.Add("Audio Files", Loaded_Date, Cloud_date)
        End If

        'Check if in sync
        Dim in_sync As Integer = 0
        ' The loop stops at the first row whose two dates differ, because one difference is enough
        ' to report that the data is out of sync.
        For count = 0 To Conflict_List.Rows.Count - 1
            ' The two cell values are compared as text through late binding, so the dates must
            ' match character for character.
            If Conflict_List.Rows(count).Cells(1).Value <> Conflict_List.Rows(count).Cells(2).Value Then
                ' Assigning True to an Integer stores -1. Only the fact that the value is no
                ' longer zero is tested below.
                in_sync = True
                Exit For
            End If
        Next
        ' A table with no rows also reaches this branch, so having nothing to compare is reported
        ' the same way as a full match.
        If in_sync = 0 Then
            sync1.Visible = True
            sync2.Visible = True
        Else
            ' In this branch only sync1 is changed, and sync2 keeps its designer state.
            sync1.Visible = True
            sync1.Text = "Local and Cloud databases are not in sync"
        End If

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
End Class
