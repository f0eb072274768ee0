Imports System.IO
Public Class Conflict_Display
    ''' <summary>
    ''' Church number of the family database currently open; it starts at 0, meaning no database has
    ''' been opened yet.
    ''' </summary>
    Dim Current_DB As Integer
    Private Sub Conflict_Display_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Public Sub New()

        ' Scaling mode is set before the designer builds the controls and the rescale is applied
        ' after, so the two calls must stay around InitializeComponent.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)


        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Conflict_Display_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim Family_Name As String = ""
        Dim Surname_Id As String = ""
        Dim Converted_Date As String
        Dim Converted_Filename As String
        Dim Church_ID As Integer
        Dim Files_Found As Integer
        Try
            Common_Scaling.Change_To_Arial_10_Font(Conflict_list)

            ' Files are listed oldest-created first, so the grid rows appear in creation order.
            For Each foundFile As FileInfo In (New IO.DirectoryInfo(History_Folder).GetFiles).OrderBy(Function(x) x.CreationTime)
                Converted_Date = Common_All.Date_short_AND_Time(foundFile.CreationTime)
                Converted_Filename = foundFile.Name
                Surname_Id = ""


                ' Scans backwards from four characters before the end, which skips a
                ' four-character extension, until an underscore is found. For example,
                ' "2_Family_123.xml" (length 16) reads positions 12, 11 and 10 to give "123", then
                ' stops at the underscore at position 9.
                For y = Len(Converted_Filename) - 4 To 0 Step -1
                    If Mid(Converted_Filename, y, 1) = "_" Then Exit For
                    Surname_Id = Mid(foundFile.Name, y, 1) & Surname_Id
                Next


                ' Val gives 0 for a non-numeric id; the shared value is set for each file before
                ' the family lookup below.
                Startup_Shutdown.Surname_Id = Val(Surname_Id)
                ' The file name's first character is taken as the church number; a non-digit makes
                ' CInt throw into the Catch.
                Church_ID = CInt(Common_All.Left1(foundFile.Name, 1))
                ' The database is reopened only when the church changes, closing the previous one
                ' if one is open.
                If Church_ID <> Current_DB Then
                    If Current_DB > 0 Then DB_Central_Control_Family.Close_Database()
                    DB_name_path = Startup_Shutdown.Data_Folder & "Church" & Church_ID & "\" & Startup_Shutdown.Family_DB
                    Current_DB = Church_ID
                    Call DB_Central_Control_Family.Open_Database(0)
                End If
                Update_Common_Control.Get_Family_Names(Family_Name)
                ' Stays 0 when the folder is empty, which leaves the delete button disabled.
                Files_Found = -1
                ' The third column keeps the file name, which the delete handler reads back as
                ' Cells(2).
                Conflict_list.Rows.Add(New Object() {Converted_Date, Family_Name, foundFile.Name})
            Next
            Call DB_Central_Control_Family.Close_Database()
            If Files_Found = -1 Then
                Btn_Delete.Enabled = True
            Else
                Btn_Delete.Enabled = False
            End If

            Return

        Catch ex As Exception
            Call X_Common_Modulevb.Error_Record(19, ex)
            ' Closes any database left open by the loop after the error is recorded.
            If Current_DB > 0 Then DB_Central_Control_Family.Close_Database()
        End Try

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Dim File_Name As String
        Try
            If Not Conflict_list.Rows(Conflict_list.CurrentRow.Index).Selected Then
                MsgBox("Please select a row for deleting first", MsgBoxStyle.Information, Startup_Shutdown.PC)
                Exit Sub
            End If

            If MsgBox("Please confirm that you wish to remove this item", vbQuestion + vbYesNo, Startup_Shutdown.PC) = vbNo Then Exit Sub
            File_Name = Conflict_list.Rows(Conflict_list.CurrentRow.Index).Cells(2).Value
            ' The file is deleted only if present, but the grid row is removed either way.
            If File.Exists(Update_Conflict_Folder & File_Name) Then
                File.Delete(Update_Conflict_Folder & File_Name)
            End If
            Conflict_list.Rows.RemoveAt(Conflict_list.CurrentRow.Index)

            ' With no rows left there is nothing to delete.
            If Conflict_list.Rows.Count = 0 Then
                Btn_Delete.Enabled = False
            End If
            MsgBox("The Cloud conflict record has been removed", MsgBoxStyle.Information, PC)
            Return
        Catch ex As Exception
            Call X_Common_Modulevb.Error_Record(20, ex)
        End Try
    End Sub

    Private Sub Conflict_list_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Conflict_list.CellContentClick

    End Sub
End Class
