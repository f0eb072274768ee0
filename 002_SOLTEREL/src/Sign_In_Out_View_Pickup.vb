' Lists the adults allowed to pick up one student, each with a portrait, and opens dialogs to add
' pickups or edit one. Load copies the student's id, mode and name from shared pass variables, and
' Shown calls load_Records once. load_Records runs two queries chosen by the student's mode,
' merges their rows into one sorted table and fills the grid, showing each adult id only once. The
' Properties and Add buttons set the shared pass variables, open a modal dialog, and reload the
' grid when a flag the dialog sets comes back as -1.
Imports System.IO
Public Class Sign_In_Out_View_Pickup
    ''' <summary>
    ''' Set to -1 on the first Shown event, so the grid is loaded only once however often Shown
    ''' fires.
    ''' </summary>
    Private loaded As Integer
    Dim Student_id As Integer
    Dim Student_mode As Integer
    Dim Student_person_id As Integer
    Dim Child_Name As String
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Sign_In_Out_View_Pickup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the form as it closes, which releases its controls and the portrait images held
        ' in the grid.
        Me.Dispose()
    End Sub

    Private Sub Sign_In_Out_View_Pickup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Sign_In_Out_View_Pickup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Help_Setup.LoadHelp(Me)
        ' The caller must set PassA, pass1 and pass3 before showing the form. They are copied into
        ' fields here because the Properties button later overwrites these shared variables with
        ' the chosen adult's values.
        Me.Text = "Pickups for " & PassA
        Child_Name = PassA
        Change_To_Arial_10_Font(Me.Pickup)
        Student_id = pass1
        Dim Parent_person_id As Integer
        Student_person_id = Parent_person_id
        Student_mode = pass3
    End Sub
    Private Sub Sign_In_Out_View_Pickup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Guards against a second load.
        If loaded <> -1 Then
            loaded = -1
            load_Records()
        End If
    End Sub

    Public Sub load_Records()
        Dim iReference As Integer
        Dim Surname As String
        Dim Name As String
        Dim x As Integer
        Dim Adult_id As Integer
        Dim Person_id As Integer
        Dim Mode As Integer
        Dim Portrait_Adult As String
        Dim Load_Image_State As Integer
        Try
            ' x holds the index of the last grid row added, so it becomes 0 after the first
            ' Rows.Add and can be used to size that row.
            x = -1
            Dim CVs79 As String = ""
            Pickup.Rows.Clear()
            ' set up grid properties
            Pickup.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Pickup.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            Pickup.Columns(1).Width = 200
            Preview_image.Height = 150
            Preview_image.Width = 199
            ' A staging table lets the rows from both queries be sorted together before display.
            ' In the Mode column, 1 marks an online adult and 2 an offline one.
            Dim DTableX As New DataTable
            DTableX.Columns.Add("Surname", GetType(String))
            DTableX.Columns.Add("Name", GetType(String))
            DTableX.Columns.Add("Adult_Id", GetType(String))
            DTableX.Columns.Add("Person_Id", GetType(String))
            DTableX.Columns.Add("Mode", GetType(Integer))
            ' Mode 1 means the student is online. Any other value uses the offline-student
            ' queries.
            If Student_mode = 1 Then
                ' student online
                OpenSV5("SELECT * FROM [Qry_Sign_Pickup_Student_Online_Parent_Online] Where [Student_id]=" & Student_id & ";")
                If MaxRowSV5 > -1 Then
                    For iReference = 0 To MaxRowSV5
                        'load in data
                        Surname = ViewSV5("Surname", iReference)
                        ' The trailing space on the surname puts a gap between surname and name in
                        ' the grid's combined display column.
                        DTableX.Rows.Add(Surname & " ", ViewSV5("Name", iReference), ViewSV5("adult_id", iReference), ViewSV5("person_id", iReference), 1)
                    Next
                End If
                OpenSV5("SELECT * FROM [Qry_Sign_Pickup_Student_Online_Parent_Offline] Where [Student_id]=" & Student_id & ";")
                If MaxRowSV5 > -1 Then
                    For iReference = 0 To MaxRowSV5
                        'load in data
                        Surname = ViewSV5("Surname", iReference)
                        ' Offline adults get " (v)" after their given name, a person id of 0 and
                        ' mode 2.
                        DTableX.Rows.Add(Surname & " ", ViewSV5("Given", iReference) & " (v)", ViewSV5("adult_id", iReference), 0, 2)
                    Next
                End If
            Else
                ' student offline
                OpenSV5("SELECT * FROM [Qry_Sign_Pickup_Student_Offline_Parent_Online] Where [Student_id]=" & Student_id & ";")
                If MaxRowSV5 > -1 Then
                    For iReference = 0 To MaxRowSV5
                        'load in data
                        Surname = ViewSV5("Surname", iReference)
                        DTableX.Rows.Add(Surname & " ", ViewSV5("Name", iReference), ViewSV5("adult_id", iReference), ViewSV5("person_id", iReference), 1)
                    Next
                End If
                OpenSV5("SELECT * FROM [Qry_Sign_Pickup_Student_Offline_Parent_Offline] Where [Student_id]=" & Student_id & ";")
                If MaxRowSV5 > -1 Then
                    For iReference = 0 To MaxRowSV5
                        'load in data
                        Surname = ViewSV5("Surname", iReference)
                        DTableX.Rows.Add(Surname & " ", ViewSV5("Given", iReference) & " (v)", ViewSV5("adult_id", iReference), 0, 2)
                    Next
                End If
            End If

            ' Surname then name order decides which copy of a repeated adult id is kept: the first
            ' one in this order.
            DTableX.DefaultView.Sort = "Surname ASC,Name ASC"
            ' This hidden ListBox records each adult id already added. GoTo 150 jumps to Next, so
            ' a repeated id is skipped.
            Dim DupCheck As New ListBox
            For Each DtableXrow As DataRowView In DTableX.DefaultView
                For y As Integer = 0 To DupCheck.Items.Count - 1
                    If CommonClass.ListItemD(DupCheck, y) = DtableXrow(2) Then GoTo 150
                Next
                CommonClass.ListBuild(DupCheck, "", DtableXrow(2))
                Surname = DtableXrow(0)
                Name = DtableXrow(1)
                Adult_id = DtableXrow(2)
                Person_id = DtableXrow(3)
                Mode = DtableXrow(4)
                ' Online portraits are named by person id and offline ones by adult id with a
                ' "SnP_" prefix, e.g. offline adult 42 gives Portrait_Path & "SnP_42.jpg".
                If Mode = 1 Then
                    Portrait_Adult = Portrait_Path & DtableXrow(3) & ".jpg"
                Else
                    Portrait_Adult = Portrait_Path & "SnP_" & DtableXrow(2) & ".jpg"
                End If

                ' update grid
                If File.Exists(Portrait_Adult) Then
                    ' Preview_image is a scratch control. The grid row takes its Image, and the
                    ' blank resource is used when no portrait file exists.
                    load_Asset_Image(Preview_image, Portrait_Adult)
                    Load_Image_State = 0
                Else
                    Preview_image.Image = My.Resources.Assets_Blank_Image
                    Load_Image_State = -1
                End If
                ' create new row in display grid
                Pickup.Rows.Add(Surname & Name, Preview_image.Image, Adult_id, Person_id, Mode, Surname, Name)
                x = x + 1
                ' Only rows with a real portrait are raised to the 150-pixel preview height.
                ' Blank-image rows keep their auto size.
                If Load_Image_State = 0 Then
                    Pickup.Rows(x).Height = Preview_image.Height
                End If
150:
            Next
            ' The Properties button is enabled only when the grid has at least one row.
            If Pickup.Rows.Count > 0 Then
                btn_Pickup_Properties.Enabled = True
            Else
                btn_Pickup_Properties.Enabled = False
            End If

        Catch ex As Exception
            ' Any exception during loading is passed to err with this form's title, and whatever
            ' rows were already added stay in the grid.
            Dim argsender As String = ""
            Call err("View Pickup", ex, argsender, 0)
        End Try
    End Sub
    Private Sub Pickup_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Pickup.CellContentClick
    End Sub
    Private Sub Pickup_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Pickup.CellDoubleClick
        ' properties
        btn_Pickup_Properties.PerformClick()
    End Sub
    Private Sub btn_Pickup_Properties_Click(sender As Object, e As EventArgs) Handles btn_Pickup_Properties.Click

        Dim iReference As Integer
        ' check if selection has been made
        If Pickup.CurrentRow.Index = -1 Then
            MsgBox("Please Select a Pickup person first before entering their properties", vbInformation, Pc)
            Exit Sub
        End If
        Dim Adult_id As Integer
        Dim Person_id As Integer
        Dim surname_Id As Integer
        Dim Online_Id As Integer
        Adult_id = Pickup.Rows(Pickup.CurrentRow.Index).Cells(2).Value
        Person_id = Pickup.Rows(Pickup.CurrentRow.Index).Cells(3).Value
        ' Cell 4 holds the mode set in load_Records: 1 opens the online dialog and any other value
        ' opens the offline one.
        Online_Id = Pickup.Rows(Pickup.CurrentRow.Index).Cells(4).Value

        Dim Name_Given As String
        Dim Name_Surname As String
        If Online_Id = 1 Then
            ' iReference is never assigned, so it stays 0 and only the first matching row is read
            ' here and in the offline branch.
            OpenSV("SELECT * FROM [Qry_Sign_Find_Online_Pickup_Surname_Id] Where [Adult_Id]=" & Adult_id & ";")
            If MaxRowSV > -1 Then
                Person_id = ViewSV("Person_id", iReference)
                surname_Id = ViewSV("Surname_Id", iReference)
                Name_Given = ViewSV("Name", iReference)
                Name_Surname = ViewSV("Surname", iReference)
            Else
                ' The row can be gone if it was deleted after the grid was loaded.
                MsgBox("This record no longer exists", vbInformation, Pc)
                Exit Sub
            End If
            pass1 = Person_id
            pass2 = surname_Id
            pass3 = Adult_id
            PassA = Name_Given & " " & Name_Surname
            ' pass20 is cleared first, so a -1 after the dialog closes shows that the dialog
            ' itself reported a change.
            pass20 = 0
            CRN_Activate_Change(0)
            Property_Pickup_Online.ShowDialog()
            CRN_Deactivate_Change(0)
            ' The grid is reloaded when any of these flags is -1, so edits and deletions appear at
            ' once.
            If pass20 = -1 Or CRM_Pickup_Properties_Change = -1 Or CRM_Pickup_Delete_Change = -1 Then
                load_Records()
            End If
        Else
            OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_Id]=" & Adult_id & ";")
            If MaxRowSV > -1 Then
                Name_Given = ViewSV("Given", iReference)
                Name_Surname = ViewSV("Surname", iReference)
            Else
                MsgBox("This record no longer exists", vbInformation, Pc)
                Exit Sub
            End If
            PassA = Name_Given & " " & Name_Surname
            ' The offline dialog receives the adult id in pass1, and the other shared values are
            ' cleared.
            pass1 = Adult_id
            pass2 = 0
            pass3 = 0
            pass15 = 0
            pass20 = 0
            CRN_Activate_Change(0)
            Property_Pickup_Offline.ShowDialog()
            CRN_Deactivate_Change(0)
            If pass20 = -1 Or CRM_Pickup_Offline_Name_Change = -1 Or CRM_Pickup_Properties_Change = -1 Or CRM_Pickup_Delete_Change = -1 Then
                load_Records()
            End If
        End If
    End Sub
    Private Sub btn_Add_Pickup_Click(sender As Object, e As EventArgs) Handles btn_Add_Pickup.Click
        ' The student values saved in Load are passed back, because the Properties path may have
        ' overwritten pass1 and pass3.
        pass1 = Student_id
        pass2 = Student_person_id
        pass3 = Student_mode
        PassA = Child_Name
        ' The change flags are cleared before the dialog opens, so a -1 afterwards comes only from
        ' this dialog.
        Reset_Pickup_Change = Nothing
        CRM_Pickup_Delete_Change = Nothing
        pass17 = Nothing
        Reset_Pickup_Change = Nothing
        CRM_Pickup_Delete_Change = Nothing
        pass16 = Nothing
        Link_E_Pickup.ShowDialog()
        ' Any flag set to -1 means the pickup links changed, so the grid is reloaded.
        If pass16 = -1 Or pass17 = -1 Or Reset_Pickup_Change = -1 Or CRM_Pickup_Delete_Change = -1 Then
            load_Records()
        End If
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        ' Uses the form's Tag as the help key, as the KeyDown handler does.
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub
End Class
