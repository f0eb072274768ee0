' Lists the update files waiting in Drop_Box_Guest_Session_Folder for the Cloud, lets the user
' delete one, and opens the database info, sync and log dialogs. On load, Setup_Syn_Monitor fills
' three parallel arrays of suffix patterns, display names and delete ids. The form then walks the
' folder's files oldest first and adds grid rows. Files with the Cloud_church_pos prefix are
' grouped by suffix through Load_New_Areas_Records, and CLN, CLP and CLU files are also labelled
' with a family name from Get_Family_Names; other files get a label chosen by their extension. The
' grid's third column holds either a delete id or a file name, which tells the delete button what
' to remove.
Imports System.IO
Public Class Cloud_Sync_Info

    ''' <summary>
    ''' Parallel arrays of 101 slots filled by Setup_Syn_Monitor; the same index k links a suffix
    ''' pattern, its display name and its delete id, and an empty suffix marks the end of the used
    ''' entries.
    ''' </summary>
    Dim Cloud_Suffex(100) As String
    Dim Cloud_Name(100) As String
    Dim Cloud_Delete_id(100) As Integer
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    Private Sub Cloud_DB_Status_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dispose()
    End Sub
    Private Sub Cloud_Sync_Info_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        LoadHelpKey(e, Tag)
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)    'note this MUST be the last instruction in the new call
    End Sub
    ''' <summary>
    ''' Adds one summary row for the group whose pattern ends in the same three letters as f, not
    ''' one row per file. For example, three matching files in a group named Records give the row "3
    ''' Records", while a single file shows just "Records". The method runs once for every file, so
    ''' the scan of column 0 stops later files of the same group from adding the row again. The
    ''' third cell gets the group's delete id, which Btn_Delete_Click reads back.
    ''' </summary>
    Sub Load_New_Areas_Records(ByVal f As IO.FileInfo, _
                        ByVal Cloud_Suffex() As String, _
                        ByVal Cloud_Name() As String, _
                        ByVal Cloud_Delete_id() As Integer)
        Dim suffex As String = UCase(right1(f.Name, 3))

        ' check if the file is in the list showing number of files
        For k = 0 To UBound(Cloud_Suffex)
            ' The list ends at the first empty suffix, so later slots are never checked.
            If Len(Cloud_Suffex(k)) = 0 Then
                Exit For
            End If
            If suffex = right1(Cloud_Suffex(k), 3) Then
                Dim date1 As String = Date_short_AND_Time(CStr(f.CreationTime))
                ' The count comes from the whole folder for this pattern, not from f alone.
                Dim count As Integer = CountFiles(Drop_Box_Guest_Session_Folder, Cloud_Suffex(k))
                If count > 0 Then
                    Dim name As String
                    If count > 1 Then
                        name = count & " " & Cloud_Name(k)
                    Else
                        name = Cloud_Name(k)
                    End If
                    Dim exists As Integer = 0
                    For i = 0 To Sync_data.Rows.Count - 1
                        If Sync_data(0, i).Value = name Then
                            exists = -1
                        End If
                    Next
                    If exists = 0 Then

                        Sync_data.Rows.Add(name, date1, Cloud_Delete_id(k))
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub Cloud_DB_Status_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Errors are skipped and the next statement runs, so a failed lookup or bad file name
        ' leaves gaps in the grid rather than stopping the form.
        On Error Resume Next
        Dim surname As String = ""

        LoadHelp(Me)
        Change_To_Arial_10_Font(Sync_data)
        ' make sure ther are files waiting transmission
        Dim count As Integer = Find_Cloud_Syn_file_Count(Drop_Box_Guest_Session_Folder, "*.*")
        count = count + Find_Cloud_Syn_file_Count_Extra_Files(Drop_Box_Guest_Session_Folder, "*.*")

        ' Sync and delete are switched on here only when the two counts together find a waiting
        ' file; Btn_Delete_Click switches them off when the grid empties.
        If count > 0 Then
            btn_sync.Enabled = True
            Btn_Delete.Enabled = True
        End If
        ' Must run before the file loop, because Load_New_Areas_Records reads the arrays filled
        ' here.
        Setup_Syn_Monitor(Cloud_Suffex, Cloud_Name, Cloud_Delete_id)

        Dim di As New IO.DirectoryInfo(Drop_Box_Guest_Session_Folder)

        Dim date1 As String
        Dim diar1 As IO.FileInfo() = di.GetFiles()

        Dim dra As IO.FileInfo

        Dim x1 As String

        ' sort the files by earliest creation date
        Dim tt = From f In diar1 Order By f.CreationTime Select f
        For Each dra In tt

            date1 = Date_short_AND_Time(CStr(dra.CreationTime))
            ' Only two characters are compared, so this branch matches names beginning with a
            ' one-character Cloud_church_pos and an underscore; all other files go to the
            ' extension labels below.
            If Left1(dra.Name, 2) = Cloud_church_pos & "_" Then
                Load_New_Areas_Records(dra, Cloud_Suffex, Cloud_Name, Cloud_Delete_id)
                ' Files whose first three letters are JPG or FLL get only the grouped row from
                ' Load_New_Areas_Records.
                If UCase(Left1(dra.Name, 3)) <> "JPG" And _
                   UCase(Left1(dra.Name, 3)) <> "FLL" Then

                    x1 = ""
                    Dim suffex As String = UCase(right1(dra.Name, 3))
                    Dim pos As Integer
                    Select Case suffex
                        Case "CLN", "CLP", "CLU"
                            ' Reads the id backwards from just before the extension to the nearest
                            ' underscore. For 3_12_45.CLN (length 11) the scan starts at character
                            ' 7, collects 5 then 4, stops at the underscore in position 5, and
                            ' gives pos 45.
                            For k = Len(dra.Name) - 4 To 0 Step -1
                                If Mid(dra.Name, k, 1) = "_" Then
                                    Exit For
                                End If
                                x1 = Mid(dra.Name, k, 1) & x1
                            Next
                            pos = Val(x1)
                            surname = ""
                            Get_Family_Names(surname, pos)

                            ' Get_Family_Names leaves the name empty when no record matches, so
                            ' such files are shown as a delete request.
                            If Len(surname) = 0 Then
                                surname = "Delete File Request"
                            End If


                            ' The file name goes in the third cell so Btn_Delete_Click can delete
                            ' this exact file.
                            Sync_data.Rows.Add(surname, date1, dra.Name)
                    End Select
                End If
            Else
                Select Case UCase(right1(dra.Name, 3))
                    Case "CSD"
                        ' Each label drops the last four characters, the dot and extension; for
                        ' example Weekly.CSD becomes "Custom Directory - Weekly".
                        Dim x = "Custom Directory - " & Left1(dra.Name, Len(dra.Name) - 4)
                        Sync_data.Rows.Add(x, date1, dra.Name)

                    Case "SDD"
                        Dim x = "Custom Directory Delete - " & Left1(dra.Name, Len(dra.Name) - 4)
                        Sync_data.Rows.Add(x, date1, dra.Name)

                    Case "CSR"
                        Dim x = "Custom Report - " & Left1(dra.Name, Len(dra.Name) - 4)
                        Sync_data.Rows.Add(x, date1, dra.Name)

                    Case "SRD"
                        Dim x = "Custom Report Delete - " & Left1(dra.Name, Len(dra.Name) - 4)
                        Sync_data.Rows.Add(x, date1, dra.Name)

                    Case "CFR"
                        Dim x = "Finance Custom Report - " & Left1(dra.Name, Len(dra.Name) - 4)
                        Sync_data.Rows.Add(x, date1, dra.Name)

                    Case "FRD"
                        Dim x = "Finance Custom Report Delete- " & Left1(dra.Name, Len(dra.Name) - 4)
                        Sync_data.Rows.Add(x, date1, dra.Name)

                    Case "CSL"
                        Dim x = "Custom Letter - " & Left1(dra.Name, Len(dra.Name) - 4)
                        Sync_data.Rows.Add(x, date1, dra.Name)

                    Case "SLD"
                        Dim x = "Custom Letter Delete - " & Left1(dra.Name, Len(dra.Name) - 4)
                        Sync_data.Rows.Add(x, date1, dra.Name)

                    Case "ERC"
                        Dim x = "Email Template - " & Left1(dra.Name, Len(dra.Name) - 4)
                        Sync_data.Rows.Add(x, date1, dra.Name)

                    Case "RCD"
                        Dim x = "Email Template Deleted- " & Left1(dra.Name, Len(dra.Name) - 4)
                        Sync_data.Rows.Add(x, date1, dra.Name)

                    Case "ESO"
                        Dim x = "Email Signature Template- " & Left1(dra.Name, Len(dra.Name) - 4)
                        Sync_data.Rows.Add(x, date1, dra.Name)

                    Case "SOD"
                        Dim x = "Email Signature Template Delete- " & Left1(dra.Name, Len(dra.Name) - 4)
                        Sync_data.Rows.Add(x, date1, dra.Name)

                    Case "SRC"
                        Dim x = "SMS Template - " & Left1(dra.Name, Len(dra.Name) - 4)
                        Sync_data.Rows.Add(x, date1, dra.Name)

                    Case "GLB"
                        Dim x = "Main Menu Note- " & Left1(dra.Name, Len(dra.Name) - 4)
                        Sync_data.Rows.Add(x, date1, dra.Name)
                End Select
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds a family display name for the given surname_id and returns it through out. The row
    ''' with position1 = 1 gives "Surname Name"; if the next row has the same id and is not position
    ''' 1, its Name is added after " &amp; ". For example, Smith/John at position 1 followed by
    ''' Smith/Mary at position 2 gives "Smith John &amp; Mary". An id of 0 returns before out is
    ''' cleared, leaving the caller's value.
    ''' </summary>
    Sub Get_Family_Names(ByRef out As String, ByVal id As Integer)
        On Error Resume Next
        Dim x_id As Integer = id
        If x_id = 0 Then Exit Sub
        Dim f_surname As String = ""

        Dim qf_Surname As String
        Dim x_name As String
        Dim q_id As Integer
        out = ""

        OpenSE("SELECT * FROM [qry_Pastoral_address_book_include_decease] where surname_id =" & x_id & ";")

        Dim loop1 As Integer = 0
        Dim loop2 As Integer
        For k = 0 To MaxRowSE

            ' loop1 = 1 means the previous row was a position 1 row waiting to see whether a
            ' partner follows.
            If loop1 = 1 Then
                ' loop2 stays -1 only when this row was taken as the partner, and is reset to 0 at
                ' the end of each pass.
                loop2 = -1
                If ViewSE("position1", k) = 1 Or
                    q_id <> ViewSE("surname_id", k) Then
                    out = f_surname
                    loop2 = 0
                    loop1 = 0
                Else
                    out = f_surname & " & " & ViewSE("Name", k)
                    loop1 = 0


                End If
            End If
            ' Until a position 1 row is seen, f_surname is empty, so each other row sets out to
            ' its own "Surname & Name" and the last such row wins.
            If ViewSE("position1", k) = 1 Then
                f_surname = ViewSE("Surname", k) & " " & ViewSE("Name", k)
                qf_Surname = CStr(ViewSE("Surname", k))
                x_name = CStr(ViewSE("Name", k))
                q_id = CInt(ViewSE("Surname_id", k))


                loop1 = 1

            ElseIf loop2 = 0 AndAlso Len(f_surname) = 0 Then
                out = ViewSE("Surname", k) + " & " & ViewSE("Name", k)

            End If
            loop2 = 0
        Next

        ' A position 1 row in the last place has no partner to check, so its name alone is
        ' returned.
        If loop1 = 1 Then
            out = f_surname
        End If
    End Sub

    Private Sub btn_Db_Click(sender As Object, e As EventArgs) Handles btn_Db.Click
        Cload_DB_Info.ShowDialog()
    End Sub

    Private Sub btn_sync_Click(sender As Object, e As EventArgs) Handles btn_sync.Click
        Forced_Refresh()
    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        ' Any exception, such as the grid having no current row, ends the handler with no message.
        Try
            ' The current row must also be selected; a focused cell alone makes the user choose a
            ' row first.
            If Not Sync_data.Rows(Sync_data.CurrentRow.Index).Selected Then
                MsgBox("Please select a row for deleting first", vbInformation, Pc)
                Exit Sub
            End If
            Dim response As Integer = MsgBox("Please confirm that you wish to remove this item", _
                                            vbQuestion + vbYesNo, Pc)
            If response = vbNo Then
                Exit Sub
            End If
            Dim text1 As String = Sync_data.Rows(Sync_data.CurrentRow.Index).Cells(2).Value
            ' A delete id is at most three characters, while a file name with its dot and
            ' extension has at least four. An id indexes Cloud_Suffex and every file matching that
            ' pattern is removed; a file name deletes only that file.
            If Len(text1) < 4 Then
                Dim ix As Integer = Val(text1)
                RemoveFiles(Drop_Box_Guest_Session_Folder, Cloud_Suffex(ix))
            Else
                text1 = CStr(Sync_data.Rows(Sync_data.CurrentRow.Index).Cells(2).Value)
                If System.IO.File.Exists(Drop_Box_Guest_Session_Folder & text1) Then
                    System.IO.File.Delete(Drop_Box_Guest_Session_Folder & text1)
                End If
            End If

            ' The row is dropped only after its files are removed; an empty grid leaves nothing to
            ' sync or delete, so both buttons are disabled.
            Sync_data.Rows.RemoveAt(Sync_data.CurrentRow.Index)
            If Sync_data.Rows.Count = 0 Then
                btn_sync.Enabled = False
                Btn_Delete.Enabled = False
            End If
            MsgBox("The Cloud update file has been removed" & Carriage_R_D & _
                   "The changes that you made to create the update file will still remain on your local database until the next time the Cloud database is updated from the church office", vbInformation, Pc)
        Catch ex As Exception
            ' nothing here
        End Try
    End Sub

    Private Sub Sync_data_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Sync_data.CellContentClick
    End Sub

    Private Sub btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click
        LoadHelpButton(Tag)
    End Sub

    Private Sub btn_log_Click(sender As Object, e As EventArgs) Handles btn_log.Click
        ' A Secure_Test(66) result above 0 stops the log request before any dialog opens.
        If Secure_Test(66) > 0 Then
            Exit Sub
        End If

        Dim pos As Integer = Online_status_Search()
        ' A status of 0 is treated as the church office being off line, so no log request is made.
        If pos = 0 Then
            MsgBox("Currently the church office is off line so the program is unable to provide you with any log information from Cloud Host" & Carriage_R_D & _
                   "This will occur if either this computer or the church computer is not connected to the internet or the church computer currently does not have the Cloud Host program working." & Carriage_R_D & _
                   "Be reassured no data will be lost and that all data will be synced with the church office when a connection is made.", _
                    vbInformation, Pc)
            Exit Sub
        End If
        ' pass1 is reset before the request dialog; if that dialog sets it to -1, the log dialog
        ' is not opened.
        pass1 = 0

        Cloud_Logs_Request_Log.ShowDialog()
        If pass1 = -1 Then
            Exit Sub
        End If
        Cloud_Log_Available.ShowDialog()
        Exit Sub


    End Sub
End Class
