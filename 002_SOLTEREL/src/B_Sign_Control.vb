' Drives one sign-in or sign-out session on top of the owning A_Sign_In form. It opens a PIN,
' pickup-barcode or student-barcode entry dialog chosen by Class_Entry_Mode, reads the identified
' adult or student back from the shared pass1, pass2, pass3, pass5 and pass30 globals, and fills
' the Students grid with the matching students. The user ticks column 0 and commits, and
' Process_Records then updates matching rows in the owner's Students grid or appends new ones
' through Add_New_Record, and enables the owner's save button. Pickup_Mode decides whether the
' time picker's value lands in the in or the out columns. Class_Entry_Mode is read from
' Class_Entry_Mode.dat on load and written back when the form closes.
Imports System.IO
Public Class B_Sign_Control
    ''' <summary>
    ''' Set to -1 by the first Shown event so the entry-dialog round there runs only once.
    ''' </summary>
    Dim loaded As Integer
    Dim adult_Id As Integer
    ''' <summary>
    ''' 1 means the adult came from the online tables and has a person id; any other value selects
    ''' the offline tables and the SnP_ portrait name.
    ''' </summary>
    Dim Adult_Mode As Integer
    ''' <summary>
    ''' 1 is drop-off (sign in, Time In columns) and 2 is pickup (sign out, Time Out columns); it is
    ''' set to 1 on load and flipped by Button1.
    ''' </summary>
    Public Pickup_Mode As Integer
    ''' <summary>
    ''' These four come from Sign_In_out_Options.dat through load_Options; a flag of -1 makes the
    ''' matching fixed time string replace Now in the time picker.
    ''' </summary>
    Dim Option_Fixed_In_Time As String
    Dim Option_Fixed_Out_Time As String
    Dim Option_Fixed_In As Integer
    Dim Option_Fixed_Out As Integer
    ''' <summary>
    ''' Copied from pass3 on load; 0 hides the image column, and the record loaders fetch thumbnails
    ''' only when it is -1.
    ''' </summary>
    Dim Image_display As Integer
    Dim Adult_person_id As Integer
    Dim Adult_given As String
    Dim Adult_surname As String
    Dim Adult_Surname_id As Integer
    ''' <summary>
    ''' Taken from pass5 on load; it picks the sign date in the Tbl_Sign_ONline and Tbl_Sign_OFFline
    ''' lookups made by Add_New_Record.
    ''' </summary>
    Dim Sign_in_Out_Date_id As Integer
    ''' <summary>
    ''' Held at -1 while Reset_PIN_Area clears the grid so that Students_SelectionChanged skips its
    ''' work during the clear.
    ''' </summary>
    Dim Reset_Student As Integer
    ''' <summary>
    ''' Stored sign times read in Add_New_Record; only a year after 2000 counts as a recorded time.
    ''' </summary>
    Dim In_Time As Date
    Dim out_Time As Date
    Dim Student_Id As Integer
    Dim Student_Mode As Integer
    Dim Student_person_id As Integer

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each time the form is activated, keyboard focus goes back to Focus_Box, which every handler
    ''' here returns focus to.
    ''' </summary>
    Private Sub B_Sign_Control_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Focus_Box.Focus()
    End Sub

    ''' <summary>
    ''' Saves Class_Entry_Mode first, then offers to commit ticked rows before the form goes; any
    ''' file error while saving the mode is swallowed so closing still proceeds.
    ''' </summary>
    Private Sub Sign_In_By_PIN_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim SW As Integer
        Try
            ' Deleting and rewriting leaves the file holding only the current mode on one line,
            ' which Sign_In_By_PIN_Load reads back next time.
            If File.Exists(local_setting_path & "Class_Entry_Mode.dat") = True Then
                File.Delete(local_setting_path & "Class_Entry_Mode.dat")
            End If
            Dim line5 As New IO.StreamWriter(local_setting_path & "Class_Entry_Mode.dat")
            line5.WriteLine(Class_Entry_Mode)
            line5.Close()
        Catch ex As Exception
        End Try
        ' Stops at the first ticked row, so the question is asked at most once however many rows
        ' are ticked.
        For i = 0 To Students.RowCount - 1
            If Students.Item(0, i).Value = True Then
                ' MsgBoxStyle.OkCancel (1) Or AbortRetryIgnore (2) gives 3, the Yes/No/Cancel
                ' button set, plus the question icon, so the reply is Yes (6), No (7) or Cancel
                ' (2).
                SW = MsgBox("You have some Students Sign In / Out data that is yet to be saved" & Carriage_R_D & "Save this Data now?", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, Pc)
                ' Yes commits the ticked rows into the owner grid before closing; No falls through
                ' and closes without committing.
                If SW = 6 Then
                    If Process_Records() = -1 Then
                        Exit Sub
                    End If
                End If
                ' Cancel keeps the form open with its grid and ticks intact.
                If SW = 2 Then
                    e.Cancel = True
                    Exit Sub
                End If
                Exit For
            End If
        Next
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub

    Private Sub Sign_In_By_PIN_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles Me.GiveFeedback
    End Sub

    Private Sub Sign_In_By_PIN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Hands the key event and the form's Tag to LoadHelpKey so help can be opened from the
        ' keyboard.
        LoadHelpKey(e, Tag)
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it;
        ' keep InitializeComponent between the two calls.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Start-up inputs come from globals set by the caller before showing this form: pass3 becomes
    ''' Image_display, pass4 (1, 2 or 3) the thumbnail size and pass5 the sign date id.
    ''' </summary>
    Private Sub Sign_In_By_PIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_To_Arial_10_Font(Students)
        LoadHelp(Me)
        load_Options()
        Image_display = pass3
        ' Column 1 starts at 586 pixels and gives up the image column's width when images show, so
        ' the two together stay 586; with pass4 = 2 the image column is 100 and column 1 becomes
        ' 486.
        Students.Columns.Item(1).Width = 586
        If Image_display = 0 Then
            Students.Columns.Item(5).Visible = False
        Else
            Students.Columns.Item(5).Visible = True
            ' Preview_image's height is later copied to rows that get a thumbnail, so its size and
            ' the column width are set together; a pass4 outside 1 to 3 leaves both at their
            ' designer sizes.
            If pass4 = 1 Then
                Students.Columns.Item(5).Width = 68
                Preview_image.Height = 50
                Preview_image.Width = 67
            End If
            If pass4 = 2 Then
                Students.Columns.Item(5).Width = 100
                Preview_image.Height = 75
                Preview_image.Width = 100
            End If
            If pass4 = 3 Then
                Students.Columns.Item(5).Width = 134
                Preview_image.Height = 100
                Preview_image.Width = 133
            End If
            Students.Columns.Item(1).Width = Students.Columns.Item(1).Width - Students.Columns.Item(5).Width
        End If
        Sign_in_Out_Date_id = pass5
        ' Starts with an empty, disabled grid and pickup area; the entry dialog itself is opened
        ' from the Shown event, not here.
        Reset_PIN_Area(0)
        ' Every session starts in drop-off mode.
        Pickup_Mode = 1
        ' A missing file means mode 0 (PIN entry); a read error is ignored and Class_Entry_Mode
        ' keeps whatever value it already held.
        Try
            If File.Exists(local_setting_path & "Class_Entry_Mode.dat") = True Then
                Dim line5 As New IO.StreamReader(local_setting_path & "Class_Entry_Mode.dat")
                Class_Entry_Mode = line5.ReadLine
                line5.Close()
                line5.Dispose()
            Else
                Class_Entry_Mode = 0
            End If
        Catch ex As Exception
        End Try
        ' Called after Class_Entry_Mode is known so the re-enter button shows the icon for the
        ' current entry method.
        Button_Setup()
    End Sub
    Public Sub Button_Setup()
        ' Mode 0 shows the keypad icon and P.I.N. caption, 1 and 2 both use the scanner icon, and
        ' any other value leaves the button unchanged.
        Select Case Class_Entry_Mode
            Case 0
                Btn_Reenter.Image = My.Resources.Keypad
                Btn_Reenter.Text = "Re Enter" & Carriage_R & "P.I.N."
            Case 1, 2
                Btn_Reenter.Image = My.Resources.Scanner
                Btn_Reenter.Text = "Re Enter" & Carriage_R & "Scanner"
        End Select
    End Sub
    ''' <summary>
    ''' The options file holds six lines: the first two are read and discarded, then the fixed-in
    ''' flag, fixed-out flag, fixed-in time and fixed-out time; Val turns a blank or non-numeric
    ''' flag line into 0, which leaves that option off.
    ''' </summary>
    Sub load_Options()
        Dim pathx As String
        pathx = local_setting_path & "\Sign_In_out_Options.dat"
        Dim SW As Integer
        If File.Exists(pathx) Then
            Dim sr As StreamReader
            sr = New StreamReader(pathx)
            SW = Val(sr.ReadLine)
            SW = Val(sr.ReadLine)
            Option_Fixed_In = Val(sr.ReadLine)
            Option_Fixed_Out = Val(sr.ReadLine)
            Option_Fixed_In_Time = sr.ReadLine
            Option_Fixed_Out_Time = sr.ReadLine
            sr.Close()
            sr.Dispose()
            ' The picker starts on the fixed-in time whenever the file exists, regardless of the
            ' flag; the record loaders set it again from the flag once a person is entered.
            Setup_Time(Time_In_Out, Option_Fixed_In_Time)
        Else
            Setup_Time(Time_In_Out, Now)
        End If
    End Sub

    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Tag)
        Focus_Box.Focus()
    End Sub

    ''' <summary>
    ''' Runs the first identification round once the form is visible, so the entry dialog opens over
    ''' it with this form as owner.
    ''' </summary>
    Private Sub Sign_In_By_PIN_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Focus_Box.Focus()
        If loaded = -1 Then Exit Sub
        loaded = -1
        ' The dialog receives Pickup_Mode in pass2 and answers through globals: pass30 = -1 asks
        ' for the dialog again, and Class_Entry_Mode is re-read on each pass so a mode changed
        ' inside a dialog opens the matching one; pass1 and pass30 are zeroed first so values left
        ' by an earlier dialog cannot repeat or cancel.
        Do
            pass1 = 0
            pass2 = Pickup_Mode
            pass30 = 0
            Select Case Class_Entry_Mode
                Case 0
                    E_Sign_PIN_Pickup.ShowDialog(Me)
                Case 1
                    C_Sign_Bar_Pickup.ShowDialog(Me)
                Case 2
                    D_Sign_Bar_Student.ShowDialog(Me)
            End Select
        Loop Until pass30 <> -1
        ' pass1 = -1 means the entry was cancelled, which closes this form as well.
        If pass1 = -1 Then
            Me.Close()
            Exit Sub
        End If
        ' Modes 0 and 1 identify an adult, whose id, mode and person id return in pass2, pass3 and
        ' pass5; mode 2 identifies a single student the same way.
        If Class_Entry_Mode = 0 Or Class_Entry_Mode = 1 Then
            adult_Id = pass2
            Adult_Mode = pass3
            Adult_person_id = pass5
            Load_Pickup_Records()
        Else
            Student_Id = pass2
            Student_Mode = pass3
            Student_person_id = pass5
            Load_Student_Records()
        End If
        Focus_Box.Focus()
    End Sub

    ''' <summary>
    ''' Commits the ticked rows, then clears the grid and opens the entry dialog for the next
    ''' person; if nothing is ticked the grid is left as it is.
    ''' </summary>
    Private Sub btn_Accept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Accept.Click
        If Process_Records() = -1 Then
            Focus_Box.Focus()
            Exit Sub
        End If
        Reset_PIN_Area(0)
        ' Same entry round as in the Shown handler, with the same pass1, pass2 and pass30
        ' protocol.
        Do
            pass1 = 0
            pass2 = Pickup_Mode
            pass30 = 0
            Select Case Class_Entry_Mode
                Case 0
                    E_Sign_PIN_Pickup.ShowDialog(Me)
                Case 1
                    C_Sign_Bar_Pickup.ShowDialog(Me)
                Case 2
                    D_Sign_Bar_Student.ShowDialog(Me)
            End Select
        Loop Until pass30 <> -1
        If pass1 = -1 Then
            Me.Close()
            Exit Sub
        End If
        If Class_Entry_Mode = 0 Or Class_Entry_Mode = 1 Then
            adult_Id = pass2
            Adult_Mode = pass3
            Adult_person_id = pass5
            Load_Pickup_Records()
        Else
            Student_Id = pass2
            Student_Mode = pass3
            Student_person_id = pass5
            Load_Student_Records()
        End If
    End Sub
    ''' <summary>
    ''' Returns -1 without changing anything when no row is ticked, else 0 once every ticked row has
    ''' been written to the owner form; Owner must be an A_Sign_In, since it is cast to one on each
    ''' access.
    ''' </summary>
    Function Process_Records() As Integer
        Dim SW As Integer
        Dim SW1 As Integer
        ' SW1 starts at 0 and becomes -1 on the first ticked row, so 0 after the loop means
        ' nothing is ticked.
        For i = 0 To Students.Rows.Count - 1
            If Students.Rows(i).Cells(0).Value = True Then
                SW1 = -1
                Exit For
            End If
        Next
        If SW1 = 0 Then
            If Pickup_Mode = 1 Then
                MsgBox("Student(s) are yet to be selected for signing in", MsgBoxStyle.Information, Pc)
                SW = -1
                Return SW
            Else
                MsgBox("Student(s) are yet to be selected for signing out", MsgBoxStyle.Information, Pc)
                SW = -1
                Return SW
            End If
        End If
        ' A ticked local row matches an owner row when local cell 7 (student id) equals owner cell
        ' 5 and local cell 15 (class id) equals owner cell 14; only the first match is updated.
        For i = 0 To Students.Rows.Count - 1
            If Students.Rows(i).Cells(0).Value = True Then
                SW1 = 0
                For k As Integer = 0 To CType(Owner, A_Sign_In).Students.Rows.Count - 1
                    If Val(CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(5).Value) = Val(Students.Rows(i).Cells.Item(7).Value) AndAlso Val(CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(14).Value) = Val(Students.Rows(i).Cells.Item(15).Value) Then
                        ' Drop-off writes the picker time as h:mm tt into owner cell 2, sets flag
                        ' cell 13 and stamps cell 21 with Now; pickup uses cells 3, 18 and 22
                        ' instead. A picker at 8:05 in the morning gives 8:05 AM.
                        If Pickup_Mode = 1 Then
                            CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(2).Value = Time_In_Out.Value.ToString("h:mm tt")
                            CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(13).Value = True
                            CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(21).Value = Now
                        Else
                            CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(3).Value = Time_In_Out.Value.ToString("h:mm tt")
                            CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(18).Value = True
                            CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(22).Value = Now
                        End If
                        ' These copies are the same in both modes: local cells 2, 11, 12, 13 and 5
                        ' go to owner cells 1, 10, 11, 12 and 4.
                        CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(1).Value = Students.Rows(i).Cells.Item(2).Value
                        CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(10).Value = Students.Rows(i).Cells.Item(11).Value
                        CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(11).Value = Students.Rows(i).Cells.Item(12).Value
                        CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(12).Value = Students.Rows(i).Cells.Item(13).Value
                        CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(4).Value = Students.Rows(i).Cells.Item(5).Value
                        ' The adult's full name, a flag and a timestamp go to owner cells 16, 19
                        ' and 23 for drop-off or 17, 20 and 24 for pickup.
                        If Pickup_Mode = 1 Then
                            CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(16).Value = Adult_given & " " & Adult_surname
                            CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(19).Value = True
                            CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(23).Value = Now
                        Else
                            CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(17).Value = Adult_given & " " & Adult_surname
                            CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(20).Value = True
                            CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells.Item(24).Value = Now
                        End If
                        SW1 = -1
                        Exit For
                    End If
                Next
                ' No owner row matched this student and class, so a new record is appended.
                If SW1 = 0 Then Add_New_Record(i)
            End If
        Next
        ' The owner form does the saving; this form only edits its grid and turns its save button
        ' on.
        CType(Owner, A_Sign_In).ToolStripButton_Save.Enabled = True
        SW = 0
        Return SW
    End Function
    ''' <summary>
    ''' Appends local row y to the owner grid as a new record, carrying over pickup names and times
    ''' already stored for this student, class and sign date, then overwriting only the side (in or
    ''' out) that the current mode commits.
    ''' </summary>
    Sub Add_New_Record(ByVal y As Integer)
        Dim SW As Integer
        Dim Time_In As String = ""
        Dim Time_Out As String = ""
        Dim Surname As String
        Dim Name As String
        Dim Class_G As String
        Dim Person_id As Integer
        Dim Class_id As Integer
        Dim Class_Name As String
        Dim Custody_Alert As Integer
        Dim Protection_Order As Integer
        Dim Family_Violence As Integer
        Dim Change As String
        Dim pickup_in As String
        Dim Pickup_Out As String
        Dim Change_array_No As Integer
        Dim Mode As Integer
        Dim Signed_In As Integer
        Dim Email_Without_Pickup_image As Integer
        Dim Email_With_Pickup_image As Integer
        Dim Pickup_Out_Changed As Integer
        Dim Backup_id As Integer
        Dim time_Changed_In As String
        Dim Time_Changed_Out As String

        ' Owner cell 13 = 3 marks the separator row; it is added only when none exists, so all
        ' appended records sit below a single blue heading row.
        For k As Integer = 0 To CType(Owner, A_Sign_In).Students.Rows.Count - 1
            If CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells(13).Value = 3 Then SW = -1 : Exit For
        Next
        If SW = 0 Then
            CType(Owner, A_Sign_In).Preview_image.Image = My.Resources.Assets_Blank_Image
            ' The separator has blanks everywhere, the blank asset as image and the marker 3 in
            ' cell 13.
            CType(Owner, A_Sign_In).Students.Rows.Add("Students Loaded in via P.I.N./Scan Entry below this Row", "", "", "", CType(Owner, A_Sign_In).Preview_image.Image, "", "", "", "", "", "", "", "", 3, "", "", "", "")
            ' Index of the row just added; cells 0 to 17 of it are painted blue with white text.
            Change_array_No = CType(Owner, A_Sign_In).Students.Rows.Count - 1
            For k As Integer = 0 To 17
                CType(Owner, A_Sign_In).Students.Rows.Item(Change_array_No).Cells.Item(k).Style.BackColor = Color.Blue
                CType(Owner, A_Sign_In).Students.Rows.Item(Change_array_No).Cells.Item(k).Style.ForeColor = Color.White
            Next
        End If
        ' Local cell 8 is the record mode: 1 looks in Tbl_Sign_ONline, any other value in
        ' Tbl_Sign_OFFline; cell 15 is the class id and cell 7 the student id.
        Mode = CInt(Students.Rows(y).Cells.Item(8).Value)
        Class_id = CInt(Students.Rows(y).Cells.Item(15).Value)
        Backup_id = CInt(Students.Rows(y).Cells.Item(7).Value)
        If Mode = 1 Then
            OpenSV("SELECT * FROM [Tbl_Sign_ONline] Where Sign_Date_Id= " & (Sign_in_Out_Date_id) & " And [Student_id]=" & (Backup_id) & " AND [Class_id]=" & (Class_id) & ";")
        Else
            OpenSV("SELECT * FROM [Tbl_Sign_OFFline] Where Sign_Date_Id= " & (Sign_in_Out_Date_id) & " And [Student_id]=" & (Backup_id) & " AND [Class_id]=" & (Class_id) & ";")
        End If
        ' MaxRowSV is the last row index of the result, so -1 means no stored record and every
        ' carried value starts blank.
        If MaxRowSV > -1 Then
            pickup_in = ViewSV("Pickup_in", 0)
            Pickup_Out = ViewSV("Pickup_Out", 0)
            If pickup_in = Nothing Then pickup_in = ""
            If Pickup_Out = Nothing Then Pickup_Out = ""
            In_Time = ViewSV("Sign_in", 0)
            out_Time = ViewSV("Sign_Out", 0)
            ' Only a year after 2000 is treated as a recorded time; an earlier date, such as the
            ' Date default of year 1, gives an empty string.
            If In_Time.Year > 2000 Then
                time_Changed_In = In_Time.ToString("h:mm tt")
            Else
                time_Changed_In = ""
            End If
            If out_Time.Year > 2000 Then
                Time_Changed_Out = out_Time.ToString("h:mm tt")
            Else
                Time_Changed_Out = ""
            End If
        Else
            Pickup_Out = ""
            pickup_in = ""
            Time_Changed_Out = ""
            time_Changed_In = ""
        End If
        Surname = Students.Rows(y).Cells.Item(1).Value
        Name = Students.Rows(y).Cells.Item(2).Value

        ' The committed side replaces what was stored: drop-off sets the in time, Signed_In = -1
        ' and Time_In to Now as text; pickup sets the out time, Email_With_Pickup_image = -1 and
        ' Time_Out to Now. The other side keeps its stored value.
        If Pickup_Mode = 1 Then
            time_Changed_In = Time_In_Out.Value.ToString("h:mm tt")
            Signed_In = -1
            Time_In = Now
        Else
            Time_Changed_Out = Time_In_Out.Value.ToString("h:mm tt")
            Email_With_Pickup_image = -1
            Time_Out = Now
        End If
        Backup_id = CInt(Students.Rows(y).Cells.Item(7).Value)
        Person_id = CInt(Students.Rows(y).Cells.Item(6).Value)
        Custody_Alert = CInt(Students.Rows(y).Cells.Item(9).Value)
        Protection_Order = CInt(Students.Rows(y).Cells.Item(10).Value)
        Family_Violence = CInt(Students.Rows(y).Cells.Item(11).Value)
        Class_G = CStr(Students.Rows(y).Cells.Item(12).Value)
        Change = CStr(Students.Rows(y).Cells.Item(13).Value)
        Class_Name = CStr(Students.Rows(y).Cells.Item(16).Value)
        ' The adult's name likewise replaces the stored pickup name only on the committed side,
        ' and sets the matching flag.
        If Pickup_Mode = 1 Then
            pickup_in = Adult_given & " " & Adult_surname
            Email_Without_Pickup_image = -1
        Else
            Pickup_Out = Adult_given & " " & Adult_surname
            Pickup_Out_Changed = -1
        End If
        ' The argument order fixes the owner column layout: 0 and 1 the text of local cells 1 and
        ' 2, 2 and 3 the in and out times, 4 the image, 5 student id, 6 person id, 7 mode, 8 to 10
        ' the alert flags, 11 Class_G, 12 Change, 13 Signed_In, 14 class id, 15 class name, 16 and
        ' 17 pickup names, 18 to 20 flags, 21 and 22 times.
        CType(Owner, A_Sign_In).Students.Rows.Add(Surname, Name, time_Changed_In, Time_Changed_Out, Students.Rows(y).Cells(5).Value, Backup_id, Person_id, Mode, Custody_Alert, Protection_Order, Family_Violence, Class_G, Change, Signed_In, Class_id, Class_Name, pickup_in, Pickup_Out, Email_With_Pickup_image, Email_Without_Pickup_image, Pickup_Out_Changed, Time_In, Time_Out)

    End Sub

    ''' <summary>
    ''' Fills Adult_given and Adult_surname, plus Adult_Surname_id for online adults, from the first
    ''' row found; TRow is never assigned, so it is always row 0.
    ''' </summary>
    Sub Find_Pickup_Names()
        Dim TRow As Integer
        Adult_surname = ""
        If Adult_Mode = 1 Then
            OpenSV("SELECT * FROM [Qry_Sign_Find_Online_Pickup_Surname_Id] Where [Adult_Id]=" & (adult_Id) & ";")
            If MaxRowSV > -1 Then
                Adult_given = ViewSV("Name", TRow)
                Find_Run_Code_Surname(Adult_surname, TRow, 0)
                Adult_Surname_id = ViewSV("Surname_Id", TRow)
            End If
        Else
            OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_Id]=" & (adult_Id) & ";")
            If MaxRowSV > -1 Then
                Adult_given = ViewSV("Given", TRow)
                Adult_surname = ViewSV("Surname", TRow)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Online adults use Portrait_Path plus person id; other adults use the SnP_ prefix with the
    ''' adult id. A missing file hides the picture and shows the placeholder label.
    ''' </summary>
    Sub Load_Adult_Image()
        Dim file1 As String
        If Adult_Mode = 1 Then
            file1 = Portrait_Path & CStr(Adult_person_id) & ".jpg"
        Else
            file1 = Portrait_Path & "SnP_" & CStr(adult_Id) & ".jpg"
        End If
        If File.Exists(file1) Then
            load_Link_preview_Image(Pickup_Image, file1, 0)
            Pickup_Image.Visible = True
            Pickup_Image_Label.Visible = False
        Else
            Pickup_Image.Visible = False
            Pickup_Image_Label.Visible = True
            Pickup_Image.Image = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same rule for students: person id for mode 1, otherwise the SnS_ prefix with the student id.
    ''' </summary>
    Sub Load_Student_Image()
        Dim file1 As String
        If Student_Mode = 1 Then
            file1 = Portrait_Path & CStr(Student_person_id) & ".jpg"
        Else
            file1 = Portrait_Path & "SnS_" & CStr(Student_Id) & ".jpg"
        End If
        If File.Exists(file1) Then
            load_Link_preview_Image(Student_Image, file1, 0)
            Student_Image.Visible = True
            Student_Image_Label.Visible = False
        Else
            Student_Image.Visible = False
            Student_Image_Label.Visible = True
            Student_Image.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Fills the grid for one scanned student (entry mode 2); there is no pickup adult, so the
    ''' pickup picture, name and properties button are hidden or disabled.
    ''' </summary>
    Sub Load_Student_Records()
        Students.Rows.Clear()
        Dim CName As String = ""
        Dim Amount As Integer = -1
        Dim Surname As String
        Dim Name As String
        Dim Class_G As String
        Dim Person_id As Integer
        Dim Custody_Alert As Integer
        Dim Protection_Order As Integer
        Dim Family_Violence As Integer
        Dim Medical As Integer
        Dim Backup_id As Integer
        Dim Backup_id1 As Integer
        Dim Student_Id1 As Integer
        Dim Alert As String
        Dim Temp_data As String
        Dim file1 As String
        Dim SW As Integer
        ' Labels, column header and picker time follow Pickup_Mode; the picker takes the fixed
        ' time only when that option's flag is -1, otherwise Now.
        If Pickup_Mode = 1 Then
            btn_Accept.Text = "Commit" & Carriage_R & "Drop Off's"
            Label_Mode.Text = "Drop Off Mode"
            In_Out_Label.Text = "Time In"
            If Option_Fixed_In = -1 Then
                Setup_Time(Time_In_Out, Option_Fixed_In_Time)
            Else
                Setup_Time(Time_In_Out, Now)
            End If
            Students.Columns(0).HeaderText = "Sign In"
        Else
            In_Out_Label.Text = "Time Out"
            btn_Accept.Text = "Commit" & Carriage_R & "Pickup's"
            Label_Mode.Text = "Pickup Mode"
            If Option_Fixed_Out = -1 Then
                Setup_Time(Time_In_Out, Option_Fixed_Out_Time)
            Else
                Setup_Time(Time_In_Out, Now)
            End If
            Students.Columns(0).HeaderText = "Sign Out"
        End If
        Pickup_Image_Label.Visible = False
        Pickup_Image.Visible = False
        Parent_Name.Visible = False
        btn_Pickup_Properties.Enabled = False
        Students.Columns(2).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        Students.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        Load_Student_Image()
        If Student_Mode = 1 Then
            ' Mode 1 reads the online student-with-class query, any other mode the offline one,
            ' each returning one row per class.
            OpenSV("SELECT * FROM [Qry_Sign_Main_Menu_Load_OnLine_Students_With_Class] Where [student_id] =" & (Student_Id) & ";")
        Else
            OpenSV("SELECT * FROM [Qry_Sign_Main_Menu_Load_OffLine_Students_With_Class] Where [Student_id] =" & (Student_Id) & ";")
        End If
        If MaxRowSV > -1 Then
            ' Class_Room_Individual_Surname = 0 always shows Surname. Otherwise Surname is shown
            ' when the record's Surname_hidden is -1 and Class_Room_Individual_Surname_Hidden is
            ' 0; in every other case a non-empty Other_Surname wins, with Surname as fallback.
            If Class_Room_Individual_Surname = 0 Then
                Surname = ViewSV("Surname", 0)
            Else
                If CInt(ViewSV("Surname_hidden", 0)) = -1 And Class_Room_Individual_Surname_Hidden = 0 Then
                    Surname = ViewSV("Surname", 0)
                Else
                    Temp_data = ViewSV("Other_Surname", 0)
                    If Len(Temp_data) > 0 Then
                        Surname = Temp_data
                    Else
                        Surname = ViewSV("Surname", 0)
                    End If
                End If
            End If
            ' Online rows supply Name and person_id; offline rows supply Given, and their
            ' Student_id is used as the person id.
            If Student_Mode = 1 Then
                Name = ViewSV("Name", 0)
                Person_id = ViewSV("person_id", 0)
            Else
                Name = ViewSV("Given", 0)
                Person_id = ViewSV("Student_id", 0)
            End If
            Class_G = ViewSV("Class_G", 0)
            Medical = ViewSV("Medical", 0)
            Custody_Alert = ViewSV("Custody_Alert", 0)
            Protection_Order = ViewSV("Protection_Order", 0)
            Family_Violence = ViewSV("Family_Violence", 0)
            Alert = ""
            ' MaxRowSV > 0 means more than one row, so the student is in several classes and the
            ' class is taken from the owner grid: rows with this person id (owner cell 6 online,
            ' cell 5 offline) are counted, and on a second match E_Which_Group_To_Use asks which
            ' group to use, returning the class id in pass1 and the class text in PassA.
            If Student_Mode = 1 Then
                If MaxRowSV > 0 Then
                    Student_Id1 = 0
                    For k As Integer = 0 To CType(Owner, A_Sign_In).Students.Rows.Count - 1
                        If Val(CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells(6).Value) = Person_id Then
                            Student_Id1 = Student_Id1 + 1
                            Backup_id1 = Val(CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells(14).Value)
                            Alert = CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells(15).Value
                            If Student_Id1 > 1 Then
                                pass1 = Person_id
                                pass2 = Student_Mode
                                pass3 = Pickup_Mode
                                PassB = Name & " " & Surname
                                E_Which_Group_To_Use.ShowDialog()
                                Backup_id = pass1
                                Class_G = PassA
                                Exit For
                            End If
                        End If
                    Next
                    ' Exactly one owner match supplies the class id from cell 14 and class text
                    ' from cell 15, held briefly in Alert; with no match Backup_id stays 0 and
                    ' Class_G keeps the first query row's value.
                    If Student_Id1 = 1 Then
                        Backup_id = Backup_id1
                        Class_G = Alert
                    End If
                Else
                    ' A single query row gives its own class id.
                    Backup_id = ViewSV("Class_id", 0)
                End If
            Else
                If MaxRowSV > 0 Then
                    Student_Id1 = 0
                    For k As Integer = 0 To CType(Owner, A_Sign_In).Students.Rows.Count - 1
                        If Val(CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells(5).Value) = Person_id Then
                            Student_Id1 = Student_Id1 + 1
                            Backup_id1 = Val(CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells(14).Value)
                            Alert = CType(Owner, A_Sign_In).Students.Rows.Item(k).Cells(15).Value
                            If Student_Id1 > 1 Then
                                pass1 = Person_id
                                pass2 = Student_Mode
                                pass3 = Pickup_Mode
                                PassB = Name & " " & Surname
                                E_Which_Group_To_Use.ShowDialog()
                                Backup_id = pass1
                                Class_G = PassA
                                Exit For
                            End If
                        End If
                    Next
                    If Student_Id1 = 1 Then
                        Backup_id = Backup_id1
                        Class_G = Alert
                    End If
                Else
                    Backup_id = ViewSV("Class_id", 0)
                End If
            End If
            CName = Class_G & " \ " & Surname & " " & Name
            ' Alert is reused here for the text built from the four alert flags.
            Alert = Find_Sign_In_Out_Alters(Medical, Custody_Alert, Protection_Order, Family_Violence)
            ' The row height follows Preview_image only when a portrait file exists; Amount counts
            ' added rows, so here it is 0 for the single row.
            If Image_display = -1 Then
                If Student_Mode = 1 Then
                    file1 = Portrait_Path & CStr(Student_person_id) & ".jpg"
                Else
                    file1 = Portrait_Path & "SnS_" & CStr(Student_Id) & ".jpg"
                End If
                If File.Exists(file1) Then
                    load_Asset_Image(Preview_image, file1)
                    SW = 0
                Else
                    Preview_image.Image = My.Resources.Assets_Blank_Image
                    SW = -1
                End If
                ' Cells 6 to 8 take the person id, student id and mode returned by the entry
                ' dialog; cell 15 holds the chosen class id that Process_Records matches against
                ' owner cell 14.
                Students.Rows.Add(False, CName, Alert, "", "", Preview_image.Image, Student_person_id, Student_Id, Student_Mode, Custody_Alert, Protection_Order, Family_Violence, Surname, Name, 0, Backup_id, Class_G, Family_Violence)
                Amount = Amount + 1
                If SW = 0 Then
                    Students.Rows(Amount).Height = Preview_image.Height
                End If
            Else
                Students.Rows.Add(False, CName, Alert, "", "", Nothing, Student_person_id, Student_Id, Student_Mode, Custody_Alert, Protection_Order, Family_Violence, Surname, Name, 0, Backup_id, Class_G, Family_Violence)
            End If
        End If
        ' A lone row is ticked automatically so a single student can be committed straight away.
        If Students.Rows.Count > 0 Then
            Students.EnableHeadersVisualStyles = True
            Students.ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.Color.Black
            Students.ClearSelection()
            Panel3.Enabled = True
            Students.Enabled = True
            btn_Accept.Enabled = True
            If Students.Rows.Count = 1 Then
                Students.Rows(0).Cells(0).Value = True
            End If
        Else
            ' -1 keeps the pickup area; nothing was found, so Accept stays disabled and the user
            ' is told why.
            Reset_PIN_Area(-1)
            Student_Image_Label.Visible = False
            Student_Image.Visible = False
            Panel3.Enabled = False
            If Pickup_Image.Visible = True Then
                Pickup_Image_Label.Visible = False
            Else
                Pickup_Image_Label.Visible = True
                Pickup_Image.Visible = True
            End If
            btn_Accept.Enabled = False
            MsgBox("The selected Student either no longer exists or the Student is yet to be attached to a Class", MsgBoxStyle.Information, Pc)
        End If
        Focus_Box.Focus()
    End Sub
    ''' <summary>
    ''' Fills the grid with every student linked to the pickup adult, one row per student and class,
    ''' sorted by position, surname and name.
    ''' </summary>
    Sub Load_Pickup_Records()
        Dim CName As String = ""
        Dim Amount As Integer


        Dim Surname As String
        Dim Name As String
        Dim Class_G As String
        Dim Person_id As Integer
        Dim Class_id As Integer
        Dim Custody_Alert As Integer
        Dim Protection_Order As Integer
        Dim Family_Violence As Integer
        Dim Medical As Integer
        Dim Mode As Integer
        Dim Alert As String
        Dim Temp_data As String
        Dim file1 As String
        Dim SW As Integer
        Dim dtList1 As DataTable
        Dim lpList1 As ListBox
        Dim lpList2 As Label
        If Pickup_Mode = 1 Then
            btn_Accept.Text = "Co&mmit" & Carriage_R & "Drop Off's"
            Label_Mode.Text = "Drop Off Mode"
            In_Out_Label.Text = "Time In"
            If Option_Fixed_In = -1 Then
                Setup_Time(Time_In_Out, Option_Fixed_In_Time)
            Else
                Setup_Time(Time_In_Out, Now)
            End If
            Students.Columns(0).HeaderText = "Sign In"
        Else
            In_Out_Label.Text = "Time Out"
            btn_Accept.Text = "Co&mmit" & Carriage_R & "Pickup's"
            Label_Mode.Text = "Pickup Mode"
            If Option_Fixed_Out = -1 Then
                Setup_Time(Time_In_Out, Option_Fixed_Out_Time)
            Else
                Setup_Time(Time_In_Out, Now)
            End If
            Students.Columns(0).HeaderText = "Sign Out"
        End If
        Pickup_Image_Label.Visible = True
        Pickup_Image.Visible = True
        Parent_Name.Visible = True
        btn_Pickup_Properties.Enabled = True
        Find_Pickup_Names()
        Parent_Name.Text = "(Pickup) " & Adult_given & " " & Adult_surname
        Students.Columns(2).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        Students.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        Load_Adult_Image()
        ' dtList1 gathers rows from both sources before sorting; its column order is what the
        ' drView(n) indexes further down refer to.
        dtList1 = New DataTable
        dtList1.Columns.Add("Position1", Type.GetType("System.Int32"))
        dtList1.Columns.Add("Surname", Type.GetType("System.String"))
        dtList1.Columns.Add("Name", Type.GetType("System.String"))
        dtList1.Columns.Add("Class_Name", Type.GetType("System.String"))
        dtList1.Columns.Add("Student_Id", Type.GetType("System.Int32"))
        dtList1.Columns.Add("Person_Id", Type.GetType("System.Int32"))
        dtList1.Columns.Add("Mode", Type.GetType("System.Int32"))
        dtList1.Columns.Add("Class_id", Type.GetType("System.Int32"))
        dtList1.Columns.Add("Custody", Type.GetType("System.Int32"))
        dtList1.Columns.Add("Protection", Type.GetType("System.Int32"))
        dtList1.Columns.Add("Violence", Type.GetType("System.Int32"))
        dtList1.Columns.Add("Time_In", Type.GetType("System.String"))
        dtList1.Columns.Add("Time_Out", Type.GetType("System.String"))
        dtList1.Columns.Add("Medical", Type.GetType("System.Int32"))
        lpList1 = New ListBox
        lpList2 = New Label
        ' lpList1 receives the adult's linked students; ListitemD15 reads the student id from
        ' column 1 and the mode from column 3 of each item.
        Sign_load_Students_For_pickup(adult_Id, Adult_Mode, lpList1, lpList2)
        ' Both student-with-class queries are loaded once, into Dtset_S_V and Dtset_S_V2, and then
        ' filtered per student in memory with DataTable.Select rather than querying per student.
        OpenSV("Qry_Sign_Load_OnLine_Students_With_Class")
        OpenSV2("Qry_Sign_Load_OffLine_Students_With_Class")
        For i1 = 0 To lpList1.Items.Count - 1
            ' The loop writes into the Student_Id and Student_Mode fields, which end up holding
            ' the last listed student; later code rereads them from the current grid row.
            Student_Id = ListitemD15(lpList1, 1, i1)
            Student_Mode = ListitemD15(lpList1, 3, i1)
            If Student_Mode = 1 Then
                ' Select returns every class row for the student, so a student in two classes
                ' yields two grid rows.
                For Each x1 In Dtset_S_V.Tables(0).Select("Student_id=" & Str(Student_Id))
                    SW = Mrow(x1, "position1")
                    If Class_Room_Individual_Surname = 0 Then
                        Surname = Mrow(x1, "Surname")
                    Else
                        If CInt(Mrow(x1, "Surname_hidden")) = -1 And Class_Room_Individual_Surname_Hidden = 0 Then
                            Surname = Mrow(x1, "Surname")
                        Else
                            Temp_data = Mrow(x1, "Other_Surname")
                            If Len(Temp_data) > 0 Then
                                Surname = Temp_data
                            Else
                                Surname = Mrow(x1, "Surname")
                            End If
                        End If
                    End If
                    Name = Mrow(x1, "Name")
                    Class_G = Mrow(x1, "Class_G")
                    Person_id = Mrow(x1, "person_id")
                    Class_id = Mrow(x1, "class_id")
                    Medical = Mrow(x1, "Medical")
                    Custody_Alert = Mrow(x1, "Custody_Alert")
                    Protection_Order = Mrow(x1, "Protection_Order")
                    Family_Violence = Mrow(x1, "Family_Violence")
                    Mode = 1
                    dtList1.Rows.Add(SW, Surname, Name, Class_G, Student_Id, Person_id, Mode, Class_id, Custody_Alert, Protection_Order, Family_Violence, "", "", Medical)
                Next
            Else
                ' Offline students get a (v) suffix on the name, person id 0 and mode 2, and
                ' always use the plain Surname.
                For Each x2 In Dtset_S_V2.Tables(0).Select("Student_id=" & Str(Student_Id))
                    SW = Mrow(x2, "position1")
                    Surname = Mrow(x2, "Surname")
                    Name = Mrow(x2, "Given") & " (v)"
                    Class_G = Mrow(x2, "Class_G")
                    Person_id = 0
                    Class_id = Mrow(x2, "class_id")
                    Medical = Mrow(x2, "Medical")
                    Custody_Alert = Mrow(x2, "Custody_Alert")
                    Protection_Order = Mrow(x2, "Protection_Order")
                    Family_Violence = Mrow(x2, "Family_Violence")
                    Mode = 2
                    dtList1.Rows.Add(SW, Surname, Name, Class_G, Student_Id, Person_id, Mode, Class_id, Custody_Alert, Protection_Order, Family_Violence, "", "", Medical)
                Next
            End If
        Next
        ' Sorted by position1, then surname, then name: positions 2, 1, 1 with surnames B and A on
        ' the two 1s come out as A, B, then the position 2 row.
        dtList1.DefaultView.Sort = "Position1 ASC,Surname ASC,Name ASC"
        Amount = -1
        For Each drView As DataRowView In dtList1.DefaultView
            ' Cell 1 shows Class_G \ Surname Name; the time cells receive the empty strings stored
            ' in dtList1.
            CName = drView(3) & " \ " & drView(1) & " " & drView(2)
            Alert = Find_Sign_In_Out_Alters(drView(13), drView(8), drView(9), drView(10))
            ' Mode 1 looks for a portrait by person id, any other mode by SnS_ plus student id.
            If Image_display = -1 Then
                If Val(drView(6)) = 1 Then
                    file1 = Portrait_Path & drView(5) & ".jpg"
                Else
                    file1 = Portrait_Path & "SnS_" & drView(4) & ".jpg"
                End If
                If File.Exists(file1) Then
                    load_Asset_Image(Preview_image, file1)
                    SW = 0
                Else
                    Preview_image.Image = My.Resources.Assets_Blank_Image
                    SW = -1
                End If
                Students.Rows.Add(False, CName, Alert, drView(11), drView(12), Preview_image.Image, drView(5), drView(4), drView(6), drView(8), drView(9), drView(10), drView(1), drView(2), 0, drView(7), drView(3), drView(13))
                Amount = Amount + 1
                If SW = 0 Then
                    Students.Rows(Amount).Height = Preview_image.Height
                End If
            Else
                Students.Rows.Add(False, CName, Alert, drView(11), drView(12), Nothing, drView(5), drView(4), drView(6), drView(8), drView(9), drView(10), drView(1), drView(2), 0, drView(7), drView(3), drView(13))
            End If
        Next
        ' Same finishing steps as Load_Student_Records: enable the grid and auto-tick a lone row,
        ' or reset while keeping the pickup area and report that no students are linked.
        If Students.Rows.Count > 0 Then
            Students.EnableHeadersVisualStyles = True
            Students.ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.Color.Black
            Students.ClearSelection()
            Panel3.Enabled = True
            Students.Enabled = True
            btn_Accept.Enabled = True
            If Students.Rows.Count = 1 Then
                Students.Rows(0).Cells(0).Value = True
            End If
        Else
            Reset_PIN_Area(-1)
            Student_Image_Label.Visible = False
            Student_Image.Visible = False
            Panel3.Enabled = False
            If Pickup_Image.Visible = True Then
                Pickup_Image_Label.Visible = False
            Else
                Pickup_Image_Label.Visible = True
                Pickup_Image.Visible = True
            End If
            btn_Accept.Enabled = False
            MsgBox("Students are yet to be attached to the Pickup person", MsgBoxStyle.Information, Pc)
        End If
        Focus_Box.Focus()
    End Sub
    Private Sub Students_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Students.CellContentClick
    End Sub
    ''' <summary>
    ''' Double-clicking cells 1 to 4 opens the student properties; cell 5 opens the portrait dialog,
    ''' which reports a change by setting pass15 to -1.
    ''' </summary>
    Private Sub Students_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Students.CellDoubleClick
        If e.ColumnIndex > 0 And e.ColumnIndex < 5 Then Btn_Student_Properties.PerformClick()
        Dim Person_id As Integer
        If e.ColumnIndex = 5 Then
            Find_Grid_Values(Student_Id, Person_id, Student_Mode)
            pass15 = 0
            If Student_Mode = 1 Then
                PassB = Portrait_Path & Person_id & ".jpg"
            End If
            If Student_Mode = 2 Then
                PassB = Portrait_Path & "SnS_" & Student_Id & ".jpg"
            End If
            pass1 = Student_Id
            pass2 = Person_id
            pass3 = Student_Mode
            Sign_In_Out_Student_Preview.ShowDialog()
            ' When thumbnails are shown the row is redrawn from disk: a found file sets the row to
            ' the preview height, a missing one shows the blank asset and shrinks the row to the
            ' header height.
            If pass15 = -1 Then
                If Students.Columns(5).Visible = True Then
                    If Student_Mode = 1 Then
                        If File.Exists(Portrait_Path & Person_id & ".jpg") = True Then
                            load_Asset_Image(Preview_image, Portrait_Path & Person_id & ".jpg")
                            Students.Rows(Students.CurrentRow.Index).Cells(5).Value = Preview_image.Image
                            Students.Rows(Students.CurrentRow.Index).Height = Preview_image.Height
                        Else
                            Preview_image.Image = My.Resources.Assets_Blank_Image
                            Students.Rows(Students.CurrentRow.Index).Cells(5).Value = Preview_image.Image
                            Students.Rows(Students.CurrentRow.Index).Height = Students.ColumnHeadersHeight
                        End If
                    Else
                        If File.Exists(Portrait_Path & "SnS_" & Student_Id & ".jpg") = True Then
                            load_Asset_Image(Preview_image, Portrait_Path & "SnS_" & Student_Id & ".jpg")
                            Students.Rows(Students.CurrentRow.Index).Cells(5).Value = Preview_image.Image
                            Students.Rows(Students.CurrentRow.Index).Height = Preview_image.Height
                        Else
                            Preview_image.Image = My.Resources.Assets_Blank_Image
                            Students.Rows(Students.CurrentRow.Index).Cells(5).Value = Preview_image.Image
                            Students.Rows(Students.CurrentRow.Index).Height = Students.ColumnHeadersHeight
                        End If
                    End If
                End If
                load_Students_Large_Image()
            End If
        End If
        Focus_Box.Focus()
    End Sub

    ''' <summary>
    ''' Shows a hand cursor only over image-column cells of data rows, and only when that column is
    ''' visible.
    ''' </summary>
    Private Sub Students_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Students.CellMouseEnter
        Try
            If Students.Columns(5).Visible = True Then
                If e.RowIndex > -1 Then
                    If e.ColumnIndex = 5 Then
                        If e.RowIndex > -1 Then Students.Cursor = System.Windows.Forms.Cursors.Hand
                    Else
                        Students.Cursor = System.Windows.Forms.Cursors.Default
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure while switching falls back to the default cursor.
            Students.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Skipped while Reset_Student is -1 during a grid clear; otherwise shows the current row's
    ''' large portrait and the name from cells 13 and 12.
    ''' </summary>
    Private Sub Students_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Students.SelectionChanged
        If Reset_Student <> -1 Then
            If Students.Rows.Count > 0 Then
                btn_tag.Enabled = True
                btn_untag.Enabled = True
                load_Students_Large_Image()
                Student_Name.Text = "(Student) " & Students.Rows(Students.CurrentRow.Index).Cells(13).Value & " " & Students.Rows(Students.CurrentRow.Index).Cells(12).Value
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads the current row through Find_Grid_Values, which overwrites the Student_Id and
    ''' Student_Mode fields, then shows the large portrait or the placeholder label.
    ''' </summary>
    Sub load_Students_Large_Image()
        Dim student_person_id As Integer
        Dim file1 As String
        Find_Grid_Values(Student_Id, student_person_id, Student_Mode)
        If Student_Mode = 1 Then
            file1 = Portrait_Path & student_person_id & ".jpg"
            If File.Exists(file1) Then
                load_Link_preview_Image(Student_Image, file1, 0)
                Student_Image.Visible = True
                Student_Image_Label.Visible = False
            Else
                Student_Image.Image = Nothing
                Student_Image_Label.Visible = True
                Student_Image.Visible = False
            End If
        Else
            file1 = Portrait_Path & "SnS_" & Student_Id & ".jpg"
            If File.Exists(file1) Then
                load_Link_preview_Image(Student_Image, file1, 0)
                Student_Image.Visible = True
                Student_Image_Label.Visible = False
            Else
                Student_Image.Image = Nothing
                Student_Image_Label.Visible = True
                Student_Image.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies student id, person id and mode from cells 7, 6 and 8 of the current row into the
    ''' ByRef arguments; CurrentRow must not be Nothing.
    ''' </summary>
    Sub Find_Grid_Values(ByRef Student_id As Integer, ByRef person_id As Integer, ByRef Student_mode As Integer)
        Student_id = Students.Rows(Students.CurrentRow.Index).Cells(7).Value
        person_id = Students.Rows(Students.CurrentRow.Index).Cells(6).Value
        Student_mode = Students.Rows(Students.CurrentRow.Index).Cells(8).Value
    End Sub
    ''' <summary>
    ''' Opens the online or offline property dialog for the current row's student, then refreshes
    ''' that row's alerts and thumbnail; any exception is reported through err and the form is left
    ''' as it is.
    ''' </summary>
    Private Sub Btn_Student_Properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Student_Properties.Click
        Dim Person_id As Integer
        Try
            ' With no current row, reading Index on Nothing throws, and the Catch below reports
            ' it.
            If Students.CurrentRow.Index = -1 Then
                MsgBox("Please Select a Student first before entering their properties", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Find_Grid_Values(Student_Id, Person_id, Student_Mode)
            If Student_Mode = 1 Then
                ' Check_Student_id or the name lookup returning 0 stops before any dialog opens.
                If Check_Student_id(Student_Id, 1) = 0 Then
                    Exit Sub
                End If
                If Obtain_Student_Online_Name(Person_id) = 0 Then Exit Sub
                pass1 = Person_id
                pass3 = 0
                ' pass21 is -1 only while the property dialog is open, with CRN_Activate_Change
                ' and CRN_Deactivate_Change bracketing it.
                pass21 = -1
                CRN_Activate_Change(0)
                Property_Student_OnLine.ShowDialog()
                CRN_Deactivate_Change(0)
                pass21 = 0
                Update_Sign_In_Out_Alerts(Students, Student_Id, 1, 1)
                Update_Sign_In_Out_Images_OnLine(Students, Person_id, Preview_image, 1)
                ' The large portrait is reloaded only when CRM_Student_Portrait_Change is -1 after
                ' the dialog.
                If CRM_Student_Portrait_Change = -1 Then load_Students_Large_Image()
            Else
                pass1 = Student_Id
                If Check_Student_id(Student_Id, 2) = 0 Then
                    Exit Sub
                End If
                If Obtain_Student_Offline_Name(Student_Id) = 0 Then Exit Sub
                pass2 = 0
                pass3 = 0
                pass21 = -1
                CRN_Activate_Change(0)
                Property_Student_OffLine.ShowDialog()
                CRN_Deactivate_Change(0)
                pass21 = 0
                Update_Sign_In_Out_Alerts(Students, Student_Id, 2, 1)
                Update_Sign_In_Out_Images_OffLine(Students, Student_Id, Preview_image, 0)
                If CRM_Student_Portrait_Change = -1 Then load_Students_Large_Image()
            End If
            Focus_Box.Focus()
        Catch ex As Exception
            Dim p1_Err_string As String = ""
            err("Sign In Out Student Properties", ex, p1_Err_string, 0)
            Exit Sub
        End Try
    End Sub

    Private Sub btn_tag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tag.Click
        Dim i As Integer
        ' Ticks column 0 on every row, so a commit takes all listed students.
        For i = 0 To Students.RowCount - 1
            Students.Item(0, i).Value = True
        Next
    End Sub
    Private Sub btn_untag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_untag.Click
        Dim i As Integer
        For i = 0 To Students.RowCount - 1
            Students.Item(0, i).Value = False
        Next
    End Sub
    ''' <summary>
    ''' Opens the online or offline pickup property dialog with the adult's ids and name in the pass
    ''' globals; pass15 = -1 afterwards reloads the adult portrait.
    ''' </summary>
    Private Sub btn_Pickup_Properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Pickup_Properties.Click
        Try
            Dim Given As String = Adult_given
            Dim Surname As String = Adult_surname
            If Adult_Mode = 1 Then
                pass1 = Adult_person_id
                pass2 = Adult_Surname_id
                PassA = Adult_given & " " & Adult_surname
                pass21 = -1
                Property_Pickup_Online.ShowDialog()
                pass21 = 0
            Else
                PassA = Given & " " & Surname
                pass1 = adult_Id
                pass2 = 0
                pass3 = 0
                pass21 = -1
                Property_Pickup_Offline.ShowDialog()
                pass21 = 0
            End If
            If pass15 = -1 Then
                Load_Adult_Image()
            End If
            Focus_Box.Focus()
        Catch ex As Exception
            Dim p1_Err_string As String = ""
            err("Sign In / Out Pickup Properties", ex, p1_Err_string, 0)
            Exit Sub
        End Try
    End Sub
    Private Sub Pickup_Image_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pickup_Image.Click
        Edit_Pickup_Image()
    End Sub
    Sub Edit_Pickup_Image()
        ' pass15 is zeroed first so only the preview dialog can set it to -1, which reloads the
        ' pickup portrait; PassB carries the portrait path the dialog works on.
        pass15 = 0
        pass1 = adult_Id
        pass2 = Adult_person_id
        pass3 = Adult_Mode
        If Adult_Mode = 1 Then
            PassB = Portrait_Path & CStr(Adult_person_id) & ".jpg"
        Else
            PassB = Portrait_Path & "SnP_" & CStr(adult_Id) & ".jpg"
        End If
        Sign_In_Out_Pickup_Preview.ShowDialog()
        If pass15 = -1 Then Load_Adult_Image()
    End Sub

    Private Sub Student_Image_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Student_Image.Click
        Edit_Student_Image()
    End Sub
    Sub Edit_Student_Image()
        Dim Person_id As Integer
        ' Same flow as the image-column double-click: current row values, preview dialog, then
        ' thumbnail and large portrait refresh when pass15 = -1; a mode other than 1 or 2 leaves
        ' PassB as it was.
        Find_Grid_Values(Student_Id, Person_id, Student_Mode)
        pass15 = 0
        If Student_Mode = 1 Then
            PassB = Portrait_Path & Person_id & ".jpg"
        End If
        If Student_Mode = 2 Then
            PassB = Portrait_Path & "SnS_" & Student_Id & ".jpg"
        End If
        pass1 = Student_Id
        pass2 = Person_id
        pass3 = Student_Mode
        Sign_In_Out_Student_Preview.ShowDialog()
        If pass15 = -1 Then
            If Students.Columns(5).Visible = True Then
                If Student_Mode = 1 Then
                    If File.Exists(Portrait_Path & Person_id & ".jpg") = True Then
                        load_Asset_Image(Preview_image, Portrait_Path & Person_id & ".jpg")
                        Students.Rows(Students.CurrentRow.Index).Cells(5).Value = Preview_image.Image
                        Students.Rows(Students.CurrentRow.Index).Height = Preview_image.Height
                    Else
                        Preview_image.Image = My.Resources.Assets_Blank_Image
                        Students.Rows(Students.CurrentRow.Index).Cells(5).Value = Preview_image.Image
                        Students.Rows(Students.CurrentRow.Index).Height = Students.ColumnHeadersHeight
                    End If
                Else
                    If File.Exists(Portrait_Path & "SnS_" & Student_Id & ".jpg") = True Then
                        load_Asset_Image(Preview_image, Portrait_Path & "SnS_" & Student_Id & ".jpg")
                        Students.Rows(Students.CurrentRow.Index).Cells(5).Value = Preview_image.Image
                        Students.Rows(Students.CurrentRow.Index).Height = Preview_image.Height
                    Else
                        Preview_image.Image = My.Resources.Assets_Blank_Image
                        Students.Rows(Students.CurrentRow.Index).Cells(5).Value = Preview_image.Image
                        Students.Rows(Students.CurrentRow.Index).Height = Students.ColumnHeadersHeight
                    End If
                End If
            End If
            load_Students_Large_Image()
        End If
    End Sub
    Private Sub btn_Default_Period_In_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Default_Period_In.Click
        ' Sign_Options_Time answers with pass1 = -1 and the chosen time in PassA; only the picker
        ' moves, and the fixed-time fields held by this form are unchanged.
        Sign_Options_Time.ShowDialog()
        If pass1 = -1 Then
            Setup_Time(Time_In_Out, PassA)
        End If
        Focus_Box.Focus()
    End Sub

    Private Sub Student_Image_Label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Student_Image_Label.Click
        Edit_Student_Image()
    End Sub

    Private Sub Pickup_Image_Label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pickup_Image_Label.Click
        Edit_Pickup_Image()
    End Sub

    ''' <summary>
    ''' Abandons the current grid, ticks included, and reruns the entry dialog without committing
    ''' anything.
    ''' </summary>
    Private Sub Btn_Reenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Reenter.Click
        Reset_PIN_Area(0)
        Do
            pass1 = 0
            pass2 = Pickup_Mode
            pass30 = 0
            Select Case Class_Entry_Mode
                Case 0
                    E_Sign_PIN_Pickup.ShowDialog(Me)
                Case 1
                    C_Sign_Bar_Pickup.ShowDialog(Me)
                Case 2
                    D_Sign_Bar_Student.ShowDialog(Me)
            End Select
        Loop Until pass30 <> -1
        If pass1 = -1 Then
            Me.Close()
            Exit Sub
        End If
        If Class_Entry_Mode = 0 Or Class_Entry_Mode = 1 Then
            adult_Id = pass2
            Adult_Mode = pass3
            Adult_person_id = pass5
            Load_Pickup_Records()
        Else
            Student_Id = pass2
            Student_Mode = pass3
            Student_person_id = pass5
            Load_Student_Records()
        End If

    End Sub
    ''' <summary>
    ''' sw = 0 also clears the pickup area; -1 keeps the pickup picture and name so a failed student
    ''' load still shows who was entered.
    ''' </summary>
    Sub Reset_PIN_Area(Optional ByVal sw As Integer = 0)
        btn_Accept.Enabled = False
        Student_Image.Visible = False
        Student_Image_Label.Visible = True
        ' Reset_Student = -1 around Rows.Clear stops Students_SelectionChanged from reading a
        ' current row while rows are removed.
        Reset_Student = -1
        Students.Rows.Clear()
        Reset_Student = 0
        btn_tag.Enabled = False
        btn_untag.Enabled = False
        Students.Enabled = False
        Students.EnableHeadersVisualStyles = False
        Students.ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.Color.Gray
        Students.ClearSelection()
        Student_Name.Text = ""
        If sw = 0 Then
            Pickup_Image_Label.Visible = True
            Pickup_Image.Visible = False
            Parent_Name.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Applies the fixed in or out time for the current mode when that option's flag is -1, else
    ''' Now.
    ''' </summary>
    Sub Reset_Sign_in_Out_Time()
        If Pickup_Mode = 1 Then
            If Option_Fixed_In = -1 Then
                Setup_Time(Time_In_Out, Option_Fixed_In_Time)
            Else
                Setup_Time(Time_In_Out, Now)
            End If
        Else
            If Option_Fixed_Out = -1 Then
                Setup_Time(Time_In_Out, Option_Fixed_Out_Time)
            Else
                Setup_Time(Time_In_Out, Now)
            End If
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Toggles between drop-off and pickup: 2 goes to 1 and any other value to 2. Rows already
        ' in the grid stay, and Process_Records uses the mode current at commit time.
        If Pickup_Mode = 2 Then
            Label_Mode.Text = "Drop Off Mode"
            btn_Accept.Text = "Co&mmit" & Carriage_R & "Drop Off's"
            In_Out_Label.Text = "Time In"
            Students.Columns(0).HeaderText = "Sign In"
            If Option_Fixed_In = -1 Then
                Setup_Time(Time_In_Out, Option_Fixed_In_Time)
            Else
                Setup_Time(Time_In_Out, Now)
            End If
            Pickup_Mode = 1
        Else
            Label_Mode.Text = "Pickup Mode"
            btn_Accept.Text = "Co&mmit" & Carriage_R & "Pickup's"
            In_Out_Label.Text = "Time Out"
            Students.Columns(0).HeaderText = "Sign Out"
            If Option_Fixed_Out = -1 Then
                Setup_Time(Time_In_Out, Option_Fixed_Out_Time)
            Else
                Setup_Time(Time_In_Out, Now)
            End If
            Pickup_Mode = 2
        End If
        Focus_Box.Focus()
    End Sub

    Private Sub B_Sign_Control_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
    End Sub

    Private Sub Time_In_Out_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Time_In_Out.ValueChanged
        ' Returns keyboard focus to Focus_Box after each time change, as the other handlers do.
        Focus_Box.Focus()
    End Sub

End Class
