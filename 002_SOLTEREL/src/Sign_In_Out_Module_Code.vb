' Writes sign-in and sign-out times and refreshes student grid rows after a student properties
' dialog reports a change. The time routines pick one of four watch columns by an option number
' from 1 to 4. The grid routines act only on the grid's current row, and only when the matching
' CRM_Student_*_Change flag is set. They read the student from the online or offline sign table,
' chosen by mode 1 or any other mode, through OpenSV and ViewSV. Because OpenSV's result is read
' straight after it runs, each query must come before the reads that use it.
Imports System.IO


Module Sign_In_Out_Module_Code

    ''' <summary>
    ''' Sends Input_Date to the watch column chosen by opt, through RowDataSE when mode is 1 and
    ''' RowDataSE2 for any other mode; an opt outside 1 to 4 writes nothing.
    ''' </summary>
    Public Sub Sign_In_New_Record_Time_Watch(mode As Integer, opt As Integer, row As Object, Input_Date As Date)

        Select Case mode
            Case Is = 1
                Select Case opt
                    Case = 1
                        RowDataSE("Watch_DropOff_Time", Input_Date)
                    Case = 2
                        RowDataSE("Watch_Pickup_Time", Input_Date)
                    Case = 3
                        RowDataSE("Watch_Person_Drop_Time", Input_Date)
                    Case = 4
                        RowDataSE("Watch_Person_Pickup_Time", Input_Date)
                End Select
            ' Every mode other than 1, including 0 and negative values, takes this branch.
            Case Else
                Select Case opt
                    Case = 1
                        RowDataSE2("Watch_DropOff_Time", Input_Date)
                    Case = 2
                        RowDataSE2("Watch_Pickup_Time", Input_Date)
                    Case = 3
                        RowDataSE2("Watch_Person_Drop_Time", Input_Date)
                    Case = 4
                        RowDataSE2("Watch_Person_Pickup_Time", Input_Date)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Returns -1 when it wrote Input_Date into the chosen column of row(0), and 0 when it left the
    ''' column unchanged or opt is not 1 to 4.
    ''' </summary>
    Public Function Sign_In_Out_Time_Stamp(x As Integer, opt As Integer, row As Object, Input_Date As Date) As Integer

        Dim test_date As Date

        Select Case opt
            Case = 1
                test_date = Vrow(row(0)("Watch_DropOff_Time"))

                ' A stored year before 2000 counts as no time yet, so the new time is always
                ' taken.
                If test_date.Year < 2000 Then
                    row(0)("Watch_DropOff_Time") = Input_Date
                    Return -1
                Else
                    ' Only a later time replaces a set one: stored 09:00 with input 08:30 is kept
                    ' and returns 0, and an equal time also returns 0.
                    If test_date < Input_Date Then

                        row(0)("Watch_DropOff_Time") = Input_Date
                        Return -1
                    End If
                End If
            Case = 2

                test_date = Vrow(row(0)("Watch_Pickup_Time"))

                If test_date.Year < 2000 Then
                    row(0)("Watch_Pickup_Time") = Input_Date
                    Return -1
                Else
                    If test_date < Input_Date Then

                        row(0)("Watch_Pickup_Time") = Input_Date
                        Return -1
                    End If
                End If
            Case = 3

                test_date = Vrow(row(0)("Watch_Person_Drop_Time"))

                If test_date.Year < 2000 Then
                    row(0)("Watch_Person_Drop_Time") = Input_Date
                    Return -1
                Else
                    If test_date < Input_Date Then

                        row(0)("Watch_Person_Drop_Time") = Input_Date
                        Return -1
                    End If
                End If
            Case = 4

                test_date = Vrow(row(0)("Watch_Person_Pickup_Time"))

                If test_date.Year < 2000 Then
                    row(0)("Watch_Person_Pickup_Time") = Input_Date
                    Return -1
                Else
                    If test_date < Input_Date Then

                        row(0)("Watch_Person_Pickup_Time") = Input_Date
                        Return -1
                    End If
                End If

        End Select

        Return 0

    End Function

    ''' <summary>
    ''' Shows the portrait in the preview box and in the current row's image cell at column 4 plus
    ''' pos_change, when a portrait change was reported and that column is visible.
    ''' </summary>
    Public Sub Update_Sign_In_Out_Images_OnLine(Students As DataGridView, person_id As Integer, Preview_image As PictureBox, Optional pos_change As Integer = 0)

        If CRM_Student_Portrait_Change = True Then
            If Students.Columns(4 + pos_change).Visible = True Then

                ' Online portraits are named by the bare person id, such as 123.jpg in
                ' Portrait_Path.
                If File.Exists(Portrait_Path & person_id & ".jpg") Then
                    load_Asset_Image(Preview_image, Portrait_Path & person_id & ".jpg")
                    Students.Rows(Students.CurrentRow.Index).Cells(4 + pos_change).Value = Preview_image.Image
                    ' The row is made as tall as the preview box so the whole portrait fits.
                    Students.Rows(Students.CurrentRow.Index).Height = Preview_image.Height
                Else
                    ' With no file, the blank asset image fills the cell and the row shrinks to
                    ' the header height.
                    Preview_image.Image = My.Resources.Assets_Blank_Image
                    Students.Rows(Students.CurrentRow.Index).Cells(4 + pos_change).Value = Preview_image.Image
                    Students.Rows(Students.CurrentRow.Index).Height = Students.ColumnHeadersHeight
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Does the same as the online version, but the file name carries an SnS_ prefix, such as
    ''' SnS_123.jpg.
    ''' </summary>
    Public Sub Update_Sign_In_Out_Images_OffLine(Students As DataGridView, student_id As Integer, Preview_image As PictureBox, Optional pos_change As Integer = 0)

        If CRM_Student_Portrait_Change = True Then
            If Students.Columns(4 + pos_change).Visible = True Then

                If File.Exists(Portrait_Path & "SnS_" & student_id & ".jpg") Then
                    load_Asset_Image(Preview_image, Portrait_Path & "SnS_" & student_id & ".jpg")
                    Students.Rows(Students.CurrentRow.Index).Cells(4 + pos_change).Value = Preview_image.Image
                    Students.Rows(Students.CurrentRow.Index).Height = Preview_image.Height
                Else
                    Preview_image.Image = My.Resources.Assets_Blank_Image
                    Students.Rows(Students.CurrentRow.Index).Cells(4 + pos_change).Value = Preview_image.Image
                    Students.Rows(Students.CurrentRow.Index).Height = Students.ColumnHeadersHeight
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Refreshes the alert text and the three alert flags in the current row, all shifted by
    ''' cell_position_adjustment, from the student's record in the online or offline table.
    ''' </summary>
    Public Sub Update_Sign_In_Out_Alerts(Students As DataGridView, student_id As Integer, mode As Integer, Optional cell_position_adjustment As Integer = 0)
        Dim custody_alert As Integer
        Dim view_row As Integer
        Dim protection_order As Integer
        Dim family_violence As Integer

        If CRM_Student_Alert_Change = True Then

            If mode = 1 Then
                OpenSV("SELECT * FROM [Tbl_Sign_Student_Online] Where [Student_Id]=" & student_id & ";")
            Else
                OpenSV("SELECT * FROM [Tbl_Sign_Student_Offline] Where [Student_Id]=" & student_id & ";")
            End If

            ' view_row is never assigned, so it stays 0 and the first matching record is read.
            If MaxRowSV > -1 Then
                custody_alert = ViewSV("custody_Alert", view_row)
                protection_order = ViewSV("Protection_Order", view_row)
                family_violence = ViewSV("Family_Violence", view_row)
                Dim medical_alert As Integer = ViewSV("Medical", view_row)

                ' The joined alert text goes to cell 1, and the raw custody, protection order and
                ' family violence values go to cells 8 to 10.
                Dim alert_str As String = Find_Sign_In_Out_Alters(medical_alert, custody_alert, protection_order, family_violence)
                Students.Rows(Students.CurrentRow.Index).Cells(1 + cell_position_adjustment).Value = alert_str
                Students.Rows(Students.CurrentRow.Index).Cells(8 + cell_position_adjustment).Value = custody_alert
                Students.Rows(Students.CurrentRow.Index).Cells(9 + cell_position_adjustment).Value = protection_order
                Students.Rows(Students.CurrentRow.Index).Cells(10 + cell_position_adjustment).Value = family_violence

            Else
                ' With no record, the four cells are blanked rather than left holding the previous
                ' values.
                Students.Rows(Students.CurrentRow.Index).Cells(1 + cell_position_adjustment).Value = ""
                Students.Rows(Students.CurrentRow.Index).Cells(8 + cell_position_adjustment).Value = ""
                Students.Rows(Students.CurrentRow.Index).Cells(9 + cell_position_adjustment).Value = ""
                Students.Rows(Students.CurrentRow.Index).Cells(10 + cell_position_adjustment).Value = ""

            End If

        End If
    End Sub

    ''' <summary>
    ''' Joins the names of the alerts whose value is exactly 1, with Carriage_R between them; any
    ''' other value, -1 included, is skipped here.
    ''' </summary>
    Public Function Find_Sign_In_Out_Alters(md As Integer, cs As Integer, prt As Integer, vl As Integer) As String
        Dim result As String = ""

        If md = 1 Then result = "Medical Alert"
        ' Carriage_R goes only between names: md=1, cs=0, prt=1, vl=0 gives "Medical Alert" &
        ' Carriage_R & "Child Protection Order".
        If cs = 1 Then
            If Len(result) = 0 Then
                result = result & "Custody Alert"
            Else
                result = result & Carriage_R & "Custody Alert"
            End If
        End If
        If prt = 1 Then
            If Len(result) = 0 Then
                result = result & "Child Protection Order"
            Else
                result = result & Carriage_R & "Child Protection Order"
            End If
        End If
        If vl = 1 Then
            If Len(result) = 0 Then
                result = result & "Family Violence Alert"
            Else
                result = result & Carriage_R & "Family Violence Alert"
            End If
        End If

        Return result

    End Function

    ' The Classroom Manager's grid (Main_Menu_Load_Now's columns: 1 portrait, 6 custody, 7 protection
    ' order, 8 family violence, 12 notes, 13 medical) refreshed after a properties dialog. Each
    ' returns True (or -1) only when that dialog reported the change.
    Public Function Update_Main_Menu_Alerts(Students As DataGridView, student_id As Integer, mode As Integer) As Boolean
        ' Either an alert change or a notes change is enough to refresh the row.
        If CRM_Student_Alert_Change <> True And CRM_Student_Notes_Change <> True Then Return False
        If mode = 1 Then
            OpenSV("SELECT * FROM [Tbl_Sign_Student_Online] Where [Student_Id]=" & student_id & ";")
        Else
            OpenSV("SELECT * FROM [Tbl_Sign_Student_Offline] Where [Student_Id]=" & student_id & ";")
        End If
        ' When no record is found, the row is left as it is and False is returned.
        If MaxRowSV = -1 Then Return False
        ' The grid holds each alert as 1 or 0, as Main_Menu_Load_Now's integer columns turn them.
        Dim flag = Function(c As String) If(IsDBNull(ViewSV(c, 0)), 0, Math.Abs(CInt(ViewSV(c, 0))))
        ' The flag helper turns a null into 0 and a -1 into 1 through Math.Abs, so a true value
        ' read as -1 still shows as 1.
        With Students.Rows(Students.CurrentRow.Index)
            .Cells(6).Value = flag("custody_Alert")
            .Cells(7).Value = flag("Protection_Order")
            .Cells(8).Value = flag("Family_Violence")
            ' Appending "" makes the notes cell a string.
            .Cells(12).Value = ViewSV("Notes", 0) & ""
            .Cells(13).Value = flag("Medical")
        End With
        Return True
    End Function
    ''' <summary>
    ''' The offset of -3 moves the sign-in grid's portrait column 4 to column 1 of this grid.
    ''' </summary>
    Public Function Update_Main_Menu_Images_OnLine(Students As DataGridView, person_id As Integer, Preview_image As PictureBox) As Boolean
        Update_Sign_In_Out_Images_OnLine(Students, person_id, Preview_image, -3)
        ' The result follows the portrait flag alone, so it is True even when the portrait column
        ' is hidden and nothing was drawn.
        Return CRM_Student_Portrait_Change = True
    End Function
    Public Function Update_Main_Menu_Images_OffLine(Students As DataGridView, student_id As Integer, Preview_image As PictureBox) As Boolean
        Update_Sign_In_Out_Images_OffLine(Students, student_id, Preview_image, -3)
        Return CRM_Student_Portrait_Change = True
    End Function
    ''' <summary>
    ''' Returns -1 when the student's class changed or the student was deleted, and 0 otherwise.
    ''' </summary>
    Public Function Update_Main_Menu_Class_Change() As Integer
        If CRM_Student_Class_Change = True Or CRM_Student_Delete_Change = True Then Return -1
        Return 0
    End Function
    ''' <summary>
    ''' Returns -1 when the offline student's name changed, and 0 otherwise.
    ''' </summary>
    Public Function Update_Main_Menu_Offline_Name_Change() As Integer
        If CRM_Student_Offline_Name_Change = True Then Return -1
        Return 0
    End Function

    ' Puts the student's name in PassA for the properties dialog's heading; 0 when the record is gone.
    Public Function Obtain_Student_Online_Name(person_id As Integer) As Integer
        ' PassA is assigned even when the lookup fails, so it then holds the empty name.
        PassA = Find_Person_Name_Online(person_id)
        ' An empty name is taken to mean the record is gone, and the user is told before 0 is
        ' returned.
        If PassA = "" Then
            MsgBox("Unable to find this student's details.", vbInformation, Pc)
            Return 0
        End If
        Return -1
    End Function
    ''' <summary>
    ''' Does the same as Obtain_Student_Online_Name, but looks up the offline student by student_id.
    ''' </summary>
    Public Function Obtain_Student_Offline_Name(student_id As Integer) As Integer
        PassA = Find_Person_Name_Offline(student_id)
        If PassA = "" Then
            MsgBox("Unable to find this student's details.", vbInformation, Pc)
            Return 0
        End If
        Return -1
    End Function

End Module
