' Shows a teacher's class links for one department as a checked list and writes the ticked set
' back. Loading takes the teacher and person ids from the shared pass values and fills the
' department list. Each new department selection first saves pending edits, then reloads that
' department's classes and ticks those linked to the teacher. The change flag is set by ticks only
' after the form is shown, and closing saves when it is set.
Option Explicit On
Public Class Property_Class_Teacher
    Dim In_Teacher_id As Integer
    Dim In_Person_id As Integer
    Dim In_Student_Mode As Integer
    Dim change As Integer
    Dim loaded As Integer
    ''' <summary>
    ''' Starts at -1 so the first real selection index always differs and is processed.
    ''' </summary>
    Dim Department_Choice_memory As Integer = -1


    Private Sub Main_Menu_Class_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub
    Sub New()
        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Main_Menu_Class_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Change_To_Arial_10_Font(Class_Attach)
        Call LoadHelp(Me)
        ' pass1 to pass3 and PassA are read only here, so they must be set before the form loads.
        In_Teacher_id = pass1
        In_Person_id = pass2         'IN_Person ID
        In_Student_Mode = pass3
        pickup_label.Text = "Classes for " + PassA

        Call load_Department(Department)
        ' Ticks made while the lists fill leave change alone because loaded is still 0.
        change = 0

    End Sub
    '---------------------------------------------------------
    'Load Class List Teacher
    '---------------------------------------------------------


    Public Sub Update_Teacher_Status()

        Dim inClassID As Integer


        Dim current As Integer

        ' Unticks everything so ticks from a previous department do not survive. Each
        ' SetItemChecked raises ItemCheck, so once the form is shown this also sets the change
        ' flags.
        For current = 0 To Class_Attach.Items.Count - 1
            Class_Attach.SetItemChecked(current, False)

        Next
        Call OpenSV("SELECT * FROM [Tbl_Sign_Teacher_Class] WHERE [Teacher_Id]=" & In_Teacher_id & ";")
        ' The inclusive bound treats MaxRowSV as the highest row index.
        For current = 0 To MaxRowSV
            inClassID = ViewSV("Class_id", current)
            Dim current1 As Integer
            For current1 = 0 To Class_Attach.Items.Count - 1 Step 1
                ' ListItemD gives the class id stored with the item. The first match is ticked and
                ' the inner loop stops.
                If ListItemD(Class_Attach, current1) = inClassID Then
                    Class_Attach.SetItemChecked(current1, True)
                    Exit For
                End If
            Next

        Next

    End Sub


    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Call LoadHelpButton(Tag)
    End Sub


    Private Sub Class_Attach_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Class_Attach.ItemCheck

        ' loaded becomes -1 only in Shown, so this ignores ticks made during loading.
        If loaded <> 0 Then
            CRM_Student_Class_Change = -1
            change = -1
        End If
    End Sub
    Private Sub Class_Attach_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Class_Attach.SelectedIndexChanged

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        If change = -1 Then
            Call Save_Records()
        End If
        Me.Close()
    End Sub
    Public Sub Save_Records()

        Call Clear_Link_Teacher_Classes(In_Teacher_id)
        Dim passback As String = ""

        ' The sync record holds code 27, the teacher id, the department id and then each saved
        ' class id, all joined by ☺. For example, teacher 5, department 3 and classes 10 and 12
        ' give "27☺5☺3☺10☺12".
        If Cloud_Active = -1 Then
            passback = "27"
            passback = passback & "☺" & In_Teacher_id
            passback = passback & "☺" & Sign_Department_Id
        End If

        Dim current As Integer
        Dim current_class As Integer
        Dim save_failed As Boolean = False

        For Each itm1 As Object In Class_Attach.CheckedItems
            current = Class_Attach.Items.IndexOf(itm1)
            current_class = ListItemD(Class_Attach, current)
            Call OpenSE("SELECT * FROM [Tbl_Sign_teacher_Class] Where [teacher_id]=" & In_Teacher_id & " AND [Class_id]=" & current_class & ";")
            ' A row is inserted only when this teacher and class pair has none, so no duplicate
            ' link is added.
            If MaxRowSE = -1 Then
                Call AddRowSE()
                Call RowDataSE("Teacher_id", In_Teacher_id)
                Call RowDataSE("Class_id", current_class)
                Call UpdateRowSE()
                ' A class is only listed in the sync record once its row has been saved.
                Try
                    Call SaveSE()
                    If Cloud_Active = -1 Then
                        passback = passback & "☺" & current_class
                    End If
                Catch ex As Exception
                    save_failed = True
                    MsgBox(ex.Message)
                End Try
            End If
        Next

        If Cloud_Active = -1 Then
            Call Create_Cloud_People_Record(passback)
        End If
        ' After any failed save, change stays -1, so the next close or department switch tries
        ' again.
        If Not save_failed Then
            change = 0
        End If
        CRM_Teacher_Class_Change = -1
    End Sub
    '--------------------------------------------------------
    'End of When User Click
    '--------------------------------------------------------

    Private Sub Property_Class_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        loaded = -1
    End Sub

    Private Sub Department_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Department.SelectedIndexChanged
        ' A repeated event for the same index returns here, so it does not save and reload twice.
        If Department_Choice_memory = Department.SelectedIndex Then Exit Sub
        Department_Choice_memory = Department.SelectedIndex


        ' Saves against the old department before Sign_Department_Id changes, because Save_Records
        ' puts that id in the sync record.
        If change = -1 And loaded = -1 Then
            Call Save_Records()
        End If
        Sign_Department_Id = ComboItemD10(Department, 1, -1)
        Call load_Department_Class(Class_Attach, Nothing)
        Call Update_Teacher_Status()

        ' The department position is stored only after the form has been shown.
        If loaded <> 0 Then
            Call Save_Project_Position(9, Department)
        End If
    End Sub


End Class
